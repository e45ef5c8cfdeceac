' Holds part of a form that shows stored responses in a data-bound grid, accepts lists of refunded
' and not-refunded IDs from callers, and runs its setup when the form loads. The two setter
' methods replace the form's ID lists by reference. The load handler delegates all initialisation
' to GetSetUp and turns any failure there into a logged error record plus a message box.
Imports WC_Commerce.WC_Objects
Imports System.Web.Mail
Imports BelreNo
Imports VelvoLin
Imports Belbenix.WC_CommerceTransaction
Imports ElsaRo

Imports System.Data.SqlClient

Partial Public Class frmWebInputBrowser
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Each of the eight grid fields (ID through ContentID) has a bound column, a data-row template
    ''' cell and a column-manager header cell, declared WithEvents so handlers can attach through
    ''' Handles clauses.
    ''' </summary>
    Private WithEvents colID1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colResponseID1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colResponseDate1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colQuestion1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colResponse1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colPageName1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colEncrypted1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colContentID1 As Xceed.Grid.DataBoundColumn
    Private WithEvents celldataRowTemplate1ID1 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1ResponseID1 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1ResponseDate1 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Question1 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Response1 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1PageName1 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Encrypted1 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1ContentID1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ID1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ResponseID1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ResponseDate1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Question1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Response1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1PageName1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Encrypted1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ContentID1 As Xceed.Grid.ColumnManagerCell

    Public Sub SetRefundedIDsToArrayList(ary As ArrayList)
        ' Clear empties the previously held list object, so any other code still referencing it
        ' sees it emptied. The field then points at the caller's own list, so later changes the
        ' caller makes to it show up here.
        Me.mary_RefundedIDs.Clear()
        Me.mary_RefundedIDs = ary
    End Sub
    Public Sub SetNotRefundedIDsToArrayList(ary As ArrayList)
        ' Same replace-by-reference behaviour as the refunded list, applied to the not-refunded
        ' IDs.
        Me.mary_NotRefundedIDs.Clear()
        Me.mary_NotRefundedIDs = ary
    End Sub

    Private Sub frmWebInputBrowser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Any exception thrown during setup is caught below, so the form still opens rather
            ' than failing the load.
            GetSetUp()

        Catch ex As Exception
            ' The error record captures the time, current user, database catalog, stack trace,
            ' message, inner exception (only when present) and form name before RecordError is
            ' called.
            Dim logit As New IG_Error
            logit.ErrorDate = DateTime.Now.ToString
            logit.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            logit.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            logit.StackTrace = ex.StackTrace
            logit.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then logit.InnerException = ex.InnerException.ToString
            logit.FormName = Me.Name
            logit.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub
End Class
