''' <summary>
''' Wraps one value of any type, starting as Nothing. The second constructor runs the first, then
''' assigns through the property, so the Value change notification is raised.
''' </summary>
Public Class WC_Value
    Inherits WC_DataStructureBase

#Region " Properties "

    Public Property Value() As Object
        Get
            Return mobj_Value
        End Get
        Set(ByVal value As Object)
            mobj_Value = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Value"))
        End Set
    End Property
    Private mobj_Value As Object = Nothing

#End Region

#Region " Constructors "

    Public Sub New()
        MyBase.new()
    End Sub

    Public Sub New(Value As Object)
        Me.New()
        Me.Value = Value
    End Sub

#End Region

End Class
