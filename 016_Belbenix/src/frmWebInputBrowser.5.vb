' Lets a user filter stored web form responses and load them into two grids: a raw row table and a
' view grid with one row per response. Responses are chosen either by an explicit list of response
' IDs or by date range, page, question and keyword. From the view grid the user can reveal
' encrypted answers, delete selected responses (sending unrefunded card-linked ones through a
' refund dialog first), and create profile, invoice and payment records inside one transaction.
' GetWebInputSQL builds the filter used by both loads, and RefreshData resets mbol_Decrypted so
' decryption runs once per load. Helpers rethrow their errors and leave logging and messages to
' the click handlers.
Imports System.Data.SqlClient

Partial Public Class frmWebInputBrowser
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Sets mstr_WebsiteRootFolder, which GetWebInputView puts between the web root and the page
    ''' path of every attachment URL, so this needs to run before the view is loaded.
    ''' </summary>
    Private Sub GetSetUp()
        Try
            dgWebInput.ContextMenu = ContextMenu1
            dgWebInputView.ContextMenu = ContextMenu2
            Dim objFormSetUp As New FormSetUp
            objFormSetUp.ApplyDefaults(Me)
            Dim objIGWEB As New IG_WebUtilities
            mstr_WebsiteRootFolder = objIGWEB.GetWebsiteRootFolder
        Catch eX As Exception
            Throw eX
        End Try
    End Sub

    ''' <summary>
    ''' Adds each distinct page name to ddPageName in ascending order and selects the first, so the
    ''' page filter has a value whenever WebInput holds any rows.
    ''' </summary>
    Private Sub GetPageNames()
        Try
            Dim objData As New IG_Data("")
            objData.SetCommandTimeout(0)

            'Populate dd 
            objData.OpenDataReader("Select Distinct PageName From WebInput Order By PageName ASC")
            Do While objData.DataReader.Read
                ddPageName.Items.Add(objData.DataReader.GetString(0))
            Loop
            objData.CloseDataReader()
            objData.Dispose()
            If ddPageName.Items.Count > 0 Then
                ddPageName.SelectedIndex = 0
            End If
        Catch eX As Exception
            Throw eX
        End Try
    End Sub

    ''' <summary>
    ''' A blank or whitespace page name adds nothing; otherwise adds the distinct questions asked on
    ''' that page to ddQuestion and selects the first.
    ''' </summary>
    Private Sub GetQuestions(ByVal PageName As String)
        Try
            If PageName.Trim <> "" Then
                Dim objData As New IG_Data("")
                objData.SetCommandTimeout(0)

                'Populate dd 
                objData.OpenDataReader("Select Distinct Question From WebInput Where PageName = '" & PageName.Replace("'", "''") & "'")
                Do While objData.DataReader.Read
                    ddQuestion.Items.Add(objData.DataReader.GetString(0))
                Loop
                objData.CloseDataReader()
                objData.Dispose()
                If ddQuestion.Items.Count > 0 Then
                    ddQuestion.SelectedIndex = 0
                End If
            End If
        Catch eX As Exception
            Throw eX
        End Try
    End Sub

