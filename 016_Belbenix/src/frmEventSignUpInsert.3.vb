#Region " Imports "

Imports Belbenix.DB
Imports Belbenix.Screens
Imports Xceed.Grid
Imports Belbenix.ProjectData
Imports System.Data.SqlClient
Imports System.Web.Mail
Imports System.Net.Mail
Imports Belbenix.Globals
Imports Belbenix.DataStructures
#End Region 'Imports
Partial Public Class frmEventSignUpInsert
    Inherits WC_WindowsForm
#Region " Web Form Designer Generated Code "

    'Microsoft Windows Form Designer exposes fields of this type to make references to your inserted controls easier:
#End Region 'Web Form Designer Generated Code

End Class
