''' <summary>
''' Wraps one string in a WC_DataStructureBase object that raises a Value change notification on
''' each assignment; ToString returns the wrapped text.
''' </summary>
Public Class WC_StringValue
    Inherits WC_DataStructureBase

#Region " Properties "

    Public Property Value() As String
        Get
            Return mobj_Value
        End Get
        Set(ByVal value As String)
            mobj_Value = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Value"))
        End Set
    End Property
    Private mobj_Value As String = ""

#End Region

#Region " Constructors "

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal Value As String)
        Me.New()
        Me.Value = Value
    End Sub

#End Region

#Region " Subs "

    Public Overrides Function ToString() As String
        ' Value starts as an empty string, but if it is set to Nothing, this call throws a
        ' NullReferenceException.
        Return Value.ToString
    End Function

#End Region

End Class
