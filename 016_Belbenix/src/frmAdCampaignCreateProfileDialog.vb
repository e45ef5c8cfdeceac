' A dialog that creates profiles from a set of ad campaign orders inside one database transaction.
' Callers queue order IDs with AddOrderID before showing it. On load, two dropdowns are filled
' from RelationType rows, split by the PrimaryRelation flag. On confirmation, each queued order is
' passed with the two chosen relation type IDs to CreateProfileFromOrder, using a shared
' connection and transaction, and the transaction is committed once after the loop.
Imports System.Data.SqlClient
Imports BelreNo


Public Class frmAdCampaignCreateProfileDialog
    Inherits WC_WindowsForm


    ''' <summary>
    ''' Order IDs queued by AddOrderID; duplicates are kept, and each entry is processed once per
    ''' occurrence.
    ''' </summary>
    Private mlist_OrderIDs As New List(Of Integer)


    Public Sub AddOrderID(ByVal OrderID As Integer)
        mlist_OrderIDs.Add(OrderID)
    End Sub

    ''' <summary>
    ''' Rows with PrimaryRelation = 1 feed ddOrgtoIndRelationType and rows with PrimaryRelation = 0
    ''' feed ddOrgToAssocRelationType; both show RelationType and hold RelationTypeID as their
    ''' value.
    ''' </summary>
    Private Sub frmAdCampaignCreateProfileDialog_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor
        Try

            Dim lobj_Data As New IG_Data("")
            Dim ldt_RelTypes As New DataTable
            Dim ldt_RelTypes2 As New DataTable
            lobj_Data.GetDataAdapter("Select RelationType, RelationTypeID From RelationType Where PrimaryRelation = 1 order By RelationType", Nothing, Nothing, CommandType.Text, Nothing).Fill(ldt_RelTypes)

            lobj_Data.GetDataAdapter("Select RelationType, RelationTypeID From RelationType Where PrimaryRelation = 0 order By RelationType", Nothing, Nothing, CommandType.Text, Nothing).Fill(ldt_RelTypes2)
            lobj_Data.Dispose()

            Me.ddOrgtoIndRelationType.DataSource = ldt_RelTypes
            Me.ddOrgtoIndRelationType.DisplayMember = "RelationType"
            Me.ddOrgtoIndRelationType.ValueMember = "RelationTypeID"

            Me.ddOrgToAssocRelationType.DataSource = ldt_RelTypes2
            Me.ddOrgToAssocRelationType.DisplayMember = "RelationType"
            Me.ddOrgToAssocRelationType.ValueMember = "RelationTypeID"

        Catch ex As Exception

            Dim lobj_Error As New IG_Error
            lobj_Error.ErrorDate = DateTime.Now.ToString
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then lobj_Error.InnerException = ex.InnerException.ToString()
            lobj_Error.FormName = Me.Name
            lobj_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' After a Yes answer, creates a profile for each queued order; the form closes whether the
    ''' answer was Yes or No, but stays open if creation fails, because the exception skips
    ''' Me.Close.
    ''' </summary>
    Private Sub cmdCreateProfile_Click(sender As System.Object, e As System.EventArgs) Handles cmdCreateProfile.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim result As DialogResult = MessageBox.Show("Are you sure you want to generate Profiles for the selected orders?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = Windows.Forms.DialogResult.Yes Then

                Dim lobj_Transaction As SqlTransaction
                Try

                    Dim lobj_AdCampaignOrder As New IG_AdCampaignOrder()
                    Dim lobj_Data As New IG_Data("")

                    lobj_Data.Connection.Open()
                    ' One transaction spans all the orders, so Commit makes every created profile
                    ' permanent together after the loop finishes.
                    lobj_Transaction = lobj_Data.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

                    ' Both dropdowns need a selected row; the RelationTypeID is read from the
                    ' bound DataRowView of each.
                    Dim lint_OrgtoIndRelationTypeID As Integer = CInt(CType(Me.ddOrgtoIndRelationType.SelectedItem, System.Data.DataRowView)("RelationTypeID"))
                    Dim lint_OrgToAssocRelationTypeID As Integer = CInt(CType(Me.ddOrgToAssocRelationType.SelectedItem, System.Data.DataRowView)("RelationTypeID"))

                    For Each lint_OrderID As Integer In mlist_OrderIDs
                        lobj_AdCampaignOrder.CreateProfileFromOrder(lint_OrderID, lint_OrgtoIndRelationTypeID, lint_OrgToAssocRelationTypeID, lobj_Data.Connection, lobj_Transaction)
                    Next

                    lobj_Transaction.Commit()
                    lobj_Data.Connection.Close()
                    lobj_Data.Dispose()

                Catch ex As Exception
                    ' The failure is handed to IG_Data.RollBackTransaction and rethrown, so the
                    ' outer handler records and shows it.
                    IG_Data.RollBackTransaction(lobj_Transaction, ex)
                    Throw ex
                End Try

            End If

            Me.Close()

        Catch ex As Exception

            Dim lobj_Error As New IG_Error
            lobj_Error.ErrorDate = DateTime.Now.ToString
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then lobj_Error.InnerException = ex.InnerException.ToString()
            lobj_Error.FormName = Me.Name
            lobj_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = Cursors.Default

    End Sub

End Class
