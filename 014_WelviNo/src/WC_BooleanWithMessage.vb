' A result object that pairs a Boolean outcome with a message, a list of integer IDs and an
' arbitrary return object. Value, Message and IDs raise change notification through the base
' class's OnPropertyChanged, but ReturnObject does not. The inherited collection state is
' redeclared only so the XML and JSON serializers skip it; reads and writes still reach the base
' value.
Imports System.Xml.Serialization
Imports Newtonsoft.Json

Public Class WC_BooleanWithMessage
    Inherits WC_DataStructureBase

    <XmlIgnore()>
    <JsonIgnore>
    Public Overloads Property ObjectCollectionState As WC_ObjectCollectionState
        Get
            Return MyBase.ObjectCollectionState
        End Get
        Set(ByVal value As WC_ObjectCollectionState)
            MyBase.ObjectCollectionState = value
        End Set
    End Property

    Private mbol_Value As Boolean = False
    Public Property Value() As Boolean
        Get
            Return mbol_Value
        End Get
        Set(ByVal value As Boolean)
            mbol_Value = value
            OnPropertyChanged("Value")
        End Set
    End Property

    Private mstr_Message As String = ""
    Public Property Message() As String
        Get
            Return mstr_Message
        End Get
        Set(ByVal value As String)
            mstr_Message = value
            OnPropertyChanged("Message")
        End Set
    End Property

    ''' <summary>
    ''' Starts as an empty list, so callers can add IDs without a null check. The setter replaces
    ''' the whole list reference, and it accepts Nothing.
    ''' </summary>
    Private mlst_IDs As List(Of Integer) = New List(Of Integer)
    Public Property IDs() As List(Of Integer)
        Get
            Return mlst_IDs
        End Get
        Set(ByVal value As List(Of Integer))
            mlst_IDs = value
            OnPropertyChanged("IDs")
        End Set
    End Property

    Private mobj_ReturnObject As Object = Nothing
    ''' <summary>
    ''' Unlike the other properties, this setter raises no change notification, so bound listeners
    ''' never see it change.
    ''' </summary>
    Public Property ReturnObject() As Object
        Get
            Return mobj_ReturnObject
        End Get
        Set(ByVal value As Object)
            mobj_ReturnObject = value
        End Set
    End Property

End Class
