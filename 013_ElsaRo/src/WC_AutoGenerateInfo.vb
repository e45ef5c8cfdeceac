' Holds one auto-generation warning for binding: its message text, profile, error ID, warning
' reason, and lists of invoice numbers and billing IDs. Each setter raises PropertyChanged with
' the affected name, and the billing view model scans many of these records to build its text,
' button flags and ID lists. A DEBUG-only helper checks a property name against the object's real
' properties and either throws or fails an assertion depending on an overridable flag.
Option Explicit On
Option Strict Off

Public Class WC_AutoGenerateInfo
    Implements System.ComponentModel.INotifyPropertyChanged
    Private mstr_MessageText As String = String.Empty
    Private mint_ProfileID As Integer = 0
    ''' <summary>
    ''' Both lists start empty rather than Nothing, so HasInvoiceNums and the view model's Count
    ''' checks work before anything is assigned.
    ''' </summary>
    Private mlst_InvoiceNums As New List(Of Integer)
    Private mlst_BillingIDs As New List(Of Integer)
    Private mint_ErrorMsgID As Integer
    Private mbol_BillProfileManually As Boolean = False

    ''' <summary>
    ''' maps to the criteria field in tblAutoGenerateInvoices
    ''' </summary>
    Private mobj_WarningReason As WC_AutoGenerateInvoicesViewModel.AutoGenerateWarningReason

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Both overloads raise the event with Me as sender; this one takes ready-made arguments, the
    ''' next builds them from a name.
    ''' </summary>
    Protected Overridable Sub OnPropertyChanged(ByVal e As System.ComponentModel.PropertyChangedEventArgs)
        RaiseEvent PropertyChanged(Me, e)
    End Sub

    Protected Overridable Sub OnPropertyChanged(ByVal PropertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(PropertyName))
    End Sub
    ''' <summary>
    ''' Lets outside code raise a notification, for example after changing a list's contents in
    ''' place, which no setter can detect.
    ''' </summary>
    Public Sub RaisePropertyChangedEvent(ByVal PropertyName As String)
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs(PropertyName))
    End Sub


    ''' <summary>
    ''' maps to the errmsgid field in tblAutoGenerateInvoices
    ''' </summary>
    Public Property ErrorMsgID() As Integer
        Get
            Return mint_ErrorMsgID
        End Get
        Set(ByVal value As Integer)
            mint_ErrorMsgID = value
            OnPropertyChanged("ErrMsgID")
        End Set
    End Property
    ''' <summary>
    ''' maps to tblAutoGenerateInvoices profileid field
    ''' </summary>
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
            OnPropertyChanged("ProfileID")

        End Set
    End Property
    ''' <summary>
    ''' This is the pop up that displays under Warnings after an autogeneration
    ''' </summary>
    Public Property MessageText() As String
        Get
            Return mstr_MessageText
        End Get
        Set(ByVal value As String)
            mstr_MessageText = value
            OnPropertyChanged("MessageText")
        End Set
    End Property
    Public Property BillingIDs() As List(Of Integer)
        Get
            Return mlst_BillingIDs
        End Get
        Set(ByVal value As List(Of Integer))
            ' Only replacing the list raises a notification; Add or Remove on the returned List(Of
            ' Integer) raises nothing.
            mlst_BillingIDs = value
            OnPropertyChanged("BillingIDs")
        End Set
    End Property

    Public Property InvoiceNums() As List(Of Integer)
        Get
            Return mlst_InvoiceNums
        End Get
        Set(ByVal value As List(Of Integer))
            mlst_InvoiceNums = value
            OnPropertyChanged("InvoiceNums")
            ' HasInvoiceNums is derived from this list, so its notification is sent alongside.
            OnPropertyChanged("HasInvoiceNums")
        End Set
    End Property
    Public ReadOnly Property HasInvoiceNums As Boolean
        Get
            ' True when the list holds at least one number.
            Return mlst_InvoiceNums.Count > 0
        End Get
    End Property

    Public Property WarningReason() As WC_AutoGenerateInvoicesViewModel.AutoGenerateWarningReason
        Get
            Return mobj_WarningReason
        End Get
        Set(ByVal value As WC_AutoGenerateInvoicesViewModel.AutoGenerateWarningReason)
            mobj_WarningReason = value
            OnPropertyChanged("WarningReason")
        End Set
    End Property

#Region "IValidatableObject Members"

    ''' <summary>
    ''' Warns the developer if this object does not have
    ''' a public property with the specified name. This
    ''' method does not exist in a Release build.
    ''' </summary>
    <Diagnostics.Conditional("DEBUG"), Diagnostics.DebuggerStepThrough()> _
    Public Sub VerifyPropertyName(ByVal propertyName As String)
        ' Verify that the property name matches a real,
        ' public, instance property on this object.
        If System.ComponentModel.TypeDescriptor.GetProperties(Me)(propertyName) Is Nothing Then
            Dim msg As String = "Invalid property name: " & propertyName

            ' The flag defaults to False, so an unknown name triggers Debug.Fail unless a subclass
            ' overrides the property to return True.
            If Me.ThrowOnInvalidPropertyName Then
                Throw New Exception(msg)
            Else
                Debug.Fail(msg)
            End If
        End If
    End Sub

    ''' <summary>
    ''' [Boolean] is the same type as Boolean; the brackets only escape the keyword.
    ''' </summary>
    Private privateThrowOnInvalidPropertyName As [Boolean]

    Protected Overridable Property ThrowOnInvalidPropertyName() As [Boolean]
        Get
            Return privateThrowOnInvalidPropertyName
        End Get
        Set(ByVal value As [Boolean])
            privateThrowOnInvalidPropertyName = value
        End Set
    End Property

#End Region

End Class