#Region "Get & Set WebInput data"

    ''' <summary>
    ''' Clears and refills the first table of dsWebInput with the raw rows matching the current
    ''' filter; the delete handler later scans this table for card references.
    ''' </summary>
    Private Sub GetWebInput()
        Try
            dsWebInput.Tables(0).Clear()
            Dim objData As New IG_Data("")
            Dim str_SQL As String

            objData.SetCommandTimeout(0)
            str_SQL = GetWebInputSQL()

            objData.GetDataAdapter(str_SQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dsWebInput.Tables(0))
            objData.Dispose()
        Catch eX As Exception
            Throw eX
        End Try

    End Sub

    'Keeps only the whole numbers of a comma separated list of IDs
    Private Function GetSafeIDList(ByVal strIDs As String) As String
        Dim lst_IDs As New List(Of String)
        ' For "12, abc, 7,,3.5" only "12" and "7" parse as Long, so the result is "12,7"; text
        ' holding no whole number gives an empty string.
        For Each str_ID As String In strIDs.Split(","c)
            Dim lng_ID As Long
            If Long.TryParse(str_ID.Trim, lng_ID) Then
                lst_IDs.Add(lng_ID.ToString)
            End If
        Next
        Return String.Join(",", lst_IDs)
    End Function

    ''' <summary>
    ''' An entered response ID list overrides every other filter control. Otherwise the subquery
    ''' picks ResponseIDs by date and the optional page, question and keyword, and the outer query
    ''' returns every row of each picked response, not just the rows that matched.
    ''' </summary>
    Private Function GetWebInputSQL() As String
        Dim str_SQL As String = ""

        Try
            If txtResponseIDs.Text.Trim <> "" Then
                str_SQL = "Select * From WebInput Where ResponseID IN (" & GetSafeIDList(txtResponseIDs.Text.Trim) & ")"
            Else
                ' One day is added to the end date and compared with a strict less-than, so a
                ' range from the 1st to the 3rd becomes >= the 1st and < the 4th, which includes
                ' any time on the 3rd. Dates are written in the current culture's short date
                ' format.
                str_SQL = "Select * From WebInput Where ResponseID in (Select ResponseID From WebInput Where ResponseDate >= '" & dteStartDate.Value.ToShortDateString & "' AND ResponseDate < '" & dteEndDate.Value.AddDays(1).ToShortDateString & "'"
                If ddPageName.Text.Trim <> "" Then
                    str_SQL = str_SQL & " AND PageName = '" & ddPageName.Text.Trim.Replace("'", "''") & "'"
                End If
                ' Question and keyword apply only together; a chosen question with blank keywords
                ' adds no condition. All conditions sit in one subquery WHERE, so a single row
                ' must match date, page, question and keyword at once.
                If ddQuestion.Text.Trim <> "" And txtKeywords.Text.Trim <> "" Then
                    ' The keyword is matched as a substring, and any % or _ it contains act as
                    ' LIKE wildcards.
                    str_SQL = str_SQL & " AND Question = '" & ddQuestion.Text.Trim.Replace("'", "''") & "' And Response Like '%" & txtKeywords.Text.Trim.Replace("'", "''") & "%'"
                End If
                ' Closes the subquery parenthesis opened when the date condition was built.
                str_SQL = str_SQL & ")"
            End If
        Catch eX As Exception
            Throw eX
        End Try
        Return str_SQL
    End Function

    ''' <summary>
    ''' Builds the same filter as GetWebInputSQL, but passes it as the text of one quoted string
    ''' argument to WC_WebInput2.
    ''' </summary>
    Private Function GetWebInputVIEWSQL() As String
        Dim str_SQL As String = ""

        Try
            If txtResponseIDs.Text.Trim <> "" Then
                str_SQL = "EXECUTE WC_WebInput2 'ResponseID IN (" & GetSafeIDList(txtResponseIDs.Text.Trim) & ")'"
            Else
                Dim str_1 As String = ""
                str_1 = " ResponseID in (Select ResponseID From WebInput Where ResponseDate >= '" & dteStartDate.Value.ToShortDateString & "' AND ResponseDate < '" & dteEndDate.Value.AddDays(1).ToShortDateString & "'"
                If ddPageName.Text.Trim <> "" Then
                    str_1 = str_1 & " AND PageName = '" & ddPageName.Text.Trim.Replace("'", "''") & "'"
                End If
                If ddQuestion.Text.Trim <> "" And txtKeywords.Text.Trim <> "" Then
                    str_1 = str_1 & " AND Question = '" & ddQuestion.Text.Trim.Replace("'", "''") & "' And Response Like '%" & txtKeywords.Text.Trim.Replace("'", "''") & "%'"
                End If
                str_1 = str_1 & ")"
                ' The whole condition is escaped a second time because it sits inside a quoted
                ' argument. A page name O'Brien first becomes O''Brien inside the condition, and
                ' that becomes O''''Brien in the final command.
                str_SQL = "EXECUTE WC_WebInput2 '" & str_1.Replace("'", "''") & "'"
            End If
        Catch eX As Exception
            Throw eX
        End Try
        Return str_SQL
    End Function

    ''' <summary>
    ''' Loads one row per response using the same filter text as GetWebInput. It adds three
    ''' attachment columns, fills them from WebInputContent, binds the table to dgWebInputView, and
    ''' sets the column widths and formats.
    ''' </summary>
    Private Sub GetWebInputView()
        Try
            Dim objData As New IG_Data("")
            objData.SetCommandTimeout(0)
            Dim objWebInput As New IG_WebInput
            Dim aDataTable As DataTable

            aDataTable = objWebInput.GetWebInputViewDataTable(GetWebInputSQL)

            ' The attachment columns are added only when rows came back, so an empty result is
            ' bound without them.
            If aDataTable.Rows.Count > 0 Then
                Dim colAttachments As DataColumn = New DataColumn("HasAttachments", GetType(Boolean))
                Dim colAttachmentContentID As DataColumn = New DataColumn("AttachmentContentID", GetType(String))
                Dim colAttachmentURL As DataColumn = New DataColumn("AttachmentURL", GetType(String))
                aDataTable.Columns.Add(colAttachments)
                aDataTable.Columns.Add(colAttachmentContentID)
                aDataTable.Columns.Add(colAttachmentURL)

                For Each cRow As DataRow In aDataTable.Rows
                    Dim str_URL As String

                    ' Defaults of "", False and "0" mean no attachment; "0" is treated as the
                    ' empty marker when IDs are appended below.
                    cRow.BeginEdit()
                    cRow("AttachmentURL") = ""
                    cRow("HasAttachments") = False
                    cRow("AttachmentContentID") = "0"
                    ' One query runs per response row on the same objData reader, which has to be
                    ' closed before the next row opens it again.
                    objData.OpenDataReader("Select ContentID From WebInputContent Where ResponseID = " & cRow("ResponseID").ToString)
                    Do While objData.DataReader.Read
                        ' HasAttachments becomes True for any WebInputContent row, even one whose
                        ' ContentID is zero or negative, while URLs and IDs are collected only for
                        ' positive ContentIDs.
                        cRow("HasAttachments") = True
                        If CInt(objData.DataReader("ContentID")) > 0 Then
                            str_URL = BelreNo.WC_ApplicationManager.ApplicationInstance.WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCWebContent/WebContentPage.aspx?Contentid=" & objData.DataReader("ContentID").ToString
                            ' For content IDs 5 and 9, AttachmentURL holds two URLs joined by a
                            ' comma, and AttachmentContentID goes "0", then "5", then "5,9", both
                            ' in reader order.
                            If cRow("AttachmentURL").ToString = "" Then
                                cRow("AttachmentURL") = str_URL
                            Else
                                cRow("AttachmentURL") = cRow("AttachmentURL").ToString & "," & str_URL
                            End If

                            If cRow("AttachmentContentID").ToString = "0" Or cRow("AttachmentContentID").ToString = "" Then
                                cRow("AttachmentContentID") = objData.DataReader("ContentID").ToString
                            Else
                                cRow("AttachmentContentID") = cRow("AttachmentContentID").ToString & "," & objData.DataReader("ContentID").ToString
                            End If
                        End If
                    Loop
                    objData.CloseDataReader()
                    cRow.EndEdit()
                Next
            End If

            dgWebInputView.DataSource = aDataTable
            dgWebInputView.DataMember = aDataTable.TableName

            'format the columns
            Dim col As Xceed.Grid.Column
            For Each col In Me.dgWebInputView.Columns
                ' ID and ResponseID columns get width 90 and every other column 150; field names
                ' are compared trimmed and in upper case.
                If col.FieldName.ToUpper.Trim = "ID" Or col.FieldName.ToUpper.Trim = "RESPONSEID" Then
                    col.Width = 90
                Else
                    col.Width = 150
                End If
            Next

            objData.Dispose()

            'need to set column format on grid
            FormatWebInputViewGrid()
        Catch eX As Exception
            Throw eX
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Clearing mbol_Decrypted lets the next decrypt request act on the freshly loaded data, which
    ''' is still encrypted. The progress bar is closed in Finally even when a load fails.
    ''' </summary>
    Private Sub RefreshData()
        Dim objPB As New IG_ProgressBar
        Try
            objPB.ShowProgressBar()

            mbol_Decrypted = False
            GetWebInput()
            GetWebInputView()
        Catch eX As Exception
            Throw eX
        Finally
            objPB.CloseProgressBar()
        End Try
    End Sub

    ''' <summary>
    ''' Any refresh error is recorded through IG_Error with user, database, stack trace, inner
    ''' exception and form name, then shown. The cursor is reset after the Try, so it returns to
    ''' default on both paths.
    ''' </summary>
    Private Sub cmdRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            RefreshData()
        Catch eX As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = eX.StackTrace
            objError.ErrorMessage = eX.Message
            If Not eX.InnerException Is Nothing Then
                objError.InnerException = eX.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(eX.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same decrypt action and error handling as MenuItem2.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            DecryptGrids()
        Catch eX As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = eX.StackTrace
            objError.ErrorMessage = eX.Message
            If Not eX.InnerException Is Nothing Then
                objError.InnerException = eX.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(eX.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            DecryptGrids()
        Catch eX As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = eX.StackTrace
            objError.ErrorMessage = eX.Message
            If Not eX.InnerException Is Nothing Then
                objError.InnerException = eX.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(eX.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The flag keeps repeated clicks from passing already decrypted and masked text to Decrypt
    ''' again, until RefreshData clears it.
    ''' </summary>
    Private Sub DecryptGrids()
        Try
            If mbol_Decrypted = False Then
                DecryptWebInputGrid()
                DecryptWebInputViewGrid()
            End If
            ' Reached only when both grids finish without an exception; after a failure the flag
            ' stays False, so a later click tries again.
            mbol_Decrypted = True
        Catch eX As Exception
            Throw eX
        End Try
    End Sub

    ''' <summary>
    ''' For each raw row marked Encrypted, replaces Response with the decrypted text passed through
    ''' HideCCNum; an empty decryption result leaves the cell as it was.
    ''' </summary>
    Private Sub DecryptWebInputGrid()
        Try
            Dim row As Xceed.Grid.DataRow
            Dim objEN As New IG_Encryption()
            Dim objCC As New IG_CCPayment()
            For Each row In Me.dgWebInput.DataRows
                If CBool(row.Cells("Encrypted").Value) Then
                    Dim str_Value As String = objEN.Decrypt(row.Cells("Response").Value.ToString.Trim)
                    If str_Value <> "" Then
                        row.BeginEdit()
                        row.Cells("Response").Value = objCC.HideCCNum(str_Value)
                        row.EndEdit()
                    End If
                End If
            Next
        Catch eX As Exception
            Throw eX
        End Try
    End Sub

    ''' <summary>
    ''' The view grid has one column per question. Each encrypted raw row is paired with view rows
    ''' that share its ResponseID, and the cell whose field name equals its question, compared
    ''' trimmed and in upper case, is decrypted. A raw row for response 42 with question CardNumber
    ''' changes the CardNumber cell of view row 42.
    ''' </summary>
    Private Sub DecryptWebInputViewGrid()
        Try
            Dim row As Xceed.Grid.DataRow
            Dim rowN As Xceed.Grid.DataRow
            Dim cell As Xceed.Grid.DataCell
            Dim objEN As New IG_Encryption()
            Dim objCC As New IG_CCPayment()
            For Each row In Me.dgWebInput.DataRows
                If CBool(row.Cells("Encrypted").Value) Then
                    For Each rowN In Me.dgWebInputView.DataRows
                        For Each cell In rowN.Cells
                            ' And evaluates both sides, so both ResponseID cells are converted for
                            ' every cell visited.
                            If cell.FieldName.ToUpper.Trim = row.Cells("Question").Value.ToString.ToUpper.Trim And CInt(rowN.Cells("ResponseID").Value) = CInt(row.Cells("ResponseID").Value) Then
                                ' Blank cells are skipped, but unlike the raw grid, any non-blank
                                ' cell is overwritten even when decryption returns an empty
                                ' string.
                                If cell.Value.ToString.Trim <> "" Then
                                    Dim str_Value As String = cell.Value.ToString.Trim
                                    Dim str_Decrypt As String = objEN.Decrypt(str_Value)
                                    rowN.BeginEdit()
                                    cell.Value = objCC.HideCCNum(str_Decrypt)
                                    rowN.EndEdit()
                                End If
                            End If
                        Next
                    Next
                End If
            Next
        Catch eX As Exception
            Throw eX
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, each selected view response is checked against its raw rows in
    ''' dsWebInput. A row whose CreditCardNumber contains "ccid_" and is not yet refunded sends the
    ''' response to the refund dialog; every other row marks the response for direct deletion.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim row As Xceed.Grid.DataRow
            Dim dt_Data As New DataTable
            Dim ary_RefundedIDs As New ArrayList
            Dim int_RefundedID As Integer = 0
            Dim ary_CCReadyToRefundIDs As New ArrayList
            Dim ary_CCReadyToRefundALLRefundedIDs As New ArrayList
            Dim int_CCReadyToRefundID As Integer = 0
            'Now, process refunds

            Dim frm1 As New frmCreditCardRefunds
            frm1.CreditCardRefundMode = frmCreditCardRefunds.CreditCardRefundModeEnum.WebInput

            Dim result As DialogResult = MessageBox.Show("Are you sure you want to delete the selected Web Input records?", _
                        "Message", _
                        MessageBoxButtons.YesNo, _
                        MessageBoxIcon.Question)

            If result = DialogResult.Yes Then


                Dim objWI As IG_WebInput = New IG_WebInput
                For Each row In Me.dgWebInputView.DataRows
                    If row.IsSelected Then
                        For Each rowRR As DataRow In dsWebInput.Tables(0).Rows
                            ' A response with several raw rows is visited once per row, so a card
                            ' row and a plain row can put the same response on both lists; the
                            ' loops below settle that.
                            If (CInt(row.Cells("ResponseID").Value) = CInt(rowRR.Item("ResponseID")) And rowRR.Item("CreditCardNumber").ToString.ToLower.Contains("ccid_")) Then
                                If HasAlreadyBeenRefunded(rowRR.Item("CreditCardNumber").ToString.ToLower) Then
                                    'Delete from WebInput only
                                    If Not ary_CCReadyToRefundIDs.Contains(CInt(row.Cells("ResponseID").Value)) Then
                                        ary_CCReadyToRefundIDs.Add(CInt(row.Cells("ResponseID").Value))
                                    End If


                                Else
                                    'Put on refund list & delete from WebInput
                                    frm1.AddWebInputResponseIDToWebInputArrayList(CInt(row.Cells("ResponseID").Value))
                                    ' No duplicate check here, so a response with two unrefunded
                                    ' card rows is added twice, both to this list and to frm1.
                                    ary_CCReadyToRefundALLRefundedIDs.Add(CInt(row.Cells("ResponseID").Value))
                                End If
                            Else
                                'Delete only from WebInput
                                If Not ary_CCReadyToRefundIDs.Contains(CInt(row.Cells("ResponseID").Value)) Then
                                    ary_CCReadyToRefundIDs.Add(CInt(row.Cells("ResponseID").Value))
                                End If

                            End If
                        Next
                    End If
                Next

                'Again, don't want to refund the same credit card number twice
                For Each fe1c In ary_CCReadyToRefundIDs
                    ' Collects every response on both lists so it can be removed from the direct
                    ' list. Direct {10, 11} and refund {11} leave direct {10}, and 11 is handled
                    ' only through the refund path.
                    int_CCReadyToRefundID = CInt(fe1c)
                    For Each falre In ary_CCReadyToRefundALLRefundedIDs
                        int_RefundedID = CInt(falre)
                        If int_CCReadyToRefundID = int_RefundedID Then
                            ary_RefundedIDs.Add(int_CCReadyToRefundID)
                        End If
                    Next
                Next

                int_RefundedID = 0
                'Now, just delete stuff from WebInput
                For Each fare In ary_RefundedIDs
                    int_RefundedID = CInt(fare)
                    ' ArrayList.Remove matches by value and removes one occurrence; the direct
                    ' list holds no duplicates, so a repeated ID here finds nothing on its second
                    ' pass.
                    ary_CCReadyToRefundIDs.Remove(int_RefundedID)
                Next

                'OK, deal with ary_CCReadyToRefundIDs (and refund stuff in WebInput)
                int_CCReadyToRefundID = 0

                For Each fcrre In ary_CCReadyToRefundIDs
                    int_CCReadyToRefundID = CInt(fcrre)
                    ' Direct deletions happen before the refund dialog opens, so they stand even
                    ' if the dialog is cancelled.
                    objWI.DeleteWebInputrecords(int_CCReadyToRefundID)
                Next

                ' The refund dialog is shown only when at least one unrefunded card response was
                ' selected.
                If ary_CCReadyToRefundALLRefundedIDs.Count > 0 Then
                    frm1.ShowDialog()

                    If frm1.DialogResult = DialogResult.OK Then
                        '<========================>
                        'Only remove Refunded and Not Refunded entries from WebInput
                        For Each carefre_Ref As Integer In mary_RefundedIDs
                            objWI.DeleteWebInputrecords(carefre_Ref)
                        Next
                        For Each carefre_NotRef As Integer In mary_NotRefundedIDs
                            objWI.DeleteWebInputrecords(carefre_NotRef)
                        Next

                        If mary_NotRefundedIDs.Count > 0 Or mary_RefundedIDs.Count > 0 Then
                            MessageBox.Show("Records Deleted.", _
                            "Message", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
                        End If
                    Else
                        ' When the dialog is not confirmed, card responses are kept, and the
                        ' message depends only on the direct deletions already made.
                        If ary_CCReadyToRefundIDs.Count > 0 Then
                            MessageBox.Show("Records Deleted.", _
                                        "Message", _
                                        MessageBoxButtons.OK, _
                                        MessageBoxIcon.Information)
                        End If
                    End If
                Else
                    If ary_CCReadyToRefundIDs.Count > 0 Then
                        MessageBox.Show("Records Deleted.", _
                                                "Message", _
                                                MessageBoxButtons.OK, _
                                                MessageBoxIcon.Information)
                    End If
                End If

                ' Both grids are reloaded so the deleted responses disappear.
                GetWebInput()
                GetWebInputView()
            End If
        Catch eX As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = eX.StackTrace
            objError.ErrorMessage = eX.Message
            If Not eX.InnerException Is Nothing Then
                objError.InnerException = eX.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(eX.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' strCCID must be five characters followed by a whole number. Remove(0, 5) strips the prefix
    ''' and Long.Parse throws on anything else, so "ccid_27807" gives 27807.
    ''' </summary>
    Private Function HasAlreadyBeenRefunded(ByVal strCCID As String) As Boolean
        Dim bol_Refunded As Boolean = False
        Try
            'CreditCardNumber = CCID_27807
            'If we find the CCID in CC_Transaction, then it has already been refunded
            Dim objData As IG_Data = New IG_Data("")
            Dim str_CCID As String = Long.Parse(strCCID.Remove(0, 5)).ToString
            Dim int_Exists As Integer
            ' A card counts as refunded when a successful CC_Transaction has this
            ' PaymentTransactionID, or failing that, when a manually processed transaction has
            ' this ID.
            int_Exists = CInt(objData.ExecuteScalarCommand("Select Count(*) From CC_Transaction Where Succeeded = 1 And PaymentTransactionID = " & str_CCID, IG_Data.ExpectedType.NumberType, Nothing, Nothing))
            If int_Exists > 0 Then
                bol_Refunded = True
            Else
                int_Exists = CInt(objData.ExecuteScalarCommand("Select Count(*) From CC_Transaction Where ManuallyProcessed = 1 And ID = " & str_CCID, IG_Data.ExpectedType.NumberType, Nothing, Nothing))
                If int_Exists > 0 Then
                    bol_Refunded = True
                End If
            End If
        Catch eX As Exception
            Throw eX
        End Try
        Return bol_Refunded
    End Function

    ''' <summary>
    ''' The progress bar is closed in Finally, so it also goes away after an error has been logged
    ''' and shown.
    ''' </summary>
    Private Sub mnuCreateRecords_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCreateRecords.Click
        Me.Cursor = Cursors.WaitCursor
        Dim objPB As New IG_ProgressBar
        Try
            objPB.ShowProgressBar()
            CreateRecords()
        Catch eX As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = eX.StackTrace
            objError.ErrorMessage = eX.Message
            If Not eX.InnerException Is Nothing Then
                objError.InnerException = eX.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(eX.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        Finally
            objPB.CloseProgressBar()
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs CreateProfileInvoiceAndPaymentRecordsIfNecesary for each selected view row on one
    ''' connection inside a single ReadUncommitted transaction. The transaction is committed only
    ''' when no call throws, so one failing response rolls back the records of every selected
    ''' response.
    ''' </summary>
    Private Sub CreateRecords()
        Try
            Dim objData As New IG_Data("")
            Dim objWI As New IG_WebInput
            Dim row As Xceed.Grid.DataRow
            Dim bol_Success As Boolean
            Dim tran As SqlTransaction

            objData.SetCommandTimeout(0)

            objData.Connection.Open()
            tran = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

            'Decide if we should ROLLBACK or COMMIT
            bol_Success = True
            Try
                For Each row In Me.dgWebInputView.DataRows
                    If row.IsSelected Then
                        ' Only an exception causes a rollback; a False return is just stored, so
                        ' after the loop the last selected row's return decides whether the
                        ' success message appears.
                        bol_Success = objWI.CreateProfileInvoiceAndPaymentRecordsIfNecesary(CInt(row.Cells("ResponseID").Value), objData.Connection, tran)
                    End If
                Next
                tran.Commit()
                RefreshData()
            Catch ex As Exception
                bol_Success = False
                MessageBox.Show("Profile, Invoice, and Payment records were not created.  They may have already been created for this Web Input submittal.", _
                                        "Message", _
                                        MessageBoxButtons.OK, _
                                        MessageBoxIcon.Information)
                'Rollbacks
                IG_SQLTransaction.RollBackTransaction(tran, ex)
            Finally
                ' The connection holder is disposed on both the commit and the rollback path.
                objData.Dispose()
            End Try

            ' After a rollback, bol_Success is False, so only the "not created" message is shown.
            If bol_Success = True Then
                MessageBox.Show("Records created and process complete.", _
                                        "Message", _
                                        MessageBoxButtons.OK, _
                                        MessageBoxIcon.Information)
            End If
        Catch eX As Exception
            Throw eX
        End Try
    End Sub


End Class
