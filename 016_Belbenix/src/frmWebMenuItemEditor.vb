' Provides a modal dialog that creates or edits a single row of the WebMenu table. The caller sets
' WebMenuEditMode, and either WebMenuID or the parent, text and URL defaults, before showing it.
' On Load, GetSetUp fills the lookup datasets: parent menus, content types, three image lists and
' non-image content. It then either fills in defaults for a new item or copies the stored row into
' the controls. cmdSave builds an IG_WebMenu from the controls and inserts or updates it,
' returning DialogResult.OK. The private helpers rethrow, so errors reach the event handlers,
' which log them through IG_Error and show a message box.
Imports BelreNo
Imports Xceed.Grid
Imports Xceed.Grid.DataCards
Imports System.Xml.Linq

Public Class frmWebMenuItemEditor

#Region "Member Variables"
    ''' <summary>
    ''' Id of the record being edited. LoadWebMenuItem reads it, UpdateWebMenu writes to it, and
    ''' GetParentMenuItems substitutes it into its query to hide this menu and its descendants. In
    ''' new mode it stays 0, so only MenuID 0 and its descendants are left out.
    ''' </summary>
    Private mint_WebMenuID As Integer = 0
    ''' <summary>
    ''' Read only in new mode, where it preselects the parent and picks the next sort index. A value
    ''' of 0 means the item starts as a root menu.
    ''' </summary>
    Private mint_ParentMenuID As Integer = 0
    ''' <summary>
    ''' Left unset, this holds NewWebMenuItem, the first enum value. It must be set before the form
    ''' loads, because GetSetUp reads it once to choose between defaults and loading.
    ''' </summary>
    Private mobj_WebMenuEditMode As WebMenuItemEditModeEnum
    ''' <summary>
    ''' Starting values for a new item only. In edit mode LoadWebMenuItem overwrites the textboxes
    ''' from the database, and these fields are never updated from what the user types.
    ''' </summary>
    Private mstr_NavigateURL As String = ""
    Private mstr_MenuText As String = ""
#End Region

#Region "Public Properties"

    Public Enum WebMenuItemEditModeEnum
        NewWebMenuItem
        EditWebMenuItem
    End Enum


    Public Property WebMenuID() As Integer
        Get
            Return mint_WebMenuID
        End Get
        Set(ByVal value As Integer)
            mint_WebMenuID = value
        End Set
    End Property

    Public Property ParentMenuID() As Integer
        Get
            Return mint_ParentMenuID
        End Get
        Set(ByVal value As Integer)
            mint_ParentMenuID = value
        End Set
    End Property

    Public Property WebMenuEditMode() As WebMenuItemEditModeEnum
        Get
            Return mobj_WebMenuEditMode
        End Get
        Set(ByVal value As WebMenuItemEditModeEnum)
            mobj_WebMenuEditMode = value
        End Set
    End Property


    Public Property NavigateURL() As String
        Get
            Return mstr_NavigateURL
        End Get
        Set(ByVal value As String)
            mstr_NavigateURL = value
        End Set
    End Property

    Public Property MenuText() As String
        Get
            Return mstr_MenuText
        End Get
        Set(ByVal value As String)
            mstr_MenuText = value
        End Set
    End Property

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Every exception raised during setup arrives here and is logged with the user, database,
    ''' stack trace and inner exception before being shown. The form stays open with whatever
    ''' controls were filled before the failure.
    ''' </summary>
    Private Sub frmMenuItemEditor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            GetSetUp()
        Catch ex As Exception
            Dim l_New_Error As New IG_Error
            l_New_Error.ErrorDate = DateTime.Now.ToString
            l_New_Error.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            l_New_Error.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            l_New_Error.StackTrace = ex.StackTrace
            l_New_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                l_New_Error.InnerException = ex.InnerException.ToString
            End If
            l_New_Error.FormName = Me.Name
            l_New_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Runs each time the form is activated, including when a picker dialog closes, so the caret
    ''' returns to the menu text box.
    ''' </summary>
    Private Sub frmMenuItemEditor_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            txtMenuText.Focus()
        Catch ex As Exception
            Dim l_New_Error As New IG_Error
            l_New_Error.ErrorDate = DateTime.Now.ToString
            l_New_Error.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            l_New_Error.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            l_New_Error.StackTrace = ex.StackTrace
            l_New_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                l_New_Error.InnerException = ex.InnerException.ToString
            End If
            l_New_Error.FormName = Me.Name
            l_New_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' The lookup lists are filled before either branch runs because the branches set
    ''' SelectedValue, and a combo box only selects a value that already exists in its bound list.
    ''' </summary>
    Private Sub GetSetUp()
        Dim l_form_setup As FormSetUp
        Try
            ' Create a form setup object
            l_form_setup = New FormSetUp()

            ' Apply the default setup to the Form.
            l_form_setup.ApplyDefaults(Me)

            GetParentMenuItems()
            GetContentTypes()
            GetWebContentImages()
            GetWebContentRecordsThatARENOTImages()

            ' Setting the mode to any value outside the enum makes the form fail to load with the
            ' message below.
            Select Case mobj_WebMenuEditMode
                Case WebMenuItemEditModeEnum.NewWebMenuItem
                    GetNewMenuSetUp()
                Case WebMenuItemEditModeEnum.EditWebMenuItem
                    LoadWebMenuItem()
                Case Else
                    Throw New Exception("Web Edit Mode Not Recognized.")
            End Select
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the controls for a new item. The image fields start empty and the item opens in the
    ''' same window by default.
    ''' </summary>
    Private Sub GetNewMenuSetUp()
        Dim l_WebMenu As IG_WebMenu
        Try
            l_WebMenu = New IG_WebMenu
            ' With a parent of 0 the selection is left where GetParentMenuItems put it, which is
            ' the root row at index 0.
            If mint_ParentMenuID <> 0 Then
                ddParentMenu.SelectedValue = mint_ParentMenuID
            End If
            txtMenuText.Text = mstr_MenuText.Trim
            txtNavigateURL.Text = mstr_NavigateURL.Trim
            txtImageURL.Text = ""
            txtSeperatorImageURL.Text = ""
            txtPopOutImageURL.Text = ""
            ' The parent id is passed so the new item is numbered after its existing siblings; 0
            ' asks for the next index among root menus.
            txtSortIndex.Text = l_WebMenu.GetNextMenuItemSortIndex(mint_ParentMenuID).ToString
            rdoSameWindow.Checked = True
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The query asks for at most one row, so the loop body runs once or not at all. If no row
    ''' matches, the controls keep their earlier values and no error is raised.
    ''' </summary>
    Private Sub LoadWebMenuItem()
        Dim l_Data_Object As IG_Data
        Try
            l_Data_Object = New IG_Data("")
            l_Data_Object.OpenDataReader("Select top 1 * From WebMenu Where MenuID = " & mint_WebMenuID.ToString)
            While l_Data_Object.DataReader.Read
                txtMenuID.Text = mint_WebMenuID.ToString
                txtMenuText.Text = l_Data_Object.DataReader("MenuText").ToString
                ' CInt throws on a DBNull, so a row with a null ParentMenuID or content type stops
                ' the load and surfaces in the Load handler.
                ddParentMenu.SelectedValue = CInt(l_Data_Object.DataReader("ParentMenuID"))
                txtNavigateURL.Text = l_Data_Object.DataReader("NavigateURL").ToString
                txtImageURL.Text = l_Data_Object.DataReader("ImageURL").ToString
                txtSeperatorImageURL.Text = l_Data_Object.DataReader("SeperatorImageURL").ToString
                txtPopOutImageURL.Text = l_Data_Object.DataReader("PopOutImageURL").ToString
                txtSortIndex.Text = l_Data_Object.DataReader("SortIndex").ToString
                ' A stored 0 selects the "None" row that GetContentTypes inserts first.
                ddContentType.SelectedValue = CInt(l_Data_Object.DataReader("AutoCreateSubMenusFromContentTypeID"))
                If CType(l_Data_Object.DataReader("Hide"), Boolean) = True Then
                    chkHide.Checked = True
                Else
                    chkHide.Checked = False
                End If
                ' The comparison ignores case, so "_blank" and "_BLANK" both select the new-window
                ' option. Anything else, including an empty value, selects the same window, which
                ' mirrors what cmdSave writes.
                If (l_Data_Object.DataReader("NavigateURLTarget").ToString.ToUpper.Equals("_BLANK")) Then
                    rdoNewWindow.Checked = True
                Else
                    rdoSameWindow.Checked = True
                End If
            End While
            l_Data_Object.CloseDataReader()
            l_Data_Object.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Fills the parent dropdown with a synthetic root entry followed by every menu that can
    ''' legally be this item's parent.
    ''' </summary>
    Private Sub GetParentMenuItems()
        Dim l_Data_Object As IG_Data
        Dim l_row As System.Data.DataRow
        Try
            ' Clearing first stops a second call from stacking duplicate rows on top of the old
            ' list.
            dsParentMenus.Tables(0).Rows.Clear()
            l_Data_Object = New IG_Data("")
            l_row = dsParentMenus.Tables(0).NewRow
            ' The root entry is added before Fill, so it sits at index 0 with value 0, and saving
            ' it stores ParentMenuID 0.
            l_row.Item("MenuText") = "No Parent Menu (This is a root menu)"
            l_row.Item("MenuID") = 0
            dsParentMenus.Tables(0).Rows.Add(l_row)

            ' Get all Menu's except this one and its children
            Dim l_Command_Text As String
            ' The anchor selects the current menu, and each recursive step adds rows whose
            ' ParentMenuID is already in the list, so MenuChildList holds the menu and its whole
            ' subtree. For example, if menu 5 has children 8 and 9 and 9 has child 12, then 5, 8,
            ' 9 and 12 are excluded. This stops the user from choosing a parent that would put the
            ' menu inside itself.
            Dim l_XML_Query As XElement = <xml>

