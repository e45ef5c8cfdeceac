' Lets the user pick an accounting package, list the GP accounts that the GP helper reports as not
' yet held locally, and insert the selected ones as account codes. On load, the package drop-down
' is filled. Get Accounts loads the grid through that package's GP connection string. Import
' writes each selected grid row inside one SQL transaction on the local database and then closes
' the form. On close, an open frmAccountCodes form is told to reload, so the new codes show there.
#Region "Imports"
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel.Design
Imports System.Data
Imports System.Windows.Forms
Imports System.DateTime
Imports System.Diagnostics
Imports System.Math
Imports Microsoft.VisualBasic
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Xml.XPath
Imports BelreNo
Imports Xceed.Grid
Imports Xceed.Grid.Collections
Imports Xceed.Grid.Editors
Imports Xceed.Grid.Export
Imports System.Data.SqlClient
#End Region
Public Class frmMicrosoftDynamicsGPAccounts
    Inherits WC_WindowsForm

#Region "Events"

#Region "Form Events"
    Private Sub frmMicrosoftDynamicsGPAccounts_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Set Form Up For Usage
        GetSetUp()
    End Sub
    ''' <summary>
    ''' Runs once the form has closed. It finds frmAccountCodes among the application's open forms
    ''' by its Name and reloads its codes before this form is disposed.
    ''' </summary>
    Private Sub frmMicrosoftDynamicsGPAccounts_Close(sender As Object, e As EventArgs) Handles MyClass.Closed
        Dim f As Form
        For Each f In WC_WindowsFormApplication.ApplicationInstance.OpenForms
            If f.Name = "frmAccountCodes" Then
                'Call Sub To Load Codes
                CType(f, frmAccountCodes).LoadCodes()
            End If
        Next
        MyBase.Dispose()
    End Sub

