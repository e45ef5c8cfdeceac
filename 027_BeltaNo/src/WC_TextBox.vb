' Text box that, when initialized, may extend its context menu with edit and case commands. If
' MultiLine is set, it also switches to a top-aligned, wrapping, Enter-accepting layout with a
' vertical scroll bar. MultiLine is read only once, in OnInitialized. The class also carries
' Label, Labelled and ControlWidth values for outside use.
Imports System.Windows
Imports System.Windows.Controls

''' <summary>
''' Text box that appends editing and case-conversion commands to its context menu, but only when
''' running inside SelvaTix.
''' </summary>
Public Class WC_TextBox : Inherits TextBox

    ''' <summary>
    ''' Shared fields initialize in declaration order, so the callback must precede the metadata and
    ''' the metadata must precede the registration; reordering them would hand Nothing to the next
    ''' step.
    ''' </summary>
    Public Shared mobj_PropertyChangedCallback As New PropertyChangedCallback(AddressOf WC_TextBox.MultiLineChanged)
    Public Shared mobj_MetaData As New PropertyMetadata(mobj_PropertyChangedCallback)
    ''' <summary>
    ''' Registered under the name MultiLine with WC_TextBox as owner and MultiLineChanged as its
    ''' change callback.
    ''' </summary>
    Public Shared mobj_MultiLine As DependencyProperty = DependencyProperty.Register("MultiLine", GetType(Boolean), GetType(WC_TextBox), mobj_MetaData)

    Public Property MultiLine As Boolean
        Get
            Return GetValue(mobj_MultiLine)
        End Get
        Set(value As Boolean)
            SetValue(mobj_MultiLine, value)
        End Set
    End Property

    ''' <summary>
    ''' Context menu entries and the multi-line layout are applied once here. MultiLine must already
    ''' be set, as it is from markup, for the layout to apply.
    ''' </summary>
    Protected Overrides Sub OnInitialized(e As EventArgs)
        MyBase.OnInitialized(e)

        If WC_Utilities.IsApplicationSelvaTix() = True Then
            ApplyTextBoxMenuItemsToTextBoxContextMenu()
        End If

        ' None of these settings is undone if MultiLine is later set to False.
        If MultiLine Then
            Me.VerticalAlignment = Windows.VerticalAlignment.Top
            Me.AcceptsReturn = True
            Me.VerticalScrollBarVisibility = ScrollBarVisibility.Visible
            Me.TextWrapping = TextWrapping.Wrap
        End If

    End Sub

    ''' <summary>
    ''' The body is empty, so changing MultiLine after initialization alters no layout property.
    ''' </summary>
    Private Shared Sub MultiLineChanged(Sender As DependencyObject, args As DependencyPropertyChangedEventArgs)

    End Sub

    ''' <summary>
    ''' Items are appended after any entries already in an existing ContextMenu; a new, empty menu
    ''' is created only when none is set. Each click handler acts on this text box.
    ''' </summary>
    Private Sub ApplyTextBoxMenuItemsToTextBoxContextMenu()
        Try
            If (ContextMenu Is Nothing) Then
                Dim lobj_NewContextMenu As New Windows.Controls.ContextMenu
                Me.ContextMenu = lobj_NewContextMenu
            End If

            If (ContextMenu IsNot Nothing) Then
                Dim lMenuItemCut As New Windows.Controls.MenuItem
                lMenuItemCut.Header = "Cut"
                AddHandler lMenuItemCut.Click, AddressOf Me.TextBoxCut

                Dim lMenuItemCopy As New Windows.Controls.MenuItem
                lMenuItemCopy.Header = "Copy"
                AddHandler lMenuItemCopy.Click, AddressOf Me.TextBoxCopy

                Dim lMenuItempaste As New Windows.Controls.MenuItem
                lMenuItempaste.Header = "Paste"
                AddHandler lMenuItempaste.Click, AddressOf Me.TextBoxPaste

                Dim lMenuItemSelectAll As New Windows.Controls.MenuItem
                lMenuItemSelectAll.Header = "Select All"
                AddHandler lMenuItemSelectAll.Click, AddressOf Me.TextBoxSelectAll

                Dim lMenuItemHTMLEditor As New Windows.Controls.MenuItem
                lMenuItemHTMLEditor.Header = "HTML Editor"
                AddHandler lMenuItemHTMLEditor.Click, AddressOf Me.HTMLEditorLaunch

                Dim lMenuItemUpperCase As New Windows.Controls.MenuItem
                lMenuItemUpperCase.Header = "Convert To Upper Case"
                AddHandler lMenuItemUpperCase.Click, AddressOf Me.TextBoxUpperCase


                Dim lMenuItemLowerCase As New Windows.Controls.MenuItem
                lMenuItemLowerCase.Header = "Convert To Lower Case"
                AddHandler lMenuItemLowerCase.Click, AddressOf Me.TextBoxLowerCase


                ' The order of these Add calls is the order shown in the menu.
                ContextMenu.Items.Add(lMenuItemCut)
                ContextMenu.Items.Add(lMenuItemCopy)
                ContextMenu.Items.Add(lMenuItempaste)
                ContextMenu.Items.Add(lMenuItemSelectAll)
                ContextMenu.Items.Add(lMenuItemHTMLEditor)
                ContextMenu.Items.Add(lMenuItemUpperCase)
                ContextMenu.Items.Add(lMenuItemLowerCase)

            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub HTMLEditorLaunch(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' The text is trimmed before it is handed to the editor, and whatever the editor
            ' returns replaces the whole Text.
            Me.Text = WC_WPFApplicationHelper.GetWPFCommandObject.HTMLEditor_EditHTML(Me.Text.Trim)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub TextBoxCut(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Me.Cut()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub TextBoxPaste(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Me.Paste()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub TextBoxCopy(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Me.Copy()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub TextBoxUpperCase(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' A selection that is empty or only whitespace converts the whole text instead. For
            ' example, with Text "ab cd" and "cd" selected, the result is "ab CD"; with only the
            ' space selected, it is "AB CD".
            If Me.SelectedText.Trim <> "" Then
                Me.SelectedText = Me.SelectedText.ToUpper
            Else
                Me.Text = Me.Text.ToUpper
            End If


        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Same selection rule as TextBoxUpperCase, using ToLower.
    ''' </summary>
    Private Sub TextBoxLowerCase(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If Me.SelectedText.Trim <> "" Then
                Me.SelectedText = Me.SelectedText.ToLower
            Else
                Me.Text = Me.Text.ToLower
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub TextBoxSelectAll(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Me.SelectAll()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The default value is the empty string.
    ''' </summary>
    Public Shared ReadOnly LabelProperty As DependencyProperty = DependencyProperty.Register("Label", GetType(String), GetType(WC_TextBox), New PropertyMetadata(""))

    ''' <summary>
    ''' The caption of the text box, shown by styles when Labelled is True.
    ''' </summary>
    Public Property Label As String
        Get
            Return CType(GetValue(LabelProperty), String)
        End Get
        Set(value As String)
            SetValue(LabelProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' A plain property rather than a dependency property, so it holds a value but cannot be the
    ''' target of a binding.
    ''' </summary>
    Public Property Labelled As Boolean = False

    ''' <summary>
    ''' The standard width class of the text box within its panel.
    ''' </summary>
    Public Property ControlWidth As WC_WindowPanel.WindowWidth = WC_WindowPanel.WindowWidth.Large

End Class