WITH MenuChildList AS (

	SELECT MenuID, ParentMenuID
	FROM WebMenu
	WHERE MenuID = [[MenuID]]

	UNION ALL

	SELECT e1.MenuID, e1.ParentMenuID
	FROM WebMenu e1
	INNER JOIN MenuChildList e2 ON e2.MenuID = e1.ParentMenuID
)

Select MenuText, MenuID From WebMenu Where not MenuID = [[MenuID]]
 And MenuID not in (
    SELECT MenuID
    FROM MenuChildList  
 )
 Order By MenuText ASC
                                   </xml>
            ' CStr on the XElement returns its text content, so the XML literal serves only as a
            ' multi-line holder for the SQL text.
            l_Command_Text = CStr(l_XML_Query)

            ' String.Replace fills in both [[MenuID]] placeholders. Fill appends the results after
            ' the root row already in the table.
            l_Data_Object.GetDataAdapter(l_Command_Text.Replace("[[MenuID]]", mint_WebMenuID.ToString), Nothing, Nothing, CommandType.Text, Nothing).Fill(dsParentMenus.Tables(0))
            l_Data_Object.Dispose()
            ' In edit mode the selection is left to LoadWebMenuItem, which sets it from the stored
            ' ParentMenuID.
            If mobj_WebMenuEditMode = WebMenuItemEditModeEnum.NewWebMenuItem Then
                If dsParentMenus.Tables(0).Rows.Count > 0 Then
                    ddParentMenu.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds three separate, identical image lists, each starting with a blank row whose ContentID
    ''' is 0. Each image field therefore binds to its own copy, and an empty choice is available.
    ''' </summary>
    Private Sub GetWebContentImages()
        Dim l_WebContent As IG_WebContent
        Dim l_row As System.Data.DataRow
        Dim l_row2 As System.Data.DataRow
        Dim l_row3 As System.Data.DataRow
        Try
            l_WebContent = New IG_WebContent
            l_row = dsWebContentImages1.Tables(0).NewRow
            l_row2 = dsWebContentImages2.Tables(0).NewRow
            l_row3 = dsWebContentImages3.Tables(0).NewRow

            l_row.Item("Title") = ""
            l_row.Item("URL") = ""
            l_row.Item("ContentID") = 0

            l_row2.Item("Title") = ""
            l_row2.Item("URL") = ""
            l_row2.Item("ContentID") = 0

            l_row3.Item("Title") = ""
            l_row3.Item("URL") = ""
            l_row3.Item("ContentID") = 0

            dsWebContentImages1.Tables(0).Rows.Add(l_row)
            dsWebContentImages2.Tables(0).Rows.Add(l_row2)
            dsWebContentImages3.Tables(0).Rows.Add(l_row3)

            ' GetWebContentImages is called once, and each returned row is copied into all three
            ' tables. A null ContentID would make the Integer conversion throw.
            For Each row2 As System.Data.DataRow In l_WebContent.GetWebContentImages.Rows
                Dim l_row_1 As System.Data.DataRow
                l_row_1 = dsWebContentImages1.Tables(0).NewRow

                l_row_1.Item("Title") = row2("Title").ToString
                l_row_1.Item("URL") = row2("URL").ToString
                l_row_1.Item("ContentID") = CType(row2("ContentID"), Integer)

                dsWebContentImages1.Tables(0).Rows.Add(l_row_1)

                Dim l_row_2 As System.Data.DataRow
                l_row_2 = dsWebContentImages2.Tables(0).NewRow

                l_row_2.Item("Title") = row2("Title").ToString
                l_row_2.Item("URL") = row2("URL").ToString
                l_row_2.Item("ContentID") = CType(row2("ContentID"), Integer)

                dsWebContentImages2.Tables(0).Rows.Add(l_row_2)

                Dim l_row_3 As System.Data.DataRow
                l_row_3 = dsWebContentImages3.Tables(0).NewRow

                l_row_3.Item("Title") = row2("Title").ToString
                l_row_3.Item("URL") = row2("URL").ToString
                l_row_3.Item("ContentID") = CType(row2("ContentID"), Integer)

                dsWebContentImages3.Tables(0).Rows.Add(l_row_3)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Fills the content list used for non-image records, starting with a blank row whose ContentID
    ''' is 0, in the same way as the image lists.
    ''' </summary>
    Private Sub GetWebContentRecordsThatARENOTImages()
        Dim l_WebContent As IG_WebContent
        Dim l_row As System.Data.DataRow
        Try
            dsWebContentRecords.Tables(0).Rows.Clear()
            l_WebContent = New IG_WebContent
            l_row = dsWebContentRecords.Tables(0).NewRow

            l_row.Item("Title") = ""
            l_row.Item("URL") = ""
            l_row.Item("ContentID") = 0

            dsWebContentRecords.Tables(0).Rows.Add(l_row)

            For Each row2 As System.Data.DataRow In l_WebContent.GetWebContentRecordsThatAreNotImages(0).Rows
                Dim l_row_1 As System.Data.DataRow
                l_row_1 = dsWebContentRecords.Tables(0).NewRow

                l_row_1.Item("Title") = row2("Title").ToString
                l_row_1.Item("URL") = row2("URL").ToString
                l_row_1.Item("ContentID") = CType(row2("ContentID"), Integer)

                dsWebContentRecords.Tables(0).Rows.Add(l_row_1)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Loads content types for the auto-create dropdown, with "None" (id 0) first and the rest
    ''' sorted by name.
    ''' </summary>
    Private Sub GetContentTypes()
        Dim l_Data_Object As IG_Data
        Dim l_row As System.Data.DataRow
        Try
            dsContentType.Tables(0).Rows.Clear()
            l_Data_Object = New IG_Data("")
            l_row = dsContentType.Tables(0).NewRow
            l_row.Item("ContentType") = "None"
            l_row.Item("ContentTypeID") = 0
            dsContentType.Tables(0).Rows.Add(l_row)

            l_Data_Object.GetDataAdapter("Select ContentType, ContentTypeID From WebContentType Order By ContentType ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(dsContentType.Tables(0))
            l_Data_Object.Dispose()
            ' This dropdown's data source is bound here in code. Setting DisplayMember and
            ' ValueMember afterwards decides which columns the user sees and which column
            ' SelectedValue returns.
            ddContentType.DataSource = dsContentType.Tables(0)
            If mobj_WebMenuEditMode = WebMenuItemEditModeEnum.NewWebMenuItem Then
                If dsContentType.Tables(0).Rows.Count > 0 Then
                    ' Select first item 
                    ddContentType.SelectedIndex = 0
                End If
            End If
            ddContentType.DisplayMember = "ContentType"
            ddContentType.ValueMember = "ContentTypeID"

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Setting DialogResult closes the modal form without saving anything.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Saves only after the user confirms. Answering No leaves the form open with its contents
    ''' unchanged.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            Dim l_Result As DialogResult
            l_Result = MessageBox.Show("Are you sure you want to save this menu item?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If l_Result = DialogResult.Yes Then
                Dim l_WebMenu As IG_WebMenu
                l_WebMenu = New IG_WebMenu

                ' The "None" choice yields 0.
                l_WebMenu.AutoCreateSubMenusFromContentTypeID = CType(ddContentType.SelectedValue, Integer)
                ' Hide is stored as the integer 1 or 0, not as a Boolean.
                If chkHide.Checked = True Then
                    l_WebMenu.Hide = 1
                Else
                    l_WebMenu.Hide = 0
                End If
                l_WebMenu.MenuText = txtMenuText.Text.Trim
                l_WebMenu.ParentMenuID = CInt(ddParentMenu.SelectedValue)
                ' The sort index must be whole-number text. Input such as "abc" or an empty box
                ' throws here; the catch block logs it and shows it, nothing is saved, and the
                ' form stays open.
                l_WebMenu.SortIndex = CType(txtSortIndex.Text.Trim, Integer)
                l_WebMenu.NavigateURL = txtNavigateURL.Text.Trim
                l_WebMenu.ImageURL = txtImageURL.Text.Trim
                l_WebMenu.SeperatorImageURL = txtSeperatorImageURL.Text.Trim
                l_WebMenu.PopOutImageURL = txtPopOutImageURL.Text.Trim

                ' Writes "_BLANK" or an empty string, the two values LoadWebMenuItem recognises
                ' when reading the item back.
                If (rdoNewWindow.Checked) Then
                    l_WebMenu.NavigateURLTarget = "_BLANK"
                Else
                    l_WebMenu.NavigateURLTarget = ""
                End If

                ' Items saved from this form always have AdvancedCMS set to 0.
                l_WebMenu.AdvancedCMS = 0
                Select Case mobj_WebMenuEditMode
                    Case WebMenuItemEditModeEnum.NewWebMenuItem
                        ' MenuID is not assigned for an insert; the new row's id is left to
                        ' InsertWebMenu.
                        l_WebMenu.InsertWebMenu(Nothing, Nothing)
                    Case WebMenuItemEditModeEnum.EditWebMenuItem
                        ' Without MenuID, UpdateWebMenu would not know which row to change, so it
                        ' is copied from the field before the call.
                        l_WebMenu.MenuID = mint_WebMenuID
                        l_WebMenu.UpdateWebMenu()
                    Case Else
                        Throw New Exception("Web Edit Mode Not Recognized.")
                End Select
                ' Reached only when the insert or update did not throw, so a caller that sees OK
                ' can rely on the save having run.
                DialogResult = DialogResult.OK
            End If
        Catch ex As Exception
            Dim l_New_Error As New IG_Error
            l_New_Error.ErrorDate = DateTime.Now.ToString
            l_New_Error.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            l_New_Error.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            l_New_Error.StackTrace = ex.StackTrace
            l_New_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                l_New_Error.InnerException = ex.InnerException.ToString
            End If
            l_New_Error.FormName = Me.Name
            l_New_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Compares trimmed, upper-cased text, so "Home " matches "home". Because the loop does not
    ''' stop early, the value from the last matching row wins. If nothing matches it returns an
    ''' empty string.
    ''' </summary>
    Private Function GetValueField(ByVal DataTable As DataTable, ByVal DisplayValue As String, ByVal DisplayField As String, ByVal ValueField As String) As String
        Dim l_Value As String = ""
        Try
            For Each row As System.Data.DataRow In DataTable.Rows
                If (row.Item(DisplayField).ToString.Trim.ToUpper = DisplayValue.Trim.ToUpper) Then
                    l_Value = row.Item(ValueField).ToString
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return l_Value
    End Function

    Private Function AddHTTPIfNecessary(ByVal URL As String) As String
        Dim ReturnString As String = URL
        Return ReturnString
    End Function


#End Region

    ''' <summary>
    ''' On leaving the field, the trimmed text is passed through AddHTTPIfNecessary and written
    ''' back. Blank or whitespace-only text is left untouched. The three handlers below do the same
    ''' for the image fields.
    ''' </summary>
    Private Sub txtNavigateURL_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNavigateURL.Leave
        If txtNavigateURL.Text.Trim <> "" Then
            txtNavigateURL.Text = AddHTTPIfNecessary(txtNavigateURL.Text.Trim)
        End If
    End Sub

    Private Sub txtSeperatorImageURL_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSeperatorImageURL.Leave
        If txtSeperatorImageURL.Text.Trim <> "" Then
            txtSeperatorImageURL.Text = AddHTTPIfNecessary(txtSeperatorImageURL.Text.Trim)
        End If
    End Sub

    Private Sub txtImageURL_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtImageURL.Leave
        If txtImageURL.Text.Trim <> "" Then
            txtImageURL.Text = AddHTTPIfNecessary(txtImageURL.Text.Trim)
        End If
    End Sub

    Private Sub txtPopOutImageURL_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPopOutImageURL.Leave
        If txtPopOutImageURL.Text.Trim <> "" Then
            txtPopOutImageURL.Text = AddHTTPIfNecessary(txtPopOutImageURL.Text.Trim)
        End If
    End Sub


    ''' <summary>
    ''' Opens the picker with image URLs hidden because this field holds a link target. The chosen
    ''' URL is copied only when the picker returns OK, so cancelling keeps the current text.
    ''' </summary>
    Private Sub cmdLookUpNavigateURL_Click(sender As System.Object, e As System.EventArgs) Handles cmdLookUpNavigateURL.Click
        Try
            Dim l_frm As New frmURLDialogPicker
            l_frm.ShowImageURL = False
            l_frm.ShowDialog()

            If l_frm.DialogResult = Windows.Forms.DialogResult.OK Then
                txtNavigateURL.Text = l_frm.URL.Trim
            End If
        Catch ex As Exception
            Dim l_New_Error As New IG_Error
            l_New_Error.ErrorDate = DateTime.Now.ToString
            l_New_Error.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            l_New_Error.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            l_New_Error.StackTrace = ex.StackTrace
            l_New_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                l_New_Error.InnerException = ex.InnerException.ToString
            End If
            l_New_Error.FormName = Me.Name
            l_New_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the picker in image mode. The chosen URL replaces the image field only on OK.
    ''' </summary>
    Private Sub cmdLookUpImageURL_Click(sender As System.Object, e As System.EventArgs) Handles cmdLookUpImageURL.Click
        Try
            Dim l_frm As New frmURLDialogPicker
            l_frm.ShowImageURL = True
            l_frm.ShowDialog()

            If l_frm.DialogResult = Windows.Forms.DialogResult.OK Then
                txtImageURL.Text = l_frm.URL.Trim
            End If
        Catch ex As Exception
            Dim l_New_Error As New IG_Error
            l_New_Error.ErrorDate = DateTime.Now.ToString
            l_New_Error.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            l_New_Error.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            l_New_Error.StackTrace = ex.StackTrace
            l_New_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                l_New_Error.InnerException = ex.InnerException.ToString
            End If
            l_New_Error.FormName = Me.Name
            l_New_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the picker in image mode and, on OK, fills the pop-out image field.
    ''' </summary>
    Private Sub cmdLookUpPopOutImageURL_Click(sender As System.Object, e As System.EventArgs) Handles cmdLookUpPopOutImageURL.Click
        Try
            Dim l_frm As New frmURLDialogPicker
            l_frm.ShowImageURL = True
            l_frm.ShowDialog()

            If l_frm.DialogResult = Windows.Forms.DialogResult.OK Then
                txtPopOutImageURL.Text = l_frm.URL.Trim
            End If
        Catch ex As Exception
            Dim l_New_Error As New IG_Error
            l_New_Error.ErrorDate = DateTime.Now.ToString
            l_New_Error.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            l_New_Error.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            l_New_Error.StackTrace = ex.StackTrace
            l_New_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                l_New_Error.InnerException = ex.InnerException.ToString
            End If
            l_New_Error.FormName = Me.Name
            l_New_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the picker in image mode and, on OK, fills the separator image field.
    ''' </summary>
    Private Sub cmdLookUpSeperatorImageURL_Click(sender As System.Object, e As System.EventArgs) Handles cmdLookUpSeperatorImageURL.Click
        Try
            Dim l_frm As New frmURLDialogPicker
            l_frm.ShowImageURL = True
            l_frm.ShowDialog()

            If l_frm.DialogResult = Windows.Forms.DialogResult.OK Then
                txtSeperatorImageURL.Text = l_frm.URL.Trim
            End If
        Catch ex As Exception
            Dim l_New_Error As New IG_Error
            l_New_Error.ErrorDate = DateTime.Now.ToString
            l_New_Error.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            l_New_Error.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            l_New_Error.StackTrace = ex.StackTrace
            l_New_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                l_New_Error.InnerException = ex.InnerException.ToString
            End If
            l_New_Error.FormName = Me.Name
            l_New_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
