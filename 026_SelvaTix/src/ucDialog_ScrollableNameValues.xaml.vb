' Shows a subject line and a two-column list of WC_NameValue items, with either an OK button or a
' Yes/No pair, and returns the choice through the parent WC_DialogWindow's DialogResult. Callers
' fill ButtonType, Subject, NameValues and the two column header texts first. The LoadedInitally
' handler then sets button visibility, writes the subject, binds the list and titles both grid
' columns. OK and Yes set DialogResult to True and No sets it to False, and each of them closes
' the parent window.
Imports BelreNo
Imports MinoFen
Imports WelviNo
Imports BeltaNo
Imports Telerik.Windows.Controls

Partial Public Class ucDialog_ScrollableNameValues
    Inherits WC_UserControl


    ' Constructor
    Public Sub New()


        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


#Region " Enums "
    Public Enum ucDialog_ScrollableNameValuesButtonType
        OK
        YesNo
    End Enum

#End Region

#Region " Variables - Public "

    ''' <summary>
    ''' Defaults to OK, giving the single-button layout unless the caller asks for YesNo.
    ''' </summary>
    Dim mobj_ButtonType As ucDialog_ScrollableNameValuesButtonType = ucDialog_ScrollableNameValuesButtonType.OK
    Dim mstr_Subject As String = ""
    ''' <summary>
    ''' Starts as an empty list, so the grid binds to zero rows rather than to Nothing when no items
    ''' are supplied.
    ''' </summary>
    Dim mlst_NameValues As New List(Of WC_NameValue)
    Dim mstr_NameColumnHeader As String = ""
    Dim mstr_ValueColumnHeader As String = ""


#End Region

#Region " Properties - Public "

    Public Property ButtonType As ucDialog_ScrollableNameValuesButtonType
        Get
            Return mobj_ButtonType
        End Get
        Set(ByVal Value As ucDialog_ScrollableNameValuesButtonType)
            mobj_ButtonType = Value
        End Set
    End Property

    Public Property Subject As String
        Get
            Return mstr_Subject
        End Get
        Set(ByVal Value As String)
            mstr_Subject = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the live list, so a caller may Add items to it instead of assigning a new
    ''' one. Items added after loading do not appear, because a List(Of T) raises no change
    ''' notifications for the bound grid.
    ''' </summary>
    Public Property NameValues As List(Of WC_NameValue)
        Get
            Return mlst_NameValues
        End Get
        Set(value As List(Of WC_NameValue))
            mlst_NameValues = value
        End Set
    End Property

    Public Property NameColumnHeader() As String
        Get
            Return mstr_NameColumnHeader
        End Get
        Set(value As String)
            mstr_NameColumnHeader = value
        End Set
    End Property

    Public Property ValueColumnHeader() As String
        Get
            Return mstr_ValueColumnHeader
        End Get
        Set(value As String)
            mstr_ValueColumnHeader = value
        End Set
    End Property

#End Region


#Region " Functions / Subs - Private "

    Private Sub UserControl_Loaded(sender As Object, e As RoutedEventArgs) Handles MyBase.LoadedInitally


        ' Any value other than OK shows Yes and No. Hidden keeps the layout space of the buttons
        ' that are not shown.
        If mobj_ButtonType = ucDialog_ScrollableNameValuesButtonType.OK Then
            btnOK.Visibility = Windows.Visibility.Visible
            btnYes.Visibility = Windows.Visibility.Hidden
            btnNo.Visibility = Windows.Visibility.Hidden
        Else
            btnOK.Visibility = Windows.Visibility.Hidden
            btnYes.Visibility = Windows.Visibility.Visible
            btnNo.Visibility = Windows.Visibility.Visible
        End If

        txtblkSubject.Text = mstr_Subject


        ' The ItemsSource takes the list reference, so the grid reads the same list object that
        ' the NameValues property exposes.
        lstNameValues.ItemsSource = mlst_NameValues
        ' lstNameValues.View must be a GridView with at least two columns defined in the markup.
        ' Column 0 gets the name header and column 1 gets the value header, and an empty string
        ' leaves that title blank.
        CType(lstNameValues.View, System.Windows.Controls.GridView).Columns(0).Header = mstr_NameColumnHeader
        CType(lstNameValues.View, System.Windows.Controls.GridView).Columns(1).Header = mstr_ValueColumnHeader

    End Sub


#End Region


#Region " Functions / Subs - Event "

    Private Sub btnOK_Click(sender As Object, e As RoutedEventArgs) Handles btnOK.Click
        ' Me.Parent must be a WC_DialogWindow. DialogResult is set before Close so the caller
        ' receives True.
        CType(Me.Parent, WC_DialogWindow).DialogResult = True
        CType(Me.Parent, WC_DialogWindow).Close()
    End Sub

    Private Sub btnYes_Click(sender As Object, e As RoutedEventArgs) Handles btnYes.Click
        CType(Me.Parent, WC_DialogWindow).DialogResult = True
        CType(Me.Parent, WC_DialogWindow).Close()
    End Sub

    Private Sub btnNo_Click(sender As Object, e As RoutedEventArgs) Handles btnNo.Click
        ' False marks the refusal that the Yes/No layout offers.
        CType(Me.Parent, WC_DialogWindow).DialogResult = False
        CType(Me.Parent, WC_DialogWindow).Close()
    End Sub


#End Region

End Class
