''' <summary>
''' The profile user controls that frmProfilesMain places on its profile-type and vertical tabs.
''' IProfileUserControl carries the profile shown; IProfileVerticalUserControl adds loading, saving
''' and the dirty check that the form runs over every control of a tab; IProfileTypeUserControl is
''' the one a profile type (Owner, Property, Supplier, ...) implements.
''' </summary>
Public Interface IProfileUserControl
    Property ProfileId() As Integer
End Interface

Public Interface IProfileVerticalUserControl
    Inherits IProfileUserControl

    ''' <summary>Raised when a value the control shows is changed, so that the form can mark itself dirty.</summary>
    Delegate Sub ProfileVerticalUserControlPropertyValueChangedEventHandler(ByVal sender As Object, ByVal e As ProfileVerticalUserControlPropertyValueChangedEventArgs)

    Class ProfileVerticalUserControlPropertyValueChangedEventArgs
        Inherits EventArgs
        Private mstr_PropertyName As String = ""
        Public Sub New()
        End Sub
        Public Sub New(ByVal PropertyName As String)
            mstr_PropertyName = PropertyName
        End Sub
        Public ReadOnly Property PropertyName() As String
            Get
                Return mstr_PropertyName
            End Get
        End Property
    End Class

    Event ProfileVerticalUserControlPropertyValueChanged As ProfileVerticalUserControlPropertyValueChangedEventHandler
    ReadOnly Property IsDirty() As Boolean
    Sub GetData()
    Sub RefreshDependentData()
    Sub Save()
End Interface

Public Interface IProfileTypeUserControl
    Inherits IProfileVerticalUserControl
End Interface