#End Region
#Region "Button Events"
    Private Sub cmdImport_Click(sender As Object, e As EventArgs) Handles cmdImport.Click
        'Init Variables
        Dim ACT As DialogResult
        Me.Cursor = Cursors.WaitCursor
        Try
            ' With no selected rows the user is told so and the wait cursor is reset before
            ' leaving, so no confirmation is asked.
            If dgAccounts.SelectedRows.Count = 0 Then
                MessageBox.Show("You must select 1 or more rows to import before proceeding", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ACT = MessageBox.Show("Are you sure you want to import the selected accounts from Microsoft Dyanmics GP that do not currently exist in SyvaTix?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' Only Yes starts the import; No leaves the grid and its selection as they are.
            If ACT = DialogResult.Yes Then
                'Import Accounts From GP
                Call ImportSelectedAccountsFromGP()
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    Private Sub cmdGetAccounts_Click(sender As Object, e As EventArgs) Handles cmdGetAccounts.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' SelectedItem is a row of the list bound in GetSetUp, so its AccountingPackageID
            ' column gives the package key. Any failure here is logged and shown to the user, not
            ' rethrown.
            LoadAccounts(CInt(CType(ddAccountingPackage.SelectedItem, DataRowView)("AccountingPackageID")))
        Catch ex As Exception
            ' Builds an error record with the user, database, form name and exception details,
            ' then stores it through RecordError.
            Dim bus As New IG_Error
            bus.ErrorDate = Date.Now.ToString
            bus.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            bus.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            bus.StackTrace = ex.StackTrace
            bus.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                bus.InnerException = ex.InnerException.ToString
            End If
            bus.FormName = Me.Name
            bus.RecordError()
            MessageBox.Show(ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#End Region

#Region "Functions and Subs"

    Private Sub GetSetUp()
        'Call set up for form
        Dim SetUp As FormSetUp = New FormSetUp
        SetUp.ApplyDefaults(Me)

        'Fill the Accounting Package drop down
        Dim IG As New IG_AccountingPackages
        ' The returned list must expose AccountingPackageID and Name columns, which the two lines
        ' below bind as value and display text.
        Me.ddAccountingPackage.DataSource = IG.GetAccountingPackagesList(2, True, "None")
        Me.ddAccountingPackage.ValueMember = "AccountingPackageID"
        Me.ddAccountingPackage.DisplayMember = "Name"
        IG = Nothing

    End Sub
    Private Sub LoadAccounts(AccountingPackageID As Integer)
        Try
            Dim AP As New IG_AccountingPackages
            ' The package row supplies the GP connection string, so the accounts listed come from
            ' the GP database tied to the chosen package.
            Dim APdr As dsAccountingPackages.AccountingPackagesRow = AP.GetAccountingPackageDataRow(AccountingPackageID)
            Dim GP As New IG_MicrosoftDynamics_GP(APdr.MDGP_ConnectionString)

            'Get Account List To Import From Microsoft Dynamics GP Not Currently In SyvaTix
            Dim DT As DataTable = GP.GetMicrosoftDynamicsGPAccountsNotInSyvaTix()
            ' An empty result leaves the grid's earlier data in place, so a package with nothing
            ' new keeps showing the last list loaded.
            If DT.Rows.Count > 0 Then
                dgAccounts.DataSource = DT
                ' Sizes the first two columns, which Import reads as Cells(0) for the code and
                ' Cells(1) for the description.
                dgAccounts.Columns(0).Width = 200
                dgAccounts.Columns(1).Width = 400
            End If
        Catch ex As Exception
            Dim bus As New IG_Error
            bus.ErrorDate = Date.Now.ToString
            bus.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            bus.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            bus.StackTrace = ex.StackTrace
            bus.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                bus.InnerException = ex.InnerException.ToString
            End If
            bus.FormName = Me.Name
            bus.RecordError()
            ' Unlike the button handler, this shows the full text of the innermost exception
            ' rather than just its message.
            MessageBox.Show(ex.GetBaseException.ToString, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    Private Sub ImportSelectedAccountsFromGP()
        'Init Variables
        Try
            ' The insert target is the local database from IG_Data, not the GP connection used to
            ' build the list.
            Dim WC_Data As New IG_Data("")
            SqlConnection1.ConnectionString = WC_Data.ConnectionString
            SqlConnection1.Open()
            Dim SqlTrn As SqlClient.SqlTransaction
            ' One transaction covers every selected row, so the batch either commits as a whole or
            ' is rolled back below.
            SqlTrn = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
            Try
                Dim accountName As String
                Dim accountDescr As String
                Dim i As Integer = 0
                ' One IG_Accounts object is reused for all rows; each field is reassigned per row,
                ' so nothing carries over between inserts.
                Dim ACT As New IG_Accounts
                For i = 0 To dgAccounts.DataRows.Count - 1
                    If dgAccounts.DataRows(i).IsSelected Then
                        ' Code and description are trimmed. A cell whose Value is Nothing throws
                        ' here and rolls back the whole batch.
                        accountName = CType(dgAccounts.DataRows(i), CellRow).Cells(0).Value.ToString.Trim()
                        accountDescr = CType(dgAccounts.DataRows(i), CellRow).Cells(1).Value.ToString.Trim()
                        ACT.Code = accountName
                        ACT.Descr = accountDescr
                        ACT.CodeOLD = ""
                        ' The package ID is read from the drop-down on every row, so changing the
                        ' selection after loading imports under the newly chosen package.
                        ACT.AccountingPackageID = CInt(CType(ddAccountingPackage.SelectedItem, DataRowView)("AccountingPackageID"))
                        ' Passing the transaction and connection makes each insert part of the
                        ' single batch committed after the loop.
                        ACT.InsertCode(SqlTrn, SqlConnection1)
                    End If
                Next
                SqlTrn.Commit()
                ACT = Nothing
            Catch ex As Exception
                Dim bus As New IG_Error
                bus.ErrorDate = Date.Now.ToString
                bus.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                bus.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                bus.StackTrace = ex.StackTrace
                bus.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then
                    bus.InnerException = ex.InnerException.ToString
                End If
                bus.FormName = Me.Name
                bus.RecordError()
                ' Any failed insert logs the error and hands the transaction and exception to the
                ' shared rollback helper.
                IG_SQLTransaction.RollBackTransaction(SqlTrn, ex)
            Finally
                ' The connection is closed here whether the batch committed or failed; the outer
                ' Finally checks its state again.
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
            End Try
            WC_Data.Dispose()

            MessageBox.Show("Accounts Imported", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Closing raises the Closed handler, which refreshes frmAccountCodes with the imported
            ' codes.
            Me.Close()


        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Sub
#End Region


End Class
