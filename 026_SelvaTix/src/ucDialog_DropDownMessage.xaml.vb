' A dialog body that shows a message with optional indented lines, a list of name-value choices
' and Yes, No and Cancel buttons, meant to sit inside a WC_DialogWindow. Most inputs, and the
' selected item, are dependency properties, so bindings in the markup can read and write them.
' WindowTitle and Result are ordinary fields. Each button handler stores its choice in Result and
' then closes the parent window, so the caller reads Result after the window has closed. For that
' to work, the control must be the direct child of a WC_DialogWindow before any button is pressed.
Imports System.ComponentModel
Imports System.Windows
Imports WelviNo
Imports BeltaNo

Public Class ucDialog_DropDownMessage
    Inherits WC_UserControl
    ''' <summary>
    ''' WindowTitle is kept in a plain field rather than registered with the property system, so a
    ''' binding that already read it gets no change notice if it is set again later.
    ''' </summary>
    Private mstr_WindowTitle As String
    Public Property WindowTitle() As String
        Get
            Return mstr_WindowTitle
        End Get
        Set(ByVal value As String)
            mstr_WindowTitle = value
        End Set
    End Property

    ''' <summary>
    ''' None of these registrations supply metadata, so each property starts at its type's default:
    ''' Nothing for the strings, the list and the selected item, and False for the two Boolean
    ''' flags.
    ''' </summary>
    Public Shared ReadOnly SelectedValueProperty As DependencyProperty = DependencyProperty.Register("SelectedValue", GetType(WC_NameValue), GetType(ucDialog_DropDownMessage))
    Public Shared ReadOnly NameValuesProperty As DependencyProperty = DependencyProperty.Register("NameValues", GetType(List(Of WC_NameValue)), GetType(ucDialog_DropDownMessage))
    Public Shared ReadOnly MessageProperty As DependencyProperty = DependencyProperty.Register("Message", GetType(String), GetType(ucDialog_DropDownMessage))
    Public Shared ReadOnly IndentMessage1Property As DependencyProperty = DependencyProperty.Register("IndentMessage1", GetType(String), GetType(ucDialog_DropDownMessage))
    Public Shared ReadOnly IndentMessage2Property As DependencyProperty = DependencyProperty.Register("IndentMessage2", GetType(String), GetType(ucDialog_DropDownMessage))
    Public Shared ReadOnly YesTextProperty As DependencyProperty = DependencyProperty.Register("YesText", GetType(String), GetType(ucDialog_DropDownMessage))
    Public Shared ReadOnly NoTextProperty As DependencyProperty = DependencyProperty.Register("NoText", GetType(String), GetType(ucDialog_DropDownMessage))
    Public Shared ReadOnly AllowFreeInputProperty As DependencyProperty = DependencyProperty.Register("AllowFreeInput", GetType(Boolean), GetType(ucDialog_DropDownMessage))
    Public Shared ReadOnly ShowCancelButtonProperty As DependencyProperty = DependencyProperty.Register("ShowCancelButton", GetType(Boolean), GetType(ucDialog_DropDownMessage))

    ''' <summary>
    ''' Each wrapper only forwards to GetValue or SetValue, because a binding writing through the
    ''' property system skips the wrapper entirely; logic added to a setter would not run for bound
    ''' updates.
    ''' </summary>
    Public Property NameValues As List(Of WC_NameValue)
        Get
            Return GetValue(NameValuesProperty)
        End Get
        Set(ByVal value As List(Of WC_NameValue))
            SetValue(NameValuesProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Nothing here checks that SelectedValue is one of the entries in NameValues, and it stays
    ''' Nothing until something sets it.
    ''' </summary>
    Public Property SelectedValue As WC_NameValue
        Get
            Return GetValue(SelectedValueProperty)
        End Get
        Set(ByVal value As WC_NameValue)
            SetValue(SelectedValueProperty, value)
        End Set
    End Property

    Public Property Message As String
        Get
            Return GetValue(MessageProperty)
        End Get
        Set(ByVal value As String)
            SetValue(MessageProperty, value)
        End Set
    End Property

    Public Property IndentMessage1 As String
        Get
            Return GetValue(IndentMessage1Property)
        End Get
        Set(ByVal value As String)
            SetValue(IndentMessage1Property, value)
        End Set
    End Property

    Public Property IndentMessage2 As String
        Get
            Return GetValue(IndentMessage2Property)
        End Get
        Set(ByVal value As String)
            SetValue(IndentMessage2Property, value)
        End Set
    End Property

    Public Property YesText As String
        Get
            Return GetValue(YesTextProperty)
        End Get
        Set(ByVal value As String)
            SetValue(YesTextProperty, value)
        End Set
    End Property

    Public Property NoText As String
        Get
            Return GetValue(NoTextProperty)
        End Get
        Set(ByVal value As String)
            SetValue(NoTextProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Declaration order gives Yes the value 0, No the value 1 and Cancel the value 2.
    ''' </summary>
    Public Enum DialogResult
        Yes
        No
        Cancel
    End Enum

    ''' <summary>
    ''' The field is never initialized, so Result starts as Yes (0). If the window is closed by any
    ''' route other than these buttons, the caller sees Yes unless it set Result itself beforehand.
    ''' </summary>
    Private mobj_Result As DialogResult
    Public Property Result As DialogResult
        Get
            Return mobj_Result
        End Get
        Set(ByVal value As DialogResult)
            mobj_Result = value
        End Set
    End Property

    Property AllowFreeInput As Boolean
        Get
            Return GetValue(AllowFreeInputProperty)
        End Get
        Set(ByVal value As Boolean)
            SetValue(AllowFreeInputProperty, value)
        End Set
    End Property

    Property ShowCancelButton As Boolean
        Get
            Return GetValue(ShowCancelButtonProperty)
        End Get
        Set(ByVal value As Boolean)
            SetValue(ShowCancelButtonProperty, value)
        End Set
    End Property

    Public Shared FreeInputLabelProperty As DependencyProperty = DependencyProperty.Register("FreeInputLabel", GetType(String), GetType(ucDialog_DropDownMessage))
    Public Property FreeInputLabel As String
        Get
            Return GetValue(FreeInputLabelProperty)
        End Get
        Set(ByVal value As String)
            SetValue(FreeInputLabelProperty, value)
        End Set
    End Property

    Public Shared FreeInputTextProperty As DependencyProperty = DependencyProperty.Register("FreeInputText", GetType(String), GetType(ucDialog_DropDownMessage))
    ''' <summary>
    ''' FreeInputText is kept separately from SelectedValue and the code here never combines them,
    ''' so a caller reading the outcome has to look at both.
    ''' </summary>
    Public Property FreeInputText As String
        Get
            Return GetValue(FreeInputTextProperty)
        End Get
        Set(ByVal value As String)
            SetValue(FreeInputTextProperty, value)
        End Set
    End Property

    Public Sub New()

        ' The base constructor runs first, then InitializeComponent builds the parts defined in
        ' markup, including btnYes and btnNo that the Handles clauses below attach to.
        MyBase.New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Result is set before Close, so the choice is already stored when the caller resumes after
    ''' the window closes. DirectCast throws InvalidCastException if Parent is some other type, and
    ''' a Nothing parent fails at the Close call.
    ''' </summary>
    Private Sub btnYes_Click(sender As Object, e As RoutedEventArgs) Handles btnYes.Click
        mobj_Result = DialogResult.Yes
        Dim oController As WC_DialogWindow = DirectCast(Me.Parent, WC_DialogWindow)
        oController.Close()
    End Sub

    ''' <summary>
    ''' Works the same way as the Yes handler but records No.
    ''' </summary>
    Private Sub btnNo_Click(sender As Object, e As RoutedEventArgs) Handles btnNo.Click
        mobj_Result = DialogResult.No
        Dim oController As WC_DialogWindow = DirectCast(Me.Parent, WC_DialogWindow)
        oController.Close()
    End Sub

    ''' <summary>
    ''' Records Cancel and closes the parent window in the same way as the other two buttons.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As RoutedEventArgs)
        mobj_Result = DialogResult.Cancel
        Dim oController As WC_DialogWindow = DirectCast(Me.Parent, WC_DialogWindow)
        oController.Close()
    End Sub

End Class
