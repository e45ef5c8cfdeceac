' Applies shared defaults to a Windows Forms form and to every control inside it: the icon,
' session tracking on activation, auto-scaled fonts, flat styles, extra context menus for grids
' and text boxes, and then user security by role. ApplyDefaults walks the control tree depth first
' and hands each control to ExecuteControlSpecificCode, which chooses what to do from the
' control's exact type name. The menu click handlers find their target control through
' MenuItem.Parent and ContextMenu.SourceControl, so each handler expects its item to sit at a
' known depth in the control's ContextMenu. Two fields are shared across calls: a cached table of
' HTML templates, and the single text box that receives HTML back from an external editor through
' a file watcher whose events are marshaled onto the UI thread with SetHTMLDelegate.
Imports BelreNo

Public Class FormSetUp

    ''' <summary>
    ''' Matches the signature of HandleSetHTML, so FileSystemWatcher1_Changed can pass the new text
    ''' to Control.Invoke when the watcher event arrives on a thread other than the one that owns
    ''' the text box.
    ''' </summary>
    Public Delegate Sub SetHTMLDelegate(HTML As String)

    Private mbol_DisableFocusHighlight As Boolean
    ''' <summary>
    ''' Cache of template rows (Title, HTML) filled by ApplyMenuItemsToHTMLTemplateContentMenu on
    ''' first use and reused for every later text box, so templates added to the database after that
    ''' are not seen until a new FormSetUp instance loads them.
    ''' </summary>
    Private mobj_DTHTMLTemplates As DataTable
    ''' <summary>
    ''' Holds only the text box most recently sent to the external HTML editor; launching the editor
    ''' from a second box sends every later file-change prompt, including one for the first box's
    ''' file, to the second box.
    ''' </summary>
    Private mobj_TextBoxToReceiveHTML As TextBox

    Public Property DisableFocusHighlight() As Boolean
        Get
            Return mbol_DisableFocusHighlight
        End Get
        Set(Value As Boolean)
            mbol_DisableFocusHighlight = Value
        End Set
    End Property

    ''' <summary>
    ''' Sets the culture of the constructing thread to en-US, so culture-sensitive formatting and
    ''' casing that later runs on that thread follows US rules whatever the machine's regional
    ''' settings are.
    ''' </summary>
    Public Sub New()
        '========================================================================
        'Do not remove this line.  Forces application to load using English (US)
        '========================================================================
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    ''' <summary>
    ''' Call once per form after its controls exist. Each call adds another Activated handler and
    ''' another set of grid menu items, so a second call on the same form tracks every activation
    ''' twice and duplicates the grid copy and editor entries. Exceptions are passed on to the
    ''' caller.
    ''' </summary>
    Public Sub ApplyDefaults(frm As Form)

        Try
            'Set the forms icon
            If frm.Name <> "frmMain" Then
                frm.Icon = My.Resources.Icons.privolor
            End If

            'Set custom events...
            AddHandler frm.Activated, AddressOf Me.FormActivatedEvent

            'Find the controls and apply the default values
            Dim i As Integer = 0
            ' The controls are copied into a separate list before any of them is processed,
            ' because some routines reorder the parent's Controls collection (Label.SendToBack
            ' moves the label to the end of it), and walking the live collection by index could
            ' then skip one control and visit another twice.
            Dim Ctrls As New ArrayList

            While i <= frm.Controls.Count - 1
                Ctrls.Add(frm.Controls.Item(i))
                i += 1
            End While

            ' ct is inferred as Object from the ArrayList and is converted to Control when passed
            ' on, a conversion that only compiles with Option Strict off.
            For Each ct In Ctrls
                RunControlSpecificCodeRoutine(ct, frm)
            Next

            'Apply the user security
            Dim obj As New IG_UserSecurity
            ' Security is applied after the control walk, so whatever IG_UserSecurity.SetSecurity
            ' sets on the controls lands on top of the defaults rather than being overwritten by
            ' them.
            obj.SetSecurity(frm, WC_ApplicationManager.ApplicationInstance.WC_UserRoleID)
            obj = Nothing

        Catch ex As Exception
            Throw (ex)
        End Try


    End Sub

    Private Sub FormDispose(Sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' The debugger steps over this handler, and the empty Catch swallows any error, so a failed
    ''' session-tracking call never stops a form from activating.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub FormActivatedEvent(Sender As Object, e As EventArgs)

        Try
            ' frmMain is never tracked; for every other form the call runs on every activation,
            ' not only the first, so switching back and forth between two forms calls
            ' AddUserFormSessionTrackingData on each switch.
            If CType(Sender, Form).Name <> "frmMain" Then
                If CType(Sender, Form).MdiParent IsNot Nothing Then

                End If
                Dim obj As New IG_WC_Session
                obj.AddUserFormSessionTrackingData(Sender)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Depth-first walk: a container is handled before its children, and the children are copied to
    ''' a list before recursing for the same reordering reason as in ApplyDefaults. Both branches
    ''' call ExecuteControlSpecificCode, so every control in the tree, container or leaf, is handled
    ''' exactly once. Example: a GroupBox holding TextBox A and TextBox B is handled in the order
    ''' GroupBox, A, B when that is their order in Controls. The recursion goes as deep as the
    ''' nesting.
    ''' </summary>
    Private Sub RunControlSpecificCodeRoutine(c As Control, frm As Form)

        'Execute specific code for this control
        If c.Controls.Count > 0 Then
            ExecuteControlSpecificCode(c, frm)
            Dim i As Integer = 0
            Dim Ctrls As New ArrayList
            While i <= c.Controls.Count - 1
                Ctrls.Add(c.Controls.Item(i))
                i += 1
            End While
            For Each ct In Ctrls
                RunControlSpecificCodeRoutine(ct, frm)
            Next
        Else
            ExecuteControlSpecificCode(c, frm)
        End If

    End Sub

    ''' <summary>
    ''' Matching is on the full runtime type name string, so only those exact types are caught; a
    ''' class derived from TextBox or Button reports its own name, skips every case, and gets only
    ''' the font change.
    ''' </summary>
    Private Sub ExecuteControlSpecificCode(ControlToEvaluate As Control, frm As Form)
        'Add your routines here
        If WC_WindowsForm.AutoScale Then
            If ControlToEvaluate.Font.Bold Then
                ControlToEvaluate.Font = WC_WindowsForm.AutoScaleFontBold
            Else
                ControlToEvaluate.Font = WC_WindowsForm.AutoScaleFont
            End If
        End If

        Select Case ControlToEvaluate.GetType.ToString
            ' The copy-cell routine must run first because it is the one that creates a missing
            ' ContextMenu; ApplyGridStateMenuItemsToGridContextMenu does nothing without a menu,
            ' so swapping the two calls would leave grids that had no menu without the grid-state
            ' items.
            Case "Xceed.Grid.GridControl"
                ApplyCopyCellMenuItemsToGridContextMenu(ControlToEvaluate)
                ApplyGridStateMenuItemsToGridContextMenu(ControlToEvaluate)
                ApplyCurrentUserGridState(frm, ControlToEvaluate)
                'Make this work well with the Email Manager grid
                CType(ControlToEvaluate, Xceed.Grid.GridControl).SingleClickEdit = True
                ' Cell text that is too long for its cell is cut off with an ellipsis.
                CType(ControlToEvaluate, Xceed.Grid.GridControl).Trimming = StringTrimming.EllipsisCharacter
            Case "System.Windows.Forms.TextBox"
                ' AcceptsReturn makes Enter insert a new line in a multiline box instead of
                ' pressing the form's AcceptButton.
                If CType(ControlToEvaluate, TextBox).Multiline Then
                    CType(ControlToEvaluate, TextBox).AcceptsReturn = True
                End If
                ' Only an asterisk mask is recognised; an unmasked box has the null character as
                ' PasswordChar, which never equals "*", so it gets the menu, and a box masked with
                ' any other character takes the Else branch too.
                If CType(ControlToEvaluate, TextBox).PasswordChar.ToString.Trim = "*" Then
                    'No content menu for password boxes
                Else
                    ApplyTextBoxMenuItemsToTextBoxContextMenu(ControlToEvaluate)
                End If
            ' ComboBox and TabPage have empty cases, so they get only the font change above.
            Case "System.Windows.Forms.ComboBox"
            Case "System.Windows.Forms.Button"
                CType(ControlToEvaluate, Button).FlatStyle = FlatStyle.Standard
                CType(ControlToEvaluate, Button).UseVisualStyleBackColor = True
            Case "System.Windows.Forms.CheckBox"
                CType(ControlToEvaluate, CheckBox).FlatStyle = FlatStyle.Standard
                CType(ControlToEvaluate, CheckBox).UseVisualStyleBackColor = True
            Case "System.Windows.Forms.GroupBox"
                CType(ControlToEvaluate, GroupBox).FlatStyle = FlatStyle.Standard
            Case "System.Windows.Forms.Label"
                CType(ControlToEvaluate, Label).FlatStyle = FlatStyle.Standard
                ' Labels and link labels go to the back of the z-order so overlapping input
                ' controls stay on top; this moves them within the parent's Controls collection,
                ' which is why the walkers iterate over copies.
                CType(ControlToEvaluate, Label).SendToBack()
            Case "System.Windows.Forms.LinkLabel"
                CType(ControlToEvaluate, LinkLabel).FlatStyle = FlatStyle.Standard
                CType(ControlToEvaluate, LinkLabel).SendToBack()
            Case "System.Windows.Forms.TabPage"
        End Select

    End Sub

#Region "Control Specific Final Code Routines...Add other control routines here...."

#Region "Context Menus"
    '==============================================
    'Context Menus
    '==============================================
#Region "Xceed Grid Context Menu Items"


    ''' <summary>
    ''' Makes sure the grid has a ContextMenu and then appends the copy, HTML editor and URL picker
    ''' items. A separator goes first only when the menu already held items, so a new menu starts
    ''' straight with the copy item. Existing entries are not checked, so each call on the same grid
    ''' adds another set.
    ''' </summary>
    Private Sub ApplyCopyCellMenuItemsToGridContextMenu(Grid As Xceed.Grid.GridControl)

        Try
            If Grid.ContextMenu Is Nothing Then
                Dim CM As New ContextMenu
                Grid.ContextMenu = CM
            End If

            If Grid.ContextMenu IsNot Nothing Then
                'Separator
                Dim mi_Separator As New MenuItem
                mi_Separator.Text = "-"
                'CellCopy
                Dim mi_CopyCell As New MenuItem
                mi_CopyCell.Text = "Copy Selected Cell"
                ' Each grid handler gets back to the grid through Parent, which is the
                ' ContextMenu, and SourceControl, the control the menu was opened on, so these
                ' items must stay at the top level; inside a submenu Parent would be a MenuItem
                ' and the cast would throw.
                AddHandler mi_CopyCell.Click, AddressOf CopyGridCellValue
                'WYSIWYG
                Dim mi_HTMLEditor As New MenuItem
                mi_HTMLEditor.Text = "HTML Editor (Editable Cells Only)"
                AddHandler mi_HTMLEditor.Click, AddressOf GridCellHTMLEditor

                'URL Picker
                Dim mi_URLPicker As New MenuItem
                mi_URLPicker.Text = "URL Selector (Editable Cells Only)"
                AddHandler mi_URLPicker.Click, AddressOf GridCellURLPicker

                If Grid.ContextMenu.MenuItems.Count > 0 Then
                    Grid.ContextMenu.MenuItems.Add(mi_Separator)
                End If
                Grid.ContextMenu.MenuItems.Add(mi_CopyCell)
                Grid.ContextMenu.MenuItems.Add(mi_HTMLEditor)
                Grid.ContextMenu.MenuItems.Add(mi_URLPicker)

            End If
        Catch ex As Exception
            Throw (ex)
        End Try

    End Sub

    ''' <summary>
    ''' Finds the current cell by scanning every cell of every data row, so the work grows with rows
    ''' times columns: 500 rows of 10 cells means 5,000 checks per click. The scan does not stop at
    ''' a match. A current cell whose Value is Nothing throws on ToString, and the error is
    ''' rethrown.
    ''' </summary>
    Private Sub CopyGridCellValue(Sender As Object, e As EventArgs)
        Try
            Dim Grid As Xceed.Grid.GridControl = CType(CType(CType(Sender, MenuItem).Parent, ContextMenu).SourceControl, Xceed.Grid.GridControl)
            For Each dr As Xceed.Grid.DataRow In Grid.DataRows
                For Each c As Xceed.Grid.Cell In dr.Cells
                    If c.IsCurrent Then
                        ' Putting a String on the clipboard stores it as plain text; with this
                        ' overload of SetDataObject the data is not kept after the application
                        ' exits.
                        Clipboard.SetDataObject(c.Value.ToString)
                    End If
                Next
            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Changes only a cell that is both current and editable, replacing its value with whatever
    ''' HTMLEditor_EditHTML returns; the cell's current value is not passed to the editor. The
    ''' non-short-circuit And evaluates both tests for every cell.
    ''' </summary>
    Private Sub GridCellHTMLEditor(Sender As Object, e As EventArgs)

        Try
            Dim Grid As Xceed.Grid.GridControl = CType(CType(CType(Sender, MenuItem).Parent, ContextMenu).SourceControl, Xceed.Grid.GridControl)
            For Each dr As Xceed.Grid.DataRow In Grid.DataRows
                For Each c As Xceed.Grid.Cell In dr.Cells
                    If c.IsCurrent And c.ReadOnly = False Then
                        c.Value = WC_WindowsFormApplication.GetWPFCommandObject().HTMLEditor_EditHTML()
                    End If
                Next
            Next

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Opens the URL picker for the current editable cell. On OK any edit in progress on the row is
    ''' ended before the value is assigned, so the URL is written outside of edit mode. Cancel
    ''' leaves the cell unchanged.
    ''' </summary>
    Private Sub GridCellURLPicker(Sender As Object, e As EventArgs)
        Try
            Dim Grid As Xceed.Grid.GridControl = CType(CType(CType(Sender, MenuItem).Parent, ContextMenu).SourceControl, Xceed.Grid.GridControl)
            For Each dr As Xceed.Grid.DataRow In Grid.DataRows
                For Each c As Xceed.Grid.Cell In dr.Cells
                    If c.IsCurrent And c.ReadOnly = False Then
                        Dim frm As New frmURLDialogPicker
                        frm.ShowAllURLS = True
                        If frm.ShowDialog = DialogResult.OK Then
                            If c.IsBeingEdited Then
                                dr.EndEdit()
                            End If
                            c.Value = frm.URL
                        End If
                    End If
                Next
            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Removes every item, including ones added by other code, but keeps the ContextMenu object, so
    ''' a later call to ApplyCopyCellMenuItemsToGridContextMenu reuses it and starts without a
    ''' separator.
    ''' </summary>
    Public Sub ClearGridContextMenu(Grid As Xceed.Grid.GridControl)
        If Grid.ContextMenu IsNot Nothing Then
            Grid.ContextMenu.MenuItems.Clear()
        End If
    End Sub
#End Region

#Region "Grid State Context Menu Items"
    ''' <summary>
    ''' Does nothing when the grid has no ContextMenu. The duplicate check looks only at the "Save
    ''' Grid State" text; when that is present, the whole block of save, restore, export, report and
    ''' print items is skipped, but the leading separator has already been added by then, so a
    ''' repeat call still appends one separator.
    ''' </summary>
    Public Sub ApplyGridStateMenuItemsToGridContextMenu(Grid As Xceed.Grid.GridControl)

        Try
            If Grid.ContextMenu IsNot Nothing Then

                Dim bol_MenuAlreadyExists As Boolean = False

                'Separator
                Dim mi_Separator As New MenuItem
                mi_Separator.Text = "-"
                'Save Grid State
                Dim mi_SaveGridState As New MenuItem("Save Grid State")
                AddHandler mi_SaveGridState.Click, AddressOf SaveGridState
                'Clear Grid State
                Dim mi_ClearGridState As New MenuItem("Restore Default Grid On Next Open")
                AddHandler mi_ClearGridState.Click, AddressOf ClearSavedGridState
                'Separator
                Dim mi_Separator2 As New MenuItem("-")
                'Excel Export
                Dim mi_ExportToExcel As New MenuItem("Export To Excel")
                AddHandler mi_ExportToExcel.Click, AddressOf ExportToExcel
                'CSV Export
                Dim mi_ExportToCSV As New MenuItem("Export To CSV")
                AddHandler mi_ExportToCSV.Click, AddressOf ExportToCSV
                'Report
                Dim mi_Report As New MenuItem("Generate Grid Report")
                AddHandler mi_Report.Click, AddressOf RunGridReport
                'Print
                Dim mi_PrintGrid As New MenuItem("Print Grid")
                AddHandler mi_PrintGrid.Click, AddressOf PrintGrid

                If Grid.ContextMenu.MenuItems.Count > 0 Then
                    Grid.ContextMenu.MenuItems.Add(mi_Separator)
                End If

                'Add the save and clear options only if they do not already exist on the context menu
                Dim mi_ExistingMenuItem As New MenuItem
                ' The loop variable is the variable declared just above, so the MenuItem created
                ' in that declaration is replaced on the first pass; the text comparison is exact
                ' and case-sensitive.
                For Each mi_ExistingMenuItem In Grid.ContextMenu.MenuItems
                    If mi_ExistingMenuItem.Text = mi_SaveGridState.Text Then
                        bol_MenuAlreadyExists = True
                    End If
                Next
                If bol_MenuAlreadyExists = False Then
                    Grid.ContextMenu.MenuItems.Add(mi_SaveGridState)
                    Grid.ContextMenu.MenuItems.Add(mi_ClearGridState)
                    Grid.ContextMenu.MenuItems.Add(mi_Separator2)

                    Grid.ContextMenu.MenuItems.Add(mi_ExportToExcel)
                    Grid.ContextMenu.MenuItems.Add(mi_ExportToCSV)
                    Grid.ContextMenu.MenuItems.Add(mi_Report)
                    Grid.ContextMenu.MenuItems.Add(mi_PrintGrid)
                End If

            End If
        Catch ex As Exception
            Throw (ex)
        End Try

    End Sub

    ''' <summary>
    ''' frm is declared outside the Try so that Finally can reset the cursor whether the export
    ''' succeeds or fails. If the grid has no parent form, both cursor changes are skipped. Errors
    ''' are shown in a message box rather than rethrown, so a failed export never leaves the click
    ''' handler with an exception.
    ''' </summary>
    Private Sub ExportToExcel(Sender As Object, e As EventArgs)
        Dim frm As Form = Nothing
        Try
            Dim Grid As Xceed.Grid.GridControl = CType(CType(CType(Sender, MenuItem).Parent, ContextMenu).SourceControl, Xceed.Grid.GridControl)
            'Change to a hourglass cursor
            FindParentForm(Grid, frm)
            If frm IsNot Nothing Then
                frm.Cursor = Cursors.WaitCursor
            End If

            Dim obj As New IG_ExcelExport
            obj.CreateExcelFileFromXceedGrid(Grid)
            obj = Nothing

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If frm IsNot Nothing Then
                frm.Cursor = Cursors.Default
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same cursor and error handling as ExportToExcel, but a path is asked for first; Cancel
    ''' returns without writing anything.
    ''' </summary>
    Private Sub ExportToCSV(Sender As Object, e As EventArgs)
        Dim frm As Form = Nothing
        Try
            Dim Grid As Xceed.Grid.GridControl = CType(CType(CType(Sender, MenuItem).Parent, ContextMenu).SourceControl, Xceed.Grid.GridControl)
            'Change to a hourglass cursor
            FindParentForm(Grid, frm)
            If frm IsNot Nothing Then
                frm.Cursor = Cursors.WaitCursor
            End If

            Dim dia As New SaveFileDialog
            ' AddExtension with DefaultExt appends .csv to a typed name that has no extension, and
            ' the first filter entry (CSV) is the one selected when the dialog opens.
            dia.FileName = "WCExport.csv"
            dia.AddExtension = True
            dia.DefaultExt = ".csv"
            dia.Filter = "CSV Files (*.csv)|*.csv|All files (*.*)|*.*"
            If dia.ShowDialog() = DialogResult.OK Then
                Dim FileName As String = dia.FileName
                Dim obj As New IG_ExcelExport
                obj.CreateCSVFileFromXceedGrid(Grid, FileName)
                obj = Nothing
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If frm IsNot Nothing Then
                frm.Cursor = Cursors.Default
            End If
        End Try
    End Sub

    Private Sub RunGridReport(Sender As Object, e As EventArgs)

        ' The styles folder sits under the executable's startup folder and is created the first
        ' time it is needed; there is no Try here, so if the folder cannot be created the
        ' exception leaves the click handler. The report form is shown modally and disposed once
        ' it closes.
        Dim strDirectory As String = Application.StartupPath & "\GridReportStyles"
        Dim objDir As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(strDirectory)
        If Not objDir.Exists Then
            objDir.Create()
        End If

        Dim Grid As Xceed.Grid.GridControl = CType(CType(CType(Sender, MenuItem).Parent, ContextMenu).SourceControl, Xceed.Grid.GridControl)
        Dim rptGrid As New Xceed.Grid.Reporting.GenerateReportForm(Grid, strDirectory)
        rptGrid.ShowDialog()
        rptGrid.Dispose()

    End Sub

    ''' <summary>
    ''' Prints in landscape by default. The page setup dialog is bound to the print document, so it
    ''' starts from pd's settings; the chosen settings are then assigned back to the same document
    ''' before the modal preview opens, and printing itself is started from the preview window.
    ''' </summary>
    Private Sub PrintGrid(Sender As Object, e As EventArgs)
        Dim Grid As Xceed.Grid.GridControl = CType(CType(CType(Sender, MenuItem).Parent, ContextMenu).SourceControl, Xceed.Grid.GridControl)
        Dim pd As New Xceed.Grid.GridPrintDocument(Grid)
        pd.DefaultPageSettings.Landscape = True


        Dim ps As New PageSetupDialog
        ps.Document = CType(pd, Drawing.Printing.PrintDocument)
        Dim Settings As Drawing.Printing.PageSettings

        If ps.ShowDialog() = DialogResult.OK Then
            'store the settings
            Settings = ps.PageSettings

        End If
        Dim pp As New PrintPreviewDialog
        pp.Document = CType(pd, Drawing.Printing.PrintDocument)
        pp.Document.DefaultPageSettings = Settings
        pp.ShowDialog()
    End Sub

    ''' <summary>
    ''' Loads the layout saved for the current user number for this grid on this form. ParentForm is
    ''' the form given to ApplyDefaults rather than one found from the grid, so grids inside nested
    ''' containers are keyed to the top-level form.
    ''' </summary>
    Private Sub ApplyCurrentUserGridState(ParentForm As Form, Grid As Xceed.Grid.GridControl)
        Dim mobj As New IG_GridState
        mobj.GetGridState(WC_ApplicationManager.ApplicationInstance.WC_UserNum, ParentForm, Grid)
        mobj = Nothing
    End Sub

    ''' <summary>
    ''' Finds the grid and its owning form, saves the layout under the current user number, and
    ''' shows the string IG_GridState returns. With no parent form nothing is saved and no message
    ''' appears.
    ''' </summary>
    Private Sub SaveGridState(Sender As Object, e As EventArgs)
        Try
            Dim Grid As Xceed.Grid.GridControl = CType(CType(CType(Sender, MenuItem).Parent, ContextMenu).SourceControl, Xceed.Grid.GridControl)
            Dim obj As New IG_GridState
            Dim frm As Form = Nothing
            FindParentForm(Grid, frm)
            If frm IsNot Nothing Then
                MessageBox.Show(obj.SaveGridState(Grid, frm, WC_ApplicationManager.ApplicationInstance.WC_UserNum), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            obj = Nothing

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as SaveGridState but calls ClearGridState and shows its returned string; with no
    ''' parent form nothing happens.
    ''' </summary>
    Private Sub ClearSavedGridState(Sender As Object, e As EventArgs)
        Try
            Dim Grid As Xceed.Grid.GridControl = CType(CType(CType(Sender, MenuItem).Parent, ContextMenu).SourceControl, Xceed.Grid.GridControl)
            Dim obj As New IG_GridState
            Dim frm As Form = Nothing
            FindParentForm(Grid, frm)
            If frm IsNot Nothing Then
                MessageBox.Show(obj.ClearGridState(Grid, frm, WC_ApplicationManager.ApplicationInstance.WC_UserNum), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            obj = Nothing

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


#End Region

#Region "Text Boxes"
    '=================================================
    'Text Boxes
    '=================================================
    Private Sub ApplyTextBoxEnterBackColor(Sender As Object, e As EventArgs)
        ' Pair of focus handlers: while focused the box uses SystemColors.Info, and
        ' ApplyTextBoxLeaveBackColor puts back SystemColors.Window, so a box that had any other
        ' BackColor ends up with Window after it loses focus.
        Try
            CType(Sender, TextBox).BackColor = SystemColors.Info
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    Private Sub ApplyTextBoxLeaveBackColor(Sender As Object, e As EventArgs)
        Try
            CType(Sender, TextBox).BackColor = SystemColors.Window
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns True without a query for frmMain and frmStartUp. For any other form it counts
    ''' UsersLoggedIn rows for the current user number, passed as a parameter, and returns False
    ''' only when the count is 0; a count of 2 still returns True. Finally closes the connection if
    ''' an exception left it open.
    ''' </summary>
    Private Function UserIsStillLoggedIn(frm As Form) As Boolean

        'Check to see if the user is still logged in
        Dim intUserLoggedin As Integer = 0
        Dim bol As Boolean = True
        Dim cnL As New SqlClient.SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
        Try

            If frm.Name <> "frmMain" And frm.Name <> "frmStartUp" Then
                Dim cmd As New SqlClient.SqlCommand("Select Count(*) from UsersLoggedIn Where UserNum = @UserNum", cnL)
                cmd.Parameters.AddWithValue("@UserNum", WC_ApplicationManager.ApplicationInstance.WC_UserNum)
                Dim s As String = cmd.CommandText

                cnL.Open()
                intUserLoggedin = CInt(cmd.ExecuteScalar)
                cnL.Close()
                'If they are logged in then pass okay
                If intUserLoggedin = 0 Then
                    bol = False
                End If

            End If

            Return bol

        Catch ex As Exception
            Throw ex
        Finally
            If cnL.State = ConnectionState.Open Then cnL.Close()
        End Try
    End Function

#Region "Context Menu Items"
    ''' <summary>
    ''' Builds onto the box's existing ContextMenu or a new one. Cut, Copy, Paste and Select All are
    ''' each added only when no top-level item already has that text, so an existing Copy keeps its
    ''' own handler. The HTML group is added as one block only when no item's text contains "HTML
    ''' EDITOR"; the group itself contains such items, so a repeat call adds no second group.
    ''' </summary>
    Private Sub ApplyTextBoxMenuItemsToTextBoxContextMenu(txt As TextBox)

        Try

            If txt.ContextMenu Is Nothing Then
                Dim cm As New ContextMenu
                txt.ContextMenu = cm
            End If

            If txt.ContextMenu IsNot Nothing Then

                'Separator
                Dim mi_Separator As New MenuItem
                mi_Separator.Text = "-"
                'Separator
                Dim mi_Separator2 As New MenuItem
                mi_Separator2.Text = "-"

                'Cut
                Dim mi_Cut As New MenuItem
                mi_Cut.Text = "Cut"
                AddHandler mi_Cut.Click, AddressOf TextBoxCut

                'Copy
                Dim mi_Copy As New MenuItem
                mi_Copy.Text = "Copy"
                AddHandler mi_Copy.Click, AddressOf TextBoxCopy

                'Paste
                Dim mi_Paste As New MenuItem
                mi_Paste.Text = "Paste"
                AddHandler mi_Paste.Click, AddressOf TextBoxPaste

                'Select All
                Dim mi_SelectAll As New MenuItem
                mi_SelectAll.Text = "Select All"
                AddHandler mi_SelectAll.Click, AddressOf TextBoxSelectAll

                'Select HTML Editor
                Dim mi_HTML As New MenuItem
                mi_HTML.Text = "Internal HTML Editor"
                AddHandler mi_HTML.Click, AddressOf HTMLEditorLaunch

                'Launch the Stylizer HTML Editor
                Dim mi_StylizerHTML As New MenuItem
                mi_StylizerHTML.Text = "External HTML Editor"
                AddHandler mi_StylizerHTML.Click, AddressOf ExternalHTMLEditorLaunch

                'Launch HTML Template
                Dim mi_HTMLTemplate As New MenuItem
                ' The template submenu is filled only when the license manager reports HTML
                ' templates. Its entries are children of mi_HTMLTemplate, which is why
                ' HTMLTemplateMenuClick has to climb two Parent levels to reach the ContextMenu.
                If WC_WindowsFormApplication.GetProductLicenseManager.HasHtmlTemplates Then
                    mi_HTMLTemplate.Text = "HTML Templates"
                    ApplyMenuItemsToHTMLTemplateContentMenu(mi_HTMLTemplate)
                End If

                'Select URL picker
                Dim mi_URLPicker As New MenuItem
                mi_URLPicker.Text = "URL Selector"
                AddHandler mi_URLPicker.Click, AddressOf URLPickerLaunch


                'Upper case
                Dim mi_UpperCase As New MenuItem
                mi_UpperCase.Text = "Convert To Upper Case"
                AddHandler mi_UpperCase.Click, AddressOf TextBoxUpperCase
                'Lower case
                Dim mi_LowerCase As New MenuItem
                mi_LowerCase.Text = "Convert To Lower Case"
                AddHandler mi_LowerCase.Click, AddressOf TextBoxLowerCase

                'Select Replace
                Dim mi_FindReplace As New MenuItem
                mi_FindReplace.Text = "Find/Replace"
                AddHandler mi_FindReplace.Click, AddressOf FindReplaceLaunch

                'Spell Check
                Dim mi_SpellCheck As New MenuItem
                mi_SpellCheck.Text = "Spell Check"
                AddHandler mi_SpellCheck.Click, AddressOf SpellCheckLaunch

                If txt.Name = "txtMessage" Then
                    Dim x As Boolean = False
                End If


                ' A separator goes in only when the menu already has items and its last item is
                ' not already a separator, so existing items and the new ones are never split by
                ' two separators in a row.
                If txt.ContextMenu.MenuItems.Count > 0 Then
                    If txt.ContextMenu.MenuItems(txt.ContextMenu.MenuItems.Count - 1).Text <> "-" Then
                        txt.ContextMenu.MenuItems.Add(mi_Separator)
                    End If
                End If

                ' Example: a menu holding only Copy and Paste ends up as Copy, Paste, separator,
                ' Cut, Select All, because the existing Copy and Paste are kept and only the
                ' missing commands are appended.
                If ContentMenuHasCutCommand(txt.ContextMenu) = False Then txt.ContextMenu.MenuItems.Add(mi_Cut)
                If ContentMenuHasCopyCommand(txt.ContextMenu) = False Then txt.ContextMenu.MenuItems.Add(mi_Copy)
                If ContentMenuHasPasteCommand(txt.ContextMenu) = False Then txt.ContextMenu.MenuItems.Add(mi_Paste)
                If ContentMenuHasSelectAllCommand(txt.ContextMenu) = False Then txt.ContextMenu.MenuItems.Add(mi_SelectAll)

                ' mi_Separator2 opens the HTML group and is added only together with it, so it
                ' never ends up on its own.
                If ContentMenuHasHTMLEditorCommand(txt.ContextMenu) = False Then
                    txt.ContextMenu.MenuItems.Add(mi_Separator2)
                    txt.ContextMenu.MenuItems.Add(mi_HTML)
                    txt.ContextMenu.MenuItems.Add(mi_StylizerHTML)
                    If WC_WindowsFormApplication.GetProductLicenseManager.HasHtmlTemplates Then
                        txt.ContextMenu.MenuItems.Add(mi_HTMLTemplate)
                    End If
                    txt.ContextMenu.MenuItems.Add(mi_URLPicker)
                    txt.ContextMenu.MenuItems.Add(mi_UpperCase)
                    txt.ContextMenu.MenuItems.Add(mi_LowerCase)
                    txt.ContextMenu.MenuItems.Add(mi_FindReplace)
                    txt.ContextMenu.MenuItems.Add(mi_SpellCheck)
                End If

            End If
        Catch ex As Exception
            Throw (ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same scheme as the TextBox version but without Select All or templates, and with
    ''' RichTextBox-specific handlers for case conversion, find/replace and spell check. The same
    ''' text checks decide what is added, so existing commands are kept.
    ''' </summary>
    Private Sub ApplyRichTextBoxMenuItemsToTextBoxContextMenu(txt As RichTextBox)

        Try

            If txt.ContextMenu Is Nothing Then
                Dim cm As New ContextMenu
                txt.ContextMenu = cm
            End If

            If txt.ContextMenu IsNot Nothing Then

                'Separator
                Dim mi_Separator As New MenuItem
                mi_Separator.Text = "-"
                'Separator
                Dim mi_Separator2 As New MenuItem
                mi_Separator2.Text = "-"

                'Cut
                Dim mi_Cut As New MenuItem
                mi_Cut.Text = "Cut"
                AddHandler mi_Cut.Click, AddressOf TextBoxCut

                'Copy
                Dim mi_Copy As New MenuItem
                mi_Copy.Text = "Copy"
                AddHandler mi_Copy.Click, AddressOf TextBoxCopy

                'Paste
                Dim mi_Paste As New MenuItem
                mi_Paste.Text = "Paste"
                AddHandler mi_Paste.Click, AddressOf TextBoxPaste

                'Select HTML Editor
                Dim mi_HTML As New MenuItem
                mi_HTML.Text = "Internal HTML Editor"
                AddHandler mi_HTML.Click, AddressOf HTMLEditorLaunch

                'Launch the Stylizer HTML Editor
                Dim mi_StylizerHTML As New MenuItem
                mi_StylizerHTML.Text = "External HTML Editor"
                AddHandler mi_StylizerHTML.Click, AddressOf ExternalHTMLEditorLaunch

                'Select URL picker
                Dim mi_URLPicker As New MenuItem
                mi_URLPicker.Text = "URL Selector"
                AddHandler mi_URLPicker.Click, AddressOf URLPickerLaunch

                'Upper case
                Dim mi_UpperCase As New MenuItem
                mi_UpperCase.Text = "Convert To Upper Case"
                AddHandler mi_UpperCase.Click, AddressOf RichTextBoxUpperCase
                'Lower case
                Dim mi_LowerCase As New MenuItem
                mi_LowerCase.Text = "Convert To Lower Case"
                AddHandler mi_LowerCase.Click, AddressOf RichTextBoxLowerCase

                'Select Replace
                Dim mi_FindReplace As New MenuItem
                mi_FindReplace.Text = "Find/Replace"
                AddHandler mi_FindReplace.Click, AddressOf FindReplaceLaunchRichTextBox

                'Spell Check
                Dim mi_SpellCheck As New MenuItem
                mi_SpellCheck.Text = "Spell Check"
                AddHandler mi_SpellCheck.Click, AddressOf SpellCheckLaunchRichTextBox


                If txt.ContextMenu.MenuItems.Count > 0 Then
                    If txt.ContextMenu.MenuItems(txt.ContextMenu.MenuItems.Count - 1).Text <> "-" Then
                        txt.ContextMenu.MenuItems.Add(mi_Separator)
                    End If
                End If
                If ContentMenuHasCutCommand(txt.ContextMenu) = False Then txt.ContextMenu.MenuItems.Add(mi_Cut)
                If ContentMenuHasCopyCommand(txt.ContextMenu) = False Then txt.ContextMenu.MenuItems.Add(mi_Copy)
                If ContentMenuHasPasteCommand(txt.ContextMenu) = False Then txt.ContextMenu.MenuItems.Add(mi_Paste)

                If ContentMenuHasHTMLEditorCommand(txt.ContextMenu) = False Then
                    txt.ContextMenu.MenuItems.Add(mi_Separator2)
                    txt.ContextMenu.MenuItems.Add(mi_HTML)
                    txt.ContextMenu.MenuItems.Add(mi_StylizerHTML)
                    txt.ContextMenu.MenuItems.Add(mi_URLPicker)
                    txt.ContextMenu.MenuItems.Add(mi_UpperCase)
                    txt.ContextMenu.MenuItems.Add(mi_LowerCase)
                    txt.ContextMenu.MenuItems.Add(mi_FindReplace)
                    txt.ContextMenu.MenuItems.Add(mi_SpellCheck)

                End If

            End If
        Catch ex As Exception
            Throw (ex)
        End Try

    End Sub

    ''' <summary>
    ''' On first use it builds a two-column table and fills it with the templates whose UserNum is 0
    ''' or the current user, sorted by title; later calls reuse the cache. Each row becomes a
    ''' submenu item with the title (column 0) as its Text and the HTML (column 1) in its Tag, so
    ''' the SELECT column order must stay in step with the dr(0) and dr(1) reads. No rows leaves the
    ''' submenu empty.
    ''' </summary>
    Private Sub ApplyMenuItemsToHTMLTemplateContentMenu(ParentmenuItem As MenuItem)

        'Get the HTMLTemplates
        Try

            If mobj_DTHTMLTemplates Is Nothing Then
                mobj_DTHTMLTemplates = New DataTable
                Dim dcTitle As New DataColumn("Title", GetType(System.String))
                Dim dcHTML As New DataColumn("HTML", GetType(System.String))
                mobj_DTHTMLTemplates.Columns.Add(dcTitle)
                mobj_DTHTMLTemplates.Columns.Add(dcHTML)
                Dim objData As New IG_Data("")
                Dim sqlDA As SqlClient.SqlDataAdapter = objData.GetDataAdapter("Select Title, HTML from HTMLTemplates Where Usernum = 0 or UserNum = @UserNum Order By Title ASC", Nothing, Nothing, CommandType.Text, Nothing)
                ' The parameter is added after the adapter is built but before Fill, which is when
                ' the query actually runs.
                sqlDA.SelectCommand.Parameters.AddWithValue("@UserNum", WC_ApplicationManager.ApplicationInstance.WC_UserNum)
                sqlDA.Fill(mobj_DTHTMLTemplates)
                objData.Dispose()

            End If

            For Each dr As DataRow In mobj_DTHTMLTemplates.Rows
                Dim menuItem As New MenuItem()
                menuItem.Text = dr(0).ToString()
                menuItem.Tag = dr(1).ToString()

                'Add a Click EventHandler for each menuItem.
                AddHandler menuItem.Click, AddressOf HTMLTemplateMenuClick

                'Add the menuItem to the parent menuItem.
                ParentmenuItem.MenuItems.Add(menuItem)
            Next

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub HTMLTemplateMenuClick(Sender As Object, e As EventArgs)
        Try
            ' Climbs template item, then the template submenu item, then the ContextMenu to reach
            ' the text box. With non-blank text selected only the selection is replaced: selecting
            ' "abc" in "xx abc yy" gives "xx <template> yy". With nothing selected the whole Text
            ' is replaced and the previous content is lost.
            Dim txt As TextBox = CType(CType(CType(CType(Sender, MenuItem).Parent, MenuItem).Parent, ContextMenu).SourceControl, TextBox)
            If txt.SelectedText.Trim <> "" Then
                txt.SelectedText = CType(Sender, MenuItem).Tag.ToString
            Else
                txt.Text = CType(Sender, MenuItem).Tag.ToString
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Sends the whole text to IG_Word.SpellCheck and writes back whatever it returns, replacing
    ''' Text even if nothing changed, which also resets the caret and selection.
    ''' </summary>
    Private Sub SpellCheckLaunch(Sender As Object, e As EventArgs)
        Try
            Dim TB As TextBox = CType(CType(CType(Sender, MenuItem).Parent, ContextMenu).SourceControl, TextBox)
            Dim obj As New IG_Word
            Dim NewStr As String = obj.SpellCheck(TB.Text, False)
            TB.Text = NewStr
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same as SpellCheckLaunch; setting Text on a RichTextBox loads plain text, so any formatting
    ''' the box had is dropped.
    ''' </summary>
    Private Sub SpellCheckLaunchRichTextBox(Sender As Object, e As EventArgs)
        Try
            Dim TB As RichTextBox = CType(CType(CType(Sender, MenuItem).Parent, ContextMenu).SourceControl, RichTextBox)
            Dim obj As New IG_Word
            Dim NewStr As String = obj.SpellCheck(TB.Text, False)
            TB.Text = NewStr

        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Converts the selection when it has non-whitespace characters, otherwise the whole text; a
    ''' selection of only spaces counts as none, so the whole box is upper-cased. Casing follows the
    ''' current culture of the thread that runs the handler.
    ''' </summary>
    Private Sub TextBoxUpperCase(Sender As Object, e As EventArgs)
        Try
            Dim txt As TextBox = CType(CType(CType(Sender, MenuItem).Parent, ContextMenu).SourceControl, TextBox)
            If txt.SelectedText.Trim <> "" Then
                txt.SelectedText = txt.SelectedText.ToUpper
            Else
                txt.Text = txt.Text.ToUpper
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of TextBoxUpperCase with ToLower, using the same rule for blank selections.
    ''' </summary>
    Private Sub TextBoxLowerCase(Sender As Object, e As EventArgs)
        Try
            Dim txt As TextBox = CType(CType(CType(Sender, MenuItem).Parent, ContextMenu).SourceControl, TextBox)
            If txt.SelectedText.Trim <> "" Then
                txt.SelectedText = txt.SelectedText.ToLower
            Else
                txt.Text = txt.Text.ToLower
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' RichTextBox version of the upper-case rule; replacing only SelectedText leaves the
    ''' formatting of the surrounding text alone, while the whole-text branch replaces the content
    ''' with plain text.
    ''' </summary>
    Private Sub RichTextBoxUpperCase(Sender As Object, e As EventArgs)
        Try
            Dim txt As RichTextBox = CType(CType(CType(Sender, MenuItem).Parent, ContextMenu).SourceControl, RichTextBox)
            If txt.SelectedText.Trim <> "" Then
                txt.SelectedText = txt.SelectedText.ToUpper
            Else
                txt.Text = txt.Text.ToUpper
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' RichTextBox version of the lower-case rule, with the same selection and whole-text behaviour
    ''' as RichTextBoxUpperCase.
    ''' </summary>
    Private Sub RichTextBoxLowerCase(Sender As Object, e As EventArgs)
        Try
            Dim txt As RichTextBox = CType(CType(CType(Sender, MenuItem).Parent, ContextMenu).SourceControl, RichTextBox)
            If txt.SelectedText.Trim <> "" Then
                txt.SelectedText = txt.SelectedText.ToLower
            Else
                txt.Text = txt.Text.ToLower
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Gives the text box to frmFindDialog through TextBoxObject and shows it modally; the
    ''' searching and replacing are left to that dialog.
    ''' </summary>
    Private Sub FindReplaceLaunch(Sender As Object, e As EventArgs)
        Try
            Dim TB As TextBox = CType(CType(CType(Sender, MenuItem).Parent, ContextMenu).SourceControl, TextBox)
            Dim obj As New frmFindDialog
            obj.TextBoxObject = TB
            obj.ShowDialog()
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes a RichTextBox to the same TextBoxObject property, so that property's type must accept
    ''' both TextBox and RichTextBox.
    ''' </summary>
    Private Sub FindReplaceLaunchRichTextBox(Sender As Object, e As EventArgs)
        Try
            Dim TB As RichTextBox = CType(CType(CType(Sender, MenuItem).Parent, ContextMenu).SourceControl, RichTextBox)
            Dim obj As New frmFindDialog
            obj.TextBoxObject = TB
            obj.ShowDialog()
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Public, unlike the other handlers. The text is trimmed before it goes to the editor, and the
    ''' whole Text is replaced by the returned value, so leading and trailing whitespace is gone
    ''' afterwards; whether a cancel leaves the box unchanged depends on what HTMLEditor_EditHTML
    ''' returns.
    ''' </summary>
    Public Sub HTMLEditorLaunch(Sender As Object, e As EventArgs)

        Try
            Dim txt As TextBox = CType(CType(CType(Sender, MenuItem).Parent, ContextMenu).SourceControl, TextBox)
            txt.Text = WC_WindowsFormApplication.GetWPFCommandObject().HTMLEditor_EditHTML(txt.Text.Trim)
        Catch ex As Exception
            Throw (ex)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the trimmed text as UTF-8 to a temp path whose extension is changed to .aspx, so
    ''' "tmp1A2B.tmp" becomes "tmp1A2B.aspx", then opens that file through the shell's association
    ''' for .aspx, also passing the HTML as the argument string. From then on, changes to that one
    ''' file are reported back to the text box.
    ''' </summary>
    Private Sub ExternalHTMLEditorLaunch(Sender As Object, e As EventArgs)

        Try
            Dim txt As TextBox = CType(CType(CType(Sender, MenuItem).Parent, ContextMenu).SourceControl, TextBox)
            Dim bol As Boolean = False
            Dim HTML As String = ""
            Dim FileName As String = System.IO.Path.GetTempFileName
            FileName = FileName.Replace(System.IO.Path.GetExtension(FileName), ".aspx")
            Dim Folder As String = IO.Path.GetDirectoryName(FileName)

            HTML = txt.Text.Trim
            My.Computer.FileSystem.WriteAllText(FileName, HTML, False, System.Text.Encoding.UTF8)

            Process.Start(FileName, HTML)

            ' The target box is stored before the watcher is enabled, so any event it raises
            ' already has a box to write to.
            mobj_TextBoxToReceiveHTML = txt
            ' The filter is the file name alone, so only that file in the temp folder raises
            ' events. Changed, Created and Deleted all go to one handler; one save can raise
            ' several Changed events, each showing the prompt again, and a Deleted event makes the
            ' read fail, which is shown as an error message.
            Dim fsw As New System.IO.FileSystemWatcher(Folder, System.IO.Path.GetFileName(FileName))
            fsw.EnableRaisingEvents = True
            AddHandler fsw.Changed, AddressOf Me.FileSystemWatcher1_Changed
            AddHandler fsw.Created, AddressOf Me.FileSystemWatcher1_Changed
            AddHandler fsw.Deleted, AddressOf Me.FileSystemWatcher1_Changed


        Catch ex As Exception
            Throw (ex)
        End Try

    End Sub

    ''' <summary>
    ''' Target of SetHTMLDelegate; runs on the text box's UI thread when called through Invoke.
    ''' </summary>
    Private Sub HandleSetHTML(HTML As String)
        Try
            mobj_TextBoxToReceiveHTML.Text = HTML
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' With no SynchronizingObject set, the watcher raises this on a thread-pool thread, so the
    ''' text is handed to the UI thread through Invoke when InvokeRequired is true. Errors are shown
    ''' rather than rethrown, because an unhandled exception on a pool thread would end the process.
    ''' </summary>
    Private Sub FileSystemWatcher1_Changed(sender As Object, e As System.IO.FileSystemEventArgs)

        Try
            Dim Result As DialogResult = MessageBox.Show("The HTML was modified outside of SyvaTix.  Would you like to load the changed HTML?", "Message", MessageBoxButtons.YesNo)
            If Result = DialogResult.Yes Then
                Dim Text As String = My.Computer.FileSystem.ReadAllText(e.FullPath)
                If mobj_TextBoxToReceiveHTML.InvokeRequired Then
                    Dim d As New SetHTMLDelegate(AddressOf HandleSetHTML)
                    mobj_TextBoxToReceiveHTML.Invoke(d, New Object() {Text})
                Else
                    mobj_TextBoxToReceiveHTML.Text = Text
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' On OK the URL is inserted at the caret, replacing only the selected text, not the whole
    ''' content; Cancel leaves the box unchanged.
    ''' </summary>
    Private Sub URLPickerLaunch(Sender As Object, e As EventArgs)

        Try
            Dim txt As TextBox = CType(CType(CType(Sender, MenuItem).Parent, ContextMenu).SourceControl, TextBox)
            Dim frm As New frmURLDialogPicker
            frm.ShowAllURLS = True
            Dim r As DialogResult = frm.ShowDialog
            If r = DialogResult.OK Then
                txt.SelectedText = frm.URL
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Cut moves the selected text to the clipboard; with no selection nothing changes.
    ''' </summary>
    Private Sub TextBoxCut(Sender As Object, e As EventArgs)
        Try
            Dim txt As TextBox = CType(CType(CType(Sender, MenuItem).Parent, ContextMenu).SourceControl, TextBox)
            txt.Cut()
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copy puts the selected text on the clipboard and leaves the box unchanged.
    ''' </summary>
    Private Sub TextBoxCopy(Sender As Object, e As EventArgs)
        Try
            Dim txt As TextBox = CType(CType(CType(Sender, MenuItem).Parent, ContextMenu).SourceControl, TextBox)
            txt.Copy()
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Paste inserts clipboard text at the caret, replacing any selected text.
    ''' </summary>
    Private Sub TextBoxPaste(Sender As Object, e As EventArgs)
        Try
            Dim txt As TextBox = CType(CType(CType(Sender, MenuItem).Parent, ContextMenu).SourceControl, TextBox)
            txt.Paste()
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Selects all the text so a following Copy or Cut takes everything.
    ''' </summary>
    Private Sub TextBoxSelectAll(Sender As Object, e As EventArgs)
        Try
            Dim txt As TextBox = CType(CType(CType(Sender, MenuItem).Parent, ContextMenu).SourceControl, TextBox)
            txt.SelectAll()
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Trimmed, case-insensitive exact match on top-level item text: " cut " matches, while "Cut
    ''' Row" and items inside submenus do not. The loop stops at the first match, and an empty menu
    ''' returns False.
    ''' </summary>
    Private Function ContentMenuHasCutCommand(Menu As ContextMenu) As Boolean
        Dim bol As Boolean = False
        Try

            For Each mnuItem As MenuItem In Menu.MenuItems
                If mnuItem.Text.ToUpper.Trim = "CUT" Then
                    bol = True
                    Exit For
                End If
            Next

            Return bol

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Same matching rule as ContentMenuHasCutCommand, for "PASTE".
    ''' </summary>
    Private Function ContentMenuHasPasteCommand(Menu As ContextMenu) As Boolean
        Dim bol As Boolean = False
        Try

            For Each mnuItem As MenuItem In Menu.MenuItems
                If mnuItem.Text.ToUpper.Trim = "PASTE" Then
                    bol = True
                    Exit For
                End If
            Next

            Return bol

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Same matching rule, for "SELECT ALL"; the words must be separated by a single space.
    ''' </summary>
    Private Function ContentMenuHasSelectAllCommand(Menu As ContextMenu) As Boolean
        Dim bol As Boolean = False
        Try

            For Each mnuItem As MenuItem In Menu.MenuItems
                If mnuItem.Text.ToUpper.Trim = "SELECT ALL" Then
                    bol = True
                    Exit For
                End If
            Next

            Return bol

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Same matching rule, for "COPY".
    ''' </summary>
    Private Function ContentMenuHasCopyCommand(Menu As ContextMenu) As Boolean
        Dim bol As Boolean = False
        Try

            For Each mnuItem As MenuItem In Menu.MenuItems
                If mnuItem.Text.ToUpper.Trim = "COPY" Then
                    bol = True
                    Exit For
                End If
            Next

            Return bol

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Substring rather than exact match, so "Internal HTML Editor", "External HTML Editor" and
    ''' also "HTML Editor (Editable Cells Only)" all count as present.
    ''' </summary>
    Private Function ContentMenuHasHTMLEditorCommand(Menu As ContextMenu) As Boolean
        Dim bol As Boolean = False
        Try

            For Each mnuItem As MenuItem In Menu.MenuItems
                If mnuItem.Text.ToUpper.Trim.Contains("HTML EDITOR") Then
                    bol = True
                    Exit For
                End If
            Next

            Return bol

        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region

#End Region

#Region "Xceed Grid Formatting"
    '=================================================
    'Xceed Grid Formatting
    '=================================================

#Region "Email Hyperlinks"
    ''' <summary>
    ''' Uses the same value and field-name tests that ApplyEmailFormatting and ApplyURLFormatting
    ''' use when they attach handlers, so these tests must be kept in step with theirs; in Visual
    ''' Basic, RemoveHandler for a handler that was never added does nothing.
    ''' </summary>
    Public Sub RemoveGridCellEmailAndURLEventHandlers(dr As Xceed.Grid.DataRow)
        For Each c As Xceed.Grid.DataCell In dr.Cells
            If c.Value IsNot Nothing Then
                If c.Value.ToString.Contains("@") And c.FieldName.ToLower.Contains("email") Then
                    RemoveHandler c.MouseDown, AddressOf Me.ApplyMailTo
                    RemoveHandler c.MouseEnter, AddressOf Me.ApplyCursorHand
                    RemoveHandler c.MouseLeave, AddressOf Me.ApplyCursorDefault
                ElseIf (c.Value.ToString.Contains("www.") Or c.Value.ToString.Contains("http://")) And (c.FieldName.ToLower.Contains("web") Or c.FieldName.ToLower.Contains("url")) And Not c.FieldName.ToLower.Contains("image") Then
                    RemoveHandler c.MouseDown, AddressOf Me.ApplyURL
                    RemoveHandler c.MouseEnter, AddressOf Me.ApplyCursorHand
                    RemoveHandler c.MouseLeave, AddressOf Me.ApplyCursorDefault
                End If
            End If

        Next
    End Sub

    ''' <summary>
    ''' Removes the grid-level DataRowsChanged subscriptions once for each visible email or URL
    ''' column, skipping the grid named dgTo as MakeGridEmailAddressesHyperlink does. Because of the
    ''' ElseIf, a column whose name contains "email" never triggers the URL removal.
    ''' </summary>
    Public Sub RemoveGridCellEmailAndURLEventHandlers(Grid As Xceed.Grid.GridControl)

        If Grid.Name <> "dgTo" Then
            'Clear any handlers first to prevent duplicates
            For Each c As Xceed.Grid.Column In Grid.Columns
                If c.FieldName.ToLower.Contains("email") And c.Visible Then
                    RemoveHandler Grid.DataRowsChanged, AddressOf Me.ApplyEmailFormatting
                ElseIf (c.FieldName.ToLower.Contains("web") Or c.FieldName.ToLower.Contains("url")) And c.Visible Then
                    RemoveHandler Grid.DataRowsChanged, AddressOf Me.ApplyURLFormatting
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Adds ApplyEmailFormatting once for each visible column whose field name contains "email":
    ''' two such columns mean two subscriptions, so each DataRowsChanged runs the full scan twice,
    ''' and the grid overload of RemoveGridCellEmailAndURLEventHandlers removes one subscription per
    ''' matching column.
    ''' </summary>
    Private Sub MakeGridEmailAddressesHyperlink(Grid As Xceed.Grid.GridControl)

        Try
            'Advanced youID grid does not support email hyperlinking
            If Grid.Name <> "dgTo" Then

                'Make E-mail address fields hyperlinks
                For Each c As Xceed.Grid.Column In Grid.Columns
                    If c.FieldName.ToLower.Contains("email") And c.Visible Then
                        AddHandler Grid.DataRowsChanged, AddressOf Me.ApplyEmailFormatting
                    End If
                Next

            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Runs on every DataRowsChanged and scans every cell. A cell counts when its value contains
    ''' "@", its field name contains "email", and IG_Email.IsValidEmail accepts the trimmed value;
    ''' it is then made blue and underlined. Handlers are removed before they are added again so
    ''' that repeated runs leave exactly one of each; otherwise every change would add another
    ''' ApplyMailTo, and one click would open several mail windows.
    ''' </summary>
    Private Sub ApplyEmailFormatting(Sender As Object, e As EventArgs)
        Try
            Dim Grid As Xceed.Grid.GridControl = CType(Sender, Xceed.Grid.GridControl)

            For Each dr As Xceed.Grid.DataRow In Grid.DataRows
                For Each c As Xceed.Grid.DataCell In dr.Cells
                    If c.Value IsNot Nothing Then
                        If c.Value.ToString.Contains("@") And c.FieldName.ToLower.Contains("email") Then
                            If IG_Email.IsValidEmail(c.Value.ToString.Trim) Then
                                c.ForeColor = Color.Blue
                                c.Font = New Font(c.Font, FontStyle.Underline)

                                RemoveHandler c.MouseDown, AddressOf Me.ApplyMailTo
                                RemoveHandler c.MouseEnter, AddressOf Me.ApplyCursorHand
                                RemoveHandler c.MouseLeave, AddressOf Me.ApplyCursorDefault

                                AddHandler c.MouseDown, AddressOf Me.ApplyMailTo
                                AddHandler c.MouseEnter, AddressOf Me.ApplyCursorHand
                                AddHandler c.MouseLeave, AddressOf Me.ApplyCursorDefault

                            End If
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
            Throw (ex)
        End Try

    End Sub

    Private Sub ApplyMailTo(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Try
            If e.Button = MouseButtons.Left Then
                Dim c As Xceed.Grid.DataCell = CType(sender, Xceed.Grid.DataCell)
                Process.Start("mailto:" & c.Value.ToString)
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Sender is typed Object, so Parent is resolved at run time through late binding and passed to
    ''' FindParentForm, which climbs until it meets a Form; the hand cursor is set on that whole
    ''' form rather than on the grid.
    ''' </summary>
    Private Sub ApplyCursorHand(Sender As Object, e As EventArgs)
        Dim frm As Form = Nothing
        FindParentForm(Sender.Parent, frm)
        If frm IsNot Nothing Then frm.Cursor = Cursors.Hand
    End Sub

    Private Sub ApplyCursorDefault(Sender As Object, e As EventArgs)
        Dim frm As Form = Nothing
        FindParentForm(Sender.Parent, frm)
        If frm IsNot Nothing Then frm.Cursor = Cursors.Default
    End Sub

    Private Sub MakeGridURLHyperlink(Grid As Xceed.Grid.GridControl)

        'Make URL fields hyperlinks
        For Each c As Xceed.Grid.Column In Grid.Columns
            If (c.FieldName.ToLower.Contains("web") Or c.FieldName.ToLower.Contains("url")) And c.Visible Then

            End If
        Next

    End Sub
    Private Sub ApplyURLFormatting(Sender As Object, e As EventArgs)
        Try
            Dim Grid As Xceed.Grid.GridControl = CType(Sender, Xceed.Grid.GridControl)

            For Each dr As Xceed.Grid.DataRow In Grid.DataRows
                For Each c As Xceed.Grid.DataCell In dr.Cells
                    If c.Value IsNot Nothing Then
                        If (c.Value.ToString.Contains("www.") Or c.Value.ToString.Contains("http://")) And (c.FieldName.ToLower.Contains("web") Or c.FieldName.ToLower.Contains("url")) And Not c.FieldName.ToLower.Contains("image") Then
                            If IG_WebUtilities.IsValidURL(c.Value.ToString) Then
                                c.ForeColor = Color.Blue
                                c.Font = New Font(c.Font, FontStyle.Underline)

                                RemoveHandler c.MouseDown, AddressOf Me.ApplyURL
                                RemoveHandler c.MouseEnter, AddressOf Me.ApplyCursorHand
                                RemoveHandler c.MouseLeave, AddressOf Me.ApplyCursorDefault

                                AddHandler c.MouseDown, AddressOf Me.ApplyURL
                                AddHandler c.MouseEnter, AddressOf Me.ApplyCursorHand
                                AddHandler c.MouseLeave, AddressOf Me.ApplyCursorDefault
                            End If
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
            Throw (ex)
        End Try

    End Sub

    Private Sub ApplyURL(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Try
            If e.Button = MouseButtons.Left Then
                Dim c As Xceed.Grid.DataCell = CType(sender, Xceed.Grid.DataCell)
                Process.Start(c.Value.ToString)
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


#End Region

#End Region

#End Region

#End Region

    ''' <summary>
    ''' Climbs Parent links recursively and returns the first Form it meets through the ByRef
    ''' argument, so an MDI child's own form is returned rather than the MDI parent. If the chain
    ''' ends at Nothing, FoundControl keeps its incoming value, which callers set to Nothing first.
    ''' </summary>
    Private Sub FindParentForm(Ctrl As Control, ByRef FoundControl As Form)
        If TypeOf Ctrl Is Form Then
            FoundControl = CType(Ctrl, Form)
        Else
            If Ctrl IsNot Nothing Then FindParentForm(Ctrl.Parent, FoundControl)
        End If
    End Sub

End Class
