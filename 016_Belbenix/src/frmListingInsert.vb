' Declares part of a form class derived from WC_WindowsForm, holding a component container and a
' Boolean flag.
Imports System.Data.SqlClient
Imports System.Web.Mail
Imports System.Drawing.Color
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports Belbenix.Common
Imports Belbenix.Constants.Belbenix
Imports Belbenix.ProfileUtilities

Partial Public Class frmListingInsert
    Inherits WC_WindowsForm

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Starts as False, since Visual Basic initialises Boolean fields to False.
    ''' </summary>
    Dim mbol_IsFromMemberActivation As Boolean
End Class
