' Declares one part of a form class that holds a component container and three private DataSet
' fields.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileIO.TextFieldParser
Imports System.Math
Imports Belbenix.clsUtilities
Imports Belbenix.ProfileSharedFunctions

Partial Public Class frmInvoicesAutoGenerate
    Inherits WC_WindowsForm
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' These are declared without New, so each DataSet stays Nothing until code assigns one.
    ''' </summary>
    Private mds_InvoicesCreated As DataSet
    Private mds_InvoicesNotCreatedManual As DataSet
    Private mds_InvoicesNotCreatedServicePeriod As DataSet
End Class
