''' <summary>
''' Loads the AdCampaignOrderPackageTemplate table into DataTables and saves edited rows back one at
''' a time. SaveAdCampaignOrderPackageTemplate walks a table's rows and copies each changed row into
''' one reused WC_AdCampaignOrderPackageTemplate. It then calls that object's insert, update or
''' delete according to RowState, and afterwards commits a transaction opened on its own WC_Data
''' connection. The fill methods load whatever table is passed in rather than the held one, and
''' SetDefaultRowValues gives new rows the values the save step expects.
''' </summary>
Public Class WC_AdCampaignOrderPackageTemplateManager
    Private mobj_AdCampaignOrderPackageTemplate As DataTable

    Public Sub New()
        mobj_AdCampaignOrderPackageTemplate = New DataTable("AdCampaignOrderPackageTemplate")
    End Sub

    Public Sub SaveAdCampaignOrderPackageTemplate(ByVal Table As DataTable)
        Dim data As WC_Data = New WC_Data("")

        data.Connection.Open()
        ' Commit runs only after every row has been handled; on any exception control goes to
        ' WC_SQLTransaction.RollBackTransaction with the transaction and the exception.
        Dim Transaction As SqlClient.SqlTransaction = data.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            ' One object serves all rows, so a deleted row reuses the fields left by the previous
            ' row; only its ID is reset before the delete.
            Dim obj As WC_AdCampaignOrderPackageTemplate = New WC_AdCampaignOrderPackageTemplate
            Dim row As DataRow
            For Each row In Table.Rows
                If row.RowState <> DataRowState.Unchanged Then
                    ' Deleted rows are skipped here because ADO.NET throws when the current values
                    ' of a deleted row are read.
                    If row.RowState <> DataRowState.Deleted Then
                        obj.AdCampaignOrderPackageTemplateID = row("AdCampaignOrderPackageTemplateID")

                        obj.Name = row("Name")
                        ' Each flag column is read as a Boolean and stored as 1 or 0, e.g. a True
                        ' WebPage becomes WebPage = 1 in the SQL.
                        If row("WebPage") Then
                            obj.WebPage = 1
                        Else
                            obj.WebPage = 0
                        End If
                        If row("BusinessDirectory") Then
                            obj.BusinessDirectory = 1
                        Else
                            obj.BusinessDirectory = 0
                        End If
                        If row("HomePage") Then
                            obj.HomePage = 1
                        Else
                            obj.HomePage = 0
                        End If
                        If row("Industry") Then
                            obj.Industry = 1
                        Else
                            obj.Industry = 0
                        End If
                        If row("Category") Then
                            obj.Category = 1
                        Else
                            obj.Category = 0
                        End If
                    End If

                    Select Case row.RowState
                        Case DataRowState.Added
                            obj.InsertAdCampaignOrderPackageTemplate()
                        Case DataRowState.Deleted
                            ' A deleted row keeps only its Original version, so the ID is read
                            ' from that version.
                            obj.AdCampaignOrderPackageTemplateID = row("AdCampaignOrderPackageTemplateID", DataRowVersion.Original)
                            obj.DeleteAdCampaignOrderPackageTemplate()
                        Case DataRowState.Modified
                            obj.AdCampaignOrderPackageTemplateID = row("AdCampaignOrderPackageTemplateID")
                            obj.UpdateAdCampaignOrderPackageTemplate()
                    End Select
                End If
            Next

            Transaction.Commit()
        Catch ex As Exception
            WC_SQLTransaction.RollBackTransaction(Transaction, ex)
        Finally
            data.Dispose()
        End Try
    End Sub

    Public Property AdCampaignOrderPackageTemplateTable() As DataTable
        Get
            AdCampaignOrderPackageTemplateTable = mobj_AdCampaignOrderPackageTemplate
        End Get
        Set(ByVal Value As DataTable)
            mobj_AdCampaignOrderPackageTemplate = Value
        End Set
    End Property

    Public ReadOnly Property AdCampaignOrderPackageTemplateView() As DataView
        Get
            ' The view belongs to the table held at the time of reading; after the setter replaces
            ' the table, the property must be read again to get the new table's view.
            AdCampaignOrderPackageTemplateView = mobj_AdCampaignOrderPackageTemplate.DefaultView
        End Get
    End Property

    Public Sub FillAdCampaignOrderPackageTemplate(ByVal Table As DataTable)
        Dim data As WC_Data = New WC_Data("")
        Try
            Dim strSQL As String = "Select * From AdCampaignOrderPackageTemplate"
            Dim dtaAdapter As SqlClient.SqlDataAdapter = data.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)
            ' Fill adds rows to the table passed in by the caller; the table held by this manager
            ' is not touched.
            dtaAdapter.Fill(Table)
        Catch ex As Exception
            Throw ex
        Finally
            data.Dispose()
        End Try
    End Sub

    Public Sub FillAdCampaignOrderPackageTemplate_Async(ByVal Table As DataTable)
        Dim data As WC_Data = New WC_Data("")
        Try
            Dim strSQL As String = "Select * From AdCampaignOrderPackageTemplate"

            'use data.FillDataTableAsync to make async call
            'note: must call .Dispose or .CloseDataReader to close the connection when done with data
            data.FillDataTableAsync(Table, strSQL, True)

        Catch ex As Exception
            Throw ex
        Finally
            data.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Gives a new row an ID of 0, an empty name and all flags False, which Save writes as an empty
    ''' name and 0 flags; a row added to a table with these values has the Added state, so Save
    ''' inserts it.
    ''' </summary>
    Public Sub SetDefaultRowValues(ByVal Row As DataRow)
        Row("AdCampaignOrderPackageTemplateID") = 0
        Row("Name") = ""
        Row("WebPage") = False
        Row("BusinessDirectory") = False
        Row("HomePage") = False
        Row("Industry") = False
        Row("Category") = False
    End Sub

End Class
