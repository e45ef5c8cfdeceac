' Builds CSV data files for mail merge from profile rows, either profiles the user picked or
' profiles joined to their invoices by how overdue the balance is. Picking profiles fills
' lstTOProfileIDs, and each change of that list re-queries DsProfiles1 with one parameter per
' listed ID. The defined-select button runs an aging query into both DsProfilesAndInvoiceData1 and
' dsGenericDataSet and binds the grid to the first. The create-data-file button checks which
' dataset the grid shows, then has CreateMailMergeDataFile write the matching table to a fixed
' file under the program's MailMerge\Data folder.
Partial Public Class frmMailMerge
    Inherits WC_WindowsForm

    Private Sub frmMailMerge_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub


    Private Sub frmMailMerge_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' Disposing on close frees the form's adapters and datasets, so a closed instance is never
        ' reused.
        Me.Dispose()
    End Sub
    Private Sub GetSetUp()
        Dim ofs As New FormSetUp()
        ofs.ApplyDefaults(Me)

        'Format Listing Grid
        Dim oXDG As New XceedGridDisplay()
        Dim arlShowColumns As New ArrayList
        arlShowColumns.Add("ProfileID")
        arlShowColumns.Add("ASF")
        arlShowColumns.Add("Address1")
        arlShowColumns.Add("Address2")
        arlShowColumns.Add("City")
        arlShowColumns.Add("State")
        arlShowColumns.Add("Zip")

        ' Only these columns are shown in the listing grid; the datasets still hold every column
        ' the queries return.
        oXDG.ShowListingDataColumns(Me.dgProfiles, arlShowColumns)

        ' Index 0 makes the first aging choice, any invoice with an outstanding balance, the
        ' default for GetDefinedProfileSelectSQL.
        Me.ddDefinedProfileSelect.SelectedIndex = 0
    End Sub

    Private Sub lstTOProfileIDs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstTOProfileIDs.SelectedIndexChanged
        Try
            Dim sSQLWhere As String = " Select * From Profile Where ProfileID " &
                                        "IN("
            ' Parameters are cleared first because the list is re-read in full on every change,
            ' and names left from an earlier pass would collide with the new ones.
            Me.daProfiles.SelectCommand.Parameters.Clear()
            For i As Integer = 0 To Me.lstTOProfileIDs.Items.Count - 1
                ' Each listed ID gets its own numbered parameter; with two items the text becomes
                ' " Select * From Profile Where ProfileID IN(@ProfileID0,@ProfileID1) Order By ASF
                ' ASC".
                Dim sParamName As String = "@ProfileID" & i.ToString
                Me.daProfiles.SelectCommand.Parameters.AddWithValue(sParamName, Me.lstTOProfileIDs.Items.Item(i).ToString)
                If i = 0 Then
                    sSQLWhere = sSQLWhere & sParamName
                Else
                    sSQLWhere = sSQLWhere & "," & sParamName
                End If
            Next
            sSQLWhere = sSQLWhere & ") Order By ASF ASC"
            With Me
                ' Clearing before Fill stops rows from the previous selection staying in the
                ' dataset next to the new ones.
                .DsProfiles1.Clear()
                .daProfiles.SelectCommand.CommandText = sSQLWhere
                .daProfiles.Fill(.DsProfiles1)
            End With

        Catch ex As Exception
            Throw (ex)
        Finally
            ' Closes the shared connection whether the fill succeeded or threw.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    Private Sub cmdGetProfiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetProfiles.Click
        Me.Cursor = Cursors.WaitCursor

        ''Show Record Selection Form
        Dim fbrw As New frmProfilesBrowser
        fbrw.MdiParent = Me.ParentForm
        fbrw.WindowState = FormWindowState.Maximized
        ' The browser is told the name of this form and of lstTOProfileIDs as the control to
        ' populate, and is allowed to return more than one profile.
        fbrw.CallingFormsName = "frmMailMerge"
        fbrw.CallingFormsControlToPopulate = "lstTOProfileIDs"
        fbrw.MultipleProfilesToReturn = True

        fbrw.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdCreateDataFile_Click(sender As Object, e As EventArgs) Handles cmdCreateDataFile.Click
        Me.Cursor = Cursors.WaitCursor

        ' The grid is bound to DsProfilesAndInvoiceData1 only after a defined select, so that
        ' binding decides whether profile-only or profile-and-invoice data is exported; the
        ' invoice case writes from dsGenericDataSet, filled by the same query.
        If Not Me.dgProfiles.DataSource Is Me.DsProfilesAndInvoiceData1 Then
            CreateMailMergeDataFile(Me.DsProfiles1, Me.DsProfiles1.Tables(0).TableName, False)
        Else
            CreateMailMergeDataFile(Me.dsGenericDataSet, Me.dsGenericDataSet.Tables(0).TableName, True)
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Public Sub CreateMailMergeDataFile(ByVal DataSet As DataSet,
                                       ByVal DataTable As String,
                                       ByVal IncludeInvoiceData As Boolean)
        Try
            'If Not Directory Exists then Create One
            Dim dtiMailMergeDataFolder As New System.IO.DirectoryInfo(Application.StartupPath & "\MailMerge\Data")
            ' The folder is made on first use so the StreamWriter below has a directory to write
            ' into.
            If Not dtiMailMergeDataFolder.Exists Then dtiMailMergeDataFolder.Create()

            'Create New MailMergeDataFile (CSV File)
            Dim strMailMergeDataFile As String
            If Not IncludeInvoiceData Then
                strMailMergeDataFile = Application.StartupPath & "\MailMerge\Data\ProfileMergeData.csv"
            Else
                strMailMergeDataFile = Application.StartupPath & "\MailMerge\Data\ProfileAndInvoiceMergeData.csv"
            End If
            ' The False argument overwrites any earlier file of the same name, so each export
            ' replaces the previous one rather than appending.
            Dim sswMailMergeFile As New System.IO.StreamWriter(strMailMergeDataFile, False)

            Dim dc As DataColumn
            Dim ic As Integer = 0
            Dim strHeaders As String = ""
            ' The header row is the column names in table order, joined by commas; ic runs in step
            ' with the loop so Columns(ic) is the current column.
            For Each dc In DataSet.Tables(DataTable).Columns
                If ic = 0 Then
                    ' Commas inside a name become semicolons so that no header splits into two CSV
                    ' fields.
                    strHeaders = Replace(DataSet.Tables(DataTable).Columns(ic).ToString, ",", ";")
                Else
                    strHeaders = strHeaders & "," & Replace(DataSet.Tables(DataTable).Columns(ic).ToString, ",", ";")
                End If
                ic += 1
            Next
            'Write the Column Header
            sswMailMergeFile.WriteLine(strHeaders)

            'Write the Data
            Dim dr As DataRow
            For Each dr In DataSet.Tables(DataTable).Rows
                Dim i As Integer = 0
                Dim strData As String = ""
                Dim strDataItem As String = ""
                Do While Not i > dr.ItemArray.GetUpperBound(0)
                    ' The value's runtime type picks its text form: Double and Decimal go through
                    ' Format with "0.00", DateTime is written as a short date, and everything else
                    ' as its plain text.
                    Select Case dr.ItemArray.GetValue(i).GetType.ToString
                        Case "System.Double"
                            strDataItem = Format(Replace(dr.ItemArray.GetValue(i).ToString, ",", ";"), "0.00")
                        Case "System.Decimal"
                            strDataItem = Format(Replace(dr.ItemArray.GetValue(i).ToString, ",", ";"), "0.00")
                        Case "System.DateTime"
                            strDataItem = Format(CDate(Replace(dr.ItemArray.GetValue(i).ToString, ",", ";")), "d")
                        Case Else
                            ' As with headers, embedded commas are turned into semicolons so that
                            ' each value stays in its own column.
                            strDataItem = Replace(dr.ItemArray.GetValue(i).ToString, ",", ";")
                    End Select
                    If Not i = 0 Then
                        ' A comma goes before every value except the first, so a row of three
                        ' values reads "a,b,c" with no trailing separator.
                        strDataItem = "," & strDataItem
                    End If
                    strData = strData & strDataItem
                    i += 1
                    strDataItem = ""
                Loop
                sswMailMergeFile.WriteLine(strData)
            Next
            sswMailMergeFile.Close()
            sswMailMergeFile = Nothing

            ' The message gives the full path, since the file name depends on whether invoice data
            ' was included.
            MessageBox.Show("Merge Data located in " & strMailMergeDataFile, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    Private Sub cmdDefinedProfileSelect_Click(sender As Object, e As EventArgs) Handles cmdDefinedProfileSelect.Click
        Try

            Me.DsProfilesAndInvoiceData1.Clear()
            Me.dsGenericDataSet.Clear()
            ' The same query fills both datasets; the grid shows one and the export writes the
            ' other.
            Me.daProfilesAndInvoiceData.SelectCommand.CommandText = GetDefinedProfileSelectSQL()
            Me.daProfilesAndInvoiceData.Fill(Me.DsProfilesAndInvoiceData1)
            Me.daProfilesAndInvoiceData.Fill(Me.dsGenericDataSet)
            Dim oXDG As New XceedGridDisplay()
            Me.dgProfiles.DataSource = Me.DsProfilesAndInvoiceData1

        Catch ex As Exception
            Throw (ex)
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    Private Function GetDefinedProfileSelectSQL() As String
        Dim strSQL As String = ""
        Select Case Me.ddDefinedProfileSelect.SelectedIndex
            Case 0
                ' Each later case adds an aging window on days past DateDue; an invoice due 45
                ' days ago with money still owed matches case 1 (over 30, up to 60), and one 130
                ' days late matches only case 4.
                strSQL = "Select * From Profile Inner Join Invoice On " &
                                                  "Profile.ProfileID = Invoice.ProfileID Where TotalCost - AmountPaid > 0"
            Case 1
                strSQL = "Select* From Profile Inner Join Invoice On " &
                                                    "Profile.ProfileID = Invoice.ProfileID Where TotalCost - AmountPaid > 0 " &
                                                    "and DateDue <= GetDate() and GetDate() - DateDue > 30 and GetDate() - DateDue <= 60"

            Case 2
                strSQL = "Select* From Profile Inner Join Invoice On " &
                                                    "Profile.ProfileID = Invoice.profileID Where TotalCost - AmountPaid > 0 " &
                                                    "and DateDue <= GetDate() and GetDate() - DateDue > 60 and GetDate() - DateDue <= 90"
            Case 3
                strSQL = "Select* From Profile Inner Join Invoice On " &
                                                    "Profile.ProfileID = Invoice.profileID Where TotalCost - AmountPaid > 0 " &
                                                    "and DateDue <= GetDate() and GetDate() - DateDue > 90 and GetDate() - DateDue <= 120"
            Case 4
                strSQL = "Select* From Profile Inner Join Invoice On " &
                                                    "Profile.ProfileID = Invoice.profileID Where TotalCost - AmountPaid > 0 " &
                                                    "and DateDue <= GetDate() and GetDate() - DateDue > 120"
        End Select
        ' A selection outside 0 to 4 leaves the text empty.
        Return strSQL
    End Function

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
