' Lets the user pick a user-control tag from an ASPX page's markup and rebuild it from an editable
' property grid. On load, the markup in ASPXHTML is parsed and walked recursively. Each tag whose
' name matches a known web control becomes a row in dsWebControls holding the control name, URL,
' original tag text and ID. Choosing a control in ddWebControl loads its properties from the web
' control service and fills them with values read from the original tag. Accept stores the
' original tag in OldWebControlTag and a regenerated self-closing tag in NewWebControlTag, so
' ASPXHTML must be set before the form loads.
Imports BelreNo.WC_ApplicationManager
Imports ASP


Public Class frmWebControlTagEditor
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Markup to scan; it is read only in the Load handler, so later changes have no effect on the
    ''' listed controls.
    ''' </summary>
    Private mstr_ASPXHTML As String = ""

    Private mstr_NewWebControlTag As String = ""

    Private mstr_OldWebControlTag As String = ""

    Private mint_ID As Integer = 1

    Private mstr_URL As String = ""

    Private mstr_SelectedControlName As String = ""

    Private mobj_WebControlDataTable As DataTable

    ''' <summary>
    ''' Row for the user-control tag being collected. It is shared across recursive
    ''' LoopThroughASPTags calls and stays set between an open tag and its closing tag so text in
    ''' between can be appended to HTMLTag; it is Nothing otherwise.
    ''' </summary>
    Private mobj_TagDataRow As DataRow

    Public Property ASPXHTML As String
        Get
            Return mstr_ASPXHTML
        End Get
        Set(value As String)
            mstr_ASPXHTML = value
        End Set
    End Property

    Public Property NewWebControlTag As String
        Get
            Return mstr_NewWebControlTag
        End Get
        Set(value As String)
            mstr_NewWebControlTag = value
        End Set
    End Property

    Public Property OldWebControlTag As String
        Get
            Return mstr_OldWebControlTag
        End Get
        Set(value As String)
            mstr_OldWebControlTag = value
        End Set
    End Property


    Private Sub frmEditWebControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The catalogue of web controls is fetched only once per form instance and reused by every
        ' call to LoopThroughASPTags.
        If (Me.mobj_WebControlDataTable Is Nothing) Then
            Me.mobj_WebControlDataTable = ApplicationInstance.WCWebControlService().GetAllWebControls().Tables(0)
        End If

        Dim doc As New Document(Me.mstr_ASPXHTML)

        If (doc.HasChildTags) Then
            For Each Item As ASP.Tag In doc.ChildTags
                Me.LoopThroughASPTags(Item)
            Next
        End If

        ' Loads the property grid for the initially selected control; when no user controls were
        ' found, the grid stays empty.
        If (ddWebControl.Items.Count > 0) Then

            GetWebControlProperties()

        End If

    End Sub


    Private Sub LoopThroughASPTags(ByVal Tag As ASP.Tag)

        Dim strControlName As String = ""

        Dim strPropValue As String = ""

        Dim objDataRow As DataRow

        If (Tag.HasChildTags) Then

            For Each ChildTag As ASP.Tag In Tag.ChildTags

                ' Text reached while a row is pending is appended to that row's HTMLTag, so the
                ' stored original tag includes the body between the open and close tags.
                If (ChildTag.TagType = ASP.TagType.TEXT) Then

                    If (mobj_TagDataRow IsNot Nothing) Then

                        mobj_TagDataRow.BeginEdit()

                        mobj_TagDataRow("HTMLTag") = mobj_TagDataRow("HTMLTag").ToString() & ChildTag.Value

                        mobj_TagDataRow.EndEdit()

                    End If

                End If


                ' Tags named with a prefix such as uc1: are treated as user controls; a colon at
                ' position 0 is rejected by the next check.
                If (ChildTag.Name.ToUpper().Contains("UC") And ChildTag.Name.ToUpper().Contains(":")) Then

                    If (ChildTag.Name.IndexOf(":") > 0) Then

                        If (ChildTag.TagType = ASP.TagType.[OPEN]) Then

                            ' Mid is 1-based while IndexOf is 0-based, so adding 2 starts just
                            ' after the colon. For uc1:Header, IndexOf gives 3, Mid starts at 5
                            ' and yields Header, which becomes Header.ascx.
                            strControlName = Mid(ChildTag.Name, ChildTag.Name.IndexOf(":") + 2)

                            strControlName = strControlName + ".ascx"

                            For Each objDataRow In mobj_WebControlDataTable.Rows

                                ' Matching is case-insensitive and trimmed; a tag with no matching
                                ' catalogue row creates no row and leaves any pending row
                                ' untouched.
                                If (objDataRow("ControlName").ToString().ToUpper().Trim = strControlName.ToUpper().Trim()) Then

                                    strPropValue = ChildTag.Value

                                    mobj_TagDataRow = dsWebControls.Tables(0).NewRow

                                    mobj_TagDataRow.BeginEdit()

                                    mobj_TagDataRow("ControlName") = objDataRow("ControlName").ToString()

                                    mobj_TagDataRow("URL") = objDataRow("URL").ToString()

                                    mobj_TagDataRow("HTMLTag") = strPropValue

                                    Dim strControlID As String = ""

                                    ' The first ID attribute, matched case-insensitively, supplies
                                    ' HTMLTagID; without one it stays empty.
                                    For Each objAttrib As ASP.Attribute In ChildTag.Attributes

                                        If (objAttrib.Key.ToUpper().Trim() = "ID") Then

                                            strControlID = objAttrib.Value

                                            Exit For

                                        End If
                                    Next

                                    mobj_TagDataRow("HTMLTagID") = strControlID

                                    mobj_TagDataRow.EndEdit()

                                    ' A self-closing tag is complete and is added at once;
                                    ' otherwise the row stays pending until the next non-open
                                    ' user-control tag is reached.
                                    If (Not (ChildTag.Value.ToUpper.Contains("/>"))) Then

                                    Else

                                        dsWebControls.Tables(0).Rows.Add(mobj_TagDataRow)

                                        mobj_TagDataRow = Nothing

                                    End If

                                    Exit For

                                End If
                            Next

                        Else

                            ' A closing tag finishes the pending row: its text is appended and the
                            ' row is added to dsWebControls.
                            If (mobj_TagDataRow IsNot Nothing) Then

                                mobj_TagDataRow.BeginEdit()

                                mobj_TagDataRow("HTMLTag") = mobj_TagDataRow("HTMLTag").ToString() & ChildTag.Value

                                mobj_TagDataRow.EndEdit()

                                dsWebControls.Tables(0).Rows.Add(mobj_TagDataRow)

                                mobj_TagDataRow = Nothing

                            End If

                        End If

                    End If

                End If


                ' Recursion happens after the tag itself is handled, so the walk is depth-first
                ' and text is appended in document order.
                If (ChildTag.HasChildTags) Then

                    Me.LoopThroughASPTags(ChildTag)

                End If

            Next

        End If

    End Sub

    Private Sub GetWebControlProperties()

        Try

            ' Clears the previous control's properties so rows do not accumulate across
            ' selections.
            dsProperties.Tables(0).Rows.Clear()

            ''Belbenix retrieve web control properties used in selected web control
            Me.mstr_SelectedControlName = CType(Me.ddWebControl.SelectedItem, DataRowView)("ControlName").ToString()

            Me.mstr_URL = CType(Me.ddWebControl.SelectedItem, DataRowView)("URL").ToString()

            txtSelectedTag.Text = CType(Me.ddWebControl.SelectedItem, DataRowView)("HTMLTag").ToString()

            txtProposedTag.Text = CType(Me.ddWebControl.SelectedItem, DataRowView)("HTMLTag").ToString()


            Dim strURL As String = CType(Me.ddWebControl.SelectedItem, DataRowView)("URL").ToString()

            Dim strHTMLTag As String = CType(Me.ddWebControl.SelectedItem, DataRowView)("HTMLTag").ToString()

            ' Properties are looked up by the control's URL, not its name.
            Dim objDataSet As DataSet = ApplicationInstance.WCWebControlService().GetWebControlProperties(strURL)

            Dim objDataRow As DataRow

            If objDataSet.Tables.Count > 0 Then

                ''Belbenix loop through retrieved properties to display in property grid
                For Each objPropertyDataRow As DataRow In objDataSet.Tables(0).Rows

                    objDataRow = dsProperties.Tables(0).NewRow

                    objDataRow("PropertyName") = objPropertyDataRow("PropertyName")

                    objDataRow("PropertyType") = objPropertyDataRow("PropertyType")

                    ''Belbenix retrieve if there is a value defined in the corresponding HTML tag
                    Dim objTagDoc As New Document(strHTMLTag)

                    ' The selected tag is reparsed for each property. Every attribute whose key
                    ' equals the property name, ignoring case, sets Value, so the last match wins.
                    Dim blnHasValue As Boolean = False

                    If (objTagDoc.HasChildTags) Then

                        For Each ChildTag As ASP.Tag In objTagDoc.ChildTags

                            For Each objAttrib As ASP.Attribute In ChildTag.Attributes

                                If (objAttrib.Key.ToUpper().Trim() = objPropertyDataRow("PropertyName").ToString().ToUpper().Trim()) Then

                                    objDataRow("Value") = objAttrib.Value

                                    blnHasValue = True

                                End If

                            Next

                        Next

                    End If

                    ' Properties absent from the tag get an empty string, which GetHTMLTag later
                    ' omits from the regenerated tag.
                    If (Not (blnHasValue)) Then

                        objDataRow("Value") = ""

                    End If

                    dsProperties.Tables(0).Rows.Add(objDataRow)

                Next

                Dim strPropertyType As String

                Dim objTextEditor As Xceed.Grid.Editors.TextEditor

                Dim objComboBox As Xceed.Grid.Editors.ComboBoxEditor

                ' Editors are chosen per grid row from its PropertyType cell: BOOLEAN gets a
                ' True/False drop-down, and any other type gets free text.
                For Each Row As Xceed.Grid.DataRow In dgProperties.DataRows

                    strPropertyType = (Row.Cells("PropertyType").Value).ToString().ToUpper().Trim()

                    Select Case strPropertyType

                        Case "BOOLEAN"

                            ''Belbenix specify combo box for boolean properties
                            objComboBox = New Xceed.Grid.Editors.ComboBoxEditor()

                            objComboBox.TemplateControl.Font = Me.Font

                            objComboBox.Items.Add(New Object() {"True"})

                            objComboBox.Items.Add(New Object() {"False"})

                            Row.Cells("Value").CellEditorManager = objComboBox

                        Case Else

                            ''Belbenix specify text editor for all other property types
                            objTextEditor = New Xceed.Grid.Editors.TextEditor

                            objTextEditor.TemplateControl.Font = Me.Font

                            Row.Cells("Value").CellEditorManager = objTextEditor

                    End Select

                Next

            End If

        Catch ex As Exception

            Throw ex

        End Try

    End Sub


    ''' <summary>
    ''' Builds a self-closing tag from the selected control's name, the given ID and the current
    ''' grid values.
    ''' </summary>
    Public Function GetHTMLTag(ByVal ControlNameWithID As String) As String

        Dim ReturnVal As String = ""

        Try

            Dim strQuote As String = Chr(34)

            ' The name drops .ascx and is lowercased, and the prefix is always uc1. For example,
            ' Header.ascx with ID Header1 gives <uc1:header ID="Header1" runat="server".
            ReturnVal = "<uc1:" & CType(Me.ddWebControl.SelectedItem, DataRowView)("ControlName").ToString().ToUpper().Replace(".ASCX", "").ToLower() & " ID=" & strQuote & ControlNameWithID & strQuote & " runat=" & strQuote & "server" & strQuote

            For Each Row As Xceed.Grid.DataRow In dgProperties.DataRows

                ' Only non-blank values become attributes; with Title set to Home, the tag
                ' continues with Title="Home".
                If (Not ((Row.Cells("Value").Value).ToString().Trim() = "")) Then

                    ReturnVal = ReturnVal & " " & (Row.Cells("PropertyName").Value).ToString() & "=" & strQuote & (Row.Cells("Value").Value).ToString() & strQuote

                End If

            Next

            ' The tag is always closed with />, even when the original tag had content before a
            ' separate closing tag.
            ReturnVal = ReturnVal & " />"

        Catch ex As Exception

            Throw ex

        End Try

        Return ReturnVal

    End Function

    Private Sub ddWebControl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddWebControl.SelectedIndexChanged

        Me.Cursor = Cursors.WaitCursor

        Try

            GetWebControlProperties()

        Catch ex As Exception

            ' Failures while loading properties are recorded through IG_Error and shown to the
            ' user instead of propagating; the cursor is reset afterwards either way.
            Dim objError As New IG_Error()

            objError.ErrorDate = Date.Now.ToString()

            objError.UserName = ApplicationInstance.WC_Username

            objError.DBName = ApplicationInstance.InitialCatalog

            objError.StackTrace = ex.StackTrace

            objError.ErrorMessage = ex.Message

            If ex.InnerException IsNot Nothing Then

                objError.InnerException = ex.InnerException.ToString()

            End If


            objError.FormName = Me.Name

            objError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        Me.Cursor = Cursors.Default

    End Sub


    Private Sub cmdAccept_Click(sender As Object, e As EventArgs) Handles cmdAccept.Click

        ' OldWebControlTag receives the original tag text collected during load, including any
        ' appended body, while NewWebControlTag reuses that tag's ID.
        Me.mstr_OldWebControlTag = CType(Me.ddWebControl.SelectedItem, DataRowView)("HTMLTag").ToString()

        Me.mstr_NewWebControlTag = GetHTMLTag(CType(Me.ddWebControl.SelectedItem, DataRowView)("HTMLTagID").ToString())

        ' Setting DialogResult closes the form when it is shown modally and tells the caller to
        ' read the two tag properties.
        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click

        Me.DialogResult = DialogResult.Cancel

    End Sub

    Private Sub lnkGetProposedHTML_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkGetProposedHTML.LinkClicked

        ' Shows the regenerated tag without accepting it, so the user can preview edits made in
        ' the grid.
        txtProposedTag.Text = GetHTMLTag(CType(Me.ddWebControl.SelectedItem, DataRowView)("HTMLTagID").ToString())

    End Sub

End Class
