Imports BelreNo

''' <summary>
''' On load this walks every control to add text-box highlighting and grid-state menus. It then
''' applies the user's role security.
''' </summary>
Public Class IG_BaseForm

    Private mobj_Grid As Xceed.Grid.GridControl
    Private mobj_Textbox As System.Windows.Forms.TextBox
    Private mbol_DisableFocusHighlightForTextBoxes As Boolean

    Private Sub IG_BaseForm_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' Keeps the designer from running the setup, which calls the application instance and
        ' security code.
        If Not Me.DesignMode Then
            Call ExecuteBaseFormSetup()
        End If
    End Sub

#Region "Base Form Setup Methods"

    Private Sub ExecuteBaseFormSetup()
        'Recursivly scan control collection and add special control variables based on control type
        For Each objControl As Control In Me.Controls
            ' All controls are handled before SetSecurity runs, so security is applied after
            ' handlers and menu items exist.
            Call RunControlSpecificCodeRoutine(objControl)
        Next

        'Load security for personal user setup
        Dim objUserSecurity As New IG_UserSecurity
        objUserSecurity.SetSecurity(Me, WC_ApplicationManager.ApplicationInstance.WC_UserRoleID)
        objUserSecurity = Nothing
    End Sub

    'Property to disable or enable automatic caption textbox focus highlight
    Public Property DisableFocusHighlightForTextBoxes() As Boolean
        Get
            Return mbol_DisableFocusHighlightForTextBoxes
        End Get
        Set(ByVal Value As Boolean)
            ' Set this before Load. Handlers are attached only during load setup, so a later
            ' change has no effect.
            mbol_DisableFocusHighlightForTextBoxes = Value
        End Set
    End Property

    Private Sub RunControlSpecificCodeRoutine(ByVal c As Control)
        ' A container is handled itself and then its children, depth first, so nested text boxes
        ' and grids are reached.
        If c.Controls.Count > 0 Then
            Call ExecuteControlSpecificCode(c)

            For Each objControl As Control In c.Controls
                Call RunControlSpecificCodeRoutine(objControl)
            Next
        Else
            Call ExecuteControlSpecificCode(c)
        End If
    End Sub

    Private Sub ExecuteControlSpecificCode(ByVal ControlToEvaluate As Control)
        ' Matches on the exact type name, so subclasses of TextBox or GridControl are not picked
        ' up.
        Dim strObjType As String = ControlToEvaluate.GetType.ToString
        'Add control specific code here
        Select Case strObjType
            Case "Xceed.Grid.GridControl"
                'Save a reference to the grid so other subs can access in this class
                mobj_Grid = CType(ControlToEvaluate, Xceed.Grid.GridControl)

                'Append options for saving and clearing a users grid state
                Call ApplyGridStateMenuItemsToGridContextMenu(mobj_Grid)

                'Apply grid state
                Call ApplyCurrentUserGridState(Me, mobj_Grid)
            Case "System.Windows.Forms.TextBox"
                'Save a reference to the textbox so other subs can access in this class
                mobj_Textbox = CType(ControlToEvaluate, TextBox)

                'Add focus highlight handlers to textboxs
                Call ApplyFocusHighlightingToTextBoxes()
        End Select
    End Sub

    Private Sub ApplyFocusHighlightingToTextBoxes()
        Try
            'Add enter and leave backgroundcolor for highlighting the current control for entry
            If Not mbol_DisableFocusHighlightForTextBoxes Then
                AddHandler mobj_Textbox.Enter, AddressOf ApplyTextBoxEnterBackColor
                AddHandler mobj_Textbox.Leave, AddressOf ApplyTextBoxLeaveBackColor
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub ApplyTextBoxEnterBackColor(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' SystemColors.Info makes the focused box stand out. Leave restores
            ' SystemColors.Window.
            CType(sender, TextBox).BackColor = System.Drawing.SystemColors.Info
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub ApplyTextBoxLeaveBackColor(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            CType(sender, TextBox).BackColor = System.Drawing.SystemColors.Window
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "Save And Clear Grid State"

    ''' <summary>
    ''' Add controls that allow users to save a grid state or clear out the saved state
    ''' </summary>
    Private Sub ApplyGridStateMenuItemsToGridContextMenu(ByVal Grid As Xceed.Grid.GridControl)
        Try
            ' A grid without a ContextMenu gets no save or clear items.
            If Grid.ContextMenu Is Nothing Then
            Else
                'Add control that allows users to save a grid state
                Dim mnu_Seperator As New MenuItem
                ' A menu item whose text is "-" is drawn as a separator line.
                mnu_Seperator.Text = "-"

                'Save grid state contextmenu
                Dim mnu_SaveGridState As New MenuItem
                mnu_SaveGridState.Text = "Save Grid State"
                AddHandler mnu_SaveGridState.Click, AddressOf SaveGridState

                'Clear Grid state contextmenu
                Dim mnu_ClearGridState As New MenuItem
                ' Clearing removes the saved layout. The default layout shows the next time the
                ' form opens, not at once.
                mnu_ClearGridState.Text = "Restore Default Grid On Next Open"
                AddHandler mnu_ClearGridState.Click, AddressOf ClearSavedGridState

                'Add new menu items to grid listbox context menu
                Grid.ContextMenu.MenuItems.Add(mnu_Seperator)
                Grid.ContextMenu.MenuItems.Add(mnu_SaveGridState)
                Grid.ContextMenu.MenuItems.Add(mnu_ClearGridState)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Apply the current users desired grid state
    ''' </summary>
    Private Sub ApplyCurrentUserGridState(ByVal ParentForm As System.Windows.Forms.Form, ByVal Grid As Xceed.Grid.GridControl)
        Dim objGridState As New IG_GridState
        objGridState.GetGridState(WC_ApplicationManager.ApplicationInstance.WC_UserNum, ParentForm, Grid)
        objGridState = Nothing
    End Sub

    Private Sub SaveGridState(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Gets the grid from the context menu's SourceControl, so one handler serves every
            ' grid on the form.
            Dim Grid As Xceed.Grid.GridControl = CType(CType(CType(sender, MenuItem).Parent, ContextMenu).SourceControl, Xceed.Grid.GridControl)
            Dim objGridState As New IG_GridState
            ' Shows whatever message SaveGridState returns.
            MessageBox.Show(objGridState.SaveGridState(Grid, Me, WC_ApplicationManager.ApplicationInstance.WC_UserNum), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            objGridState = Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub ClearSavedGridState(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim Grid As Xceed.Grid.GridControl = CType(CType(CType(sender, MenuItem).Parent, ContextMenu).SourceControl, Xceed.Grid.GridControl)
            Dim objGridState As New IG_GridState
            MessageBox.Show(objGridState.ClearGridState(Grid, Me, WC_ApplicationManager.ApplicationInstance.WC_UserNum), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            objGridState = Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

End Class
