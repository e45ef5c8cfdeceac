' Shows the results of automatic invoice generation in three grids: invoices generated, rows
' needing manual handling, and service-period rows. Each grid has a button that passes its DataSet
' to IG_ExcelExport and a menu item that opens a profiles window filtered to the ProfileID values
' of its selected rows. On load, shared form defaults are applied. On close, every open
' frmProfilesMain reloads its child records so that it reflects the new invoices.
Imports Microsoft
Imports System
Imports System.Web.Mail
Imports System.Data.SqlClient
Imports System.data
Imports System.drawing.Drawing2D
Imports System.Windows.Forms.DataGrid
Imports System.Windows.Forms

Public Class frmInvoicesAutoGenerateResults
    Inherits WC_WindowsForm

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region " Code for the Form "

    Private Sub frmInvoiceAutoGenerateResults_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call GetSetUp()
    End Sub
    Private Sub frmInvoiceAutoGenerateResults_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        ' Open forms are matched by their Name property, so each open profiles window is
        ' refreshed, not just one.
        For Each oFrm As System.Windows.Forms.Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
            If oFrm.Name = "frmProfilesMain" Then
                Dim x As frmProfilesMain = oFrm
                x.GetProfileChildRecords(True, Nothing)
            End If
        Next

        Me.Dispose()

    End Sub
    Private Sub GetSetUp()

        Dim oFormSetup As New FormSetUp
        oFormSetup.ApplyDefaults(Me)

    End Sub


#End Region


    ''' <summary>
    ''' Builds an IN-list from the selected rows only. For example, selected ProfileIDs 5 and 9 give
    ''' " ProfileID in (5,9)".
    ''' </summary>
    Public Sub OpenProfiles(DataGrid As Xceed.Grid.GridControl)

        Dim iCnt As Integer = 0, oProfile As Xceed.Grid.DataRow
        Dim sSQLText As String = " ProfileID in ("
        For Each oProfile In DataGrid.DataRows
            If oProfile.IsSelected Then
                iCnt += 1
                ' The first selected ID is added without a comma and each later one with a leading
                ' comma, so the list never starts or ends with a separator.
                If iCnt = 1 Then sSQLText &= CType(oProfile.Cells("ProfileID").Value, Object).ToString _
                Else sSQLText &= "," & CType(oProfile.Cells("ProfileID").Value, Object).ToString
            End If
        Next
        sSQLText &= ")"
        ' With no selection the list would be "()", so the user is told to select rows and no
        ' profiles form is opened.
        If iCnt = 0 Then
            MessageBox.Show("Please select 1 or more data rows.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim oProfileForm As New frmProfilesMain
            oProfileForm.MdiParent = Me.ParentForm
            oProfileForm.WindowState = System.Windows.Forms.FormWindowState.Maximized
            ' The new profiles form gets the complete query text through its text box before it is
            ' shown.
            oProfileForm.txtSQLText.Text = "Select * From Profile Where " & sSQLText
            oProfileForm.ShowInSelvaTix()
        End If


    End Sub

    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click

        Me.Close()

    End Sub

    Private Sub cmdExcelExport1_Click(sender As Object, e As EventArgs) Handles cmdExcelExport1.Click

        Dim oIG_ExcelExport As New IG_ExcelExport
        ' The grid's DataSource is cast to DataSet, and the whole set is passed along with the
        ' name of its first table.
        Dim oDataSet As DataSet = CType(dgInvoicesGenerated.DataSource, DataSet)

        oIG_ExcelExport.CreateExcelFile(oDataSet, oDataSet.Tables(0).TableName)

        oIG_ExcelExport = Nothing
        oDataSet = Nothing


    End Sub


    Private Sub cmdExcelExport2_Click(sender As Object, e As EventArgs) Handles cmdExcelExport2.Click

        Dim oIG_ExcelExport As New IG_ExcelExport
        Dim oDataSet As DataSet = CType(dgManualHandling.DataSource, DataSet)

        oIG_ExcelExport.CreateExcelFile(oDataSet, oDataSet.Tables(0).TableName)

        oIG_ExcelExport = Nothing
        oDataSet = Nothing


    End Sub

    Private Sub cmdExcelExport3_Click(sender As Object, e As EventArgs) Handles cmdExcelExport3.Click

        Dim oIG_ExcelExport As New IG_ExcelExport
        Dim oDataSet As DataSet = CType(dgServicePeriod.DataSource, DataSet)

        oIG_ExcelExport.CreateExcelFile(oDataSet, oDataSet.Tables(0).TableName)

        oIG_ExcelExport = Nothing
        oDataSet = Nothing


    End Sub

    ''' <summary>
    ''' Each of the three menu items opens profiles from its own grid.
    ''' </summary>
    Private Sub MenuItem1_Click(sender As Object, e As EventArgs) Handles MenuItem1.Click
        OpenProfiles(dgInvoicesGenerated)
    End Sub

    Private Sub MenuItem2_Click(sender As Object, e As EventArgs) Handles MenuItem2.Click
        OpenProfiles(dgManualHandling)
    End Sub

    Private Sub MenuItem3_Click(sender As Object, e As EventArgs) Handles MenuItem3.Click
        OpenProfiles(dgServicePeriod)
    End Sub
End Class
