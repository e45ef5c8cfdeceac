''' <summary>
''' Holds one named property with its runtime type and value as a serializable record; fields start
''' as an empty name and Nothing, and the accessors only read and write them.
''' </summary>
<Serializable>
Public Class WC_DataStructureProperty

    ''' <summary>
    ''' XmlSerializer needs this public parameterless constructor to rebuild instances.
    ''' </summary>
    Public Sub New()

    End Sub

    Private mstr_PropertyName As String = ""
    Private mobj_PropertyType As Type
    Private mobj_PropertyValue As Object = Nothing

    Public Property PropertyName As String
        Get
            Return mstr_PropertyName
        End Get
        Set(value As String)
            mstr_PropertyName = value
        End Set
    End Property

    ''' <summary>
    ''' XmlSerializer cannot write System.Type, so after an XML round-trip only the name and value
    ''' come back, with the type left as Nothing.
    ''' </summary>
    <XmlIgnore>
    Public Property PropertyType As Type
        Get
            Return mobj_PropertyType
        End Get
        Set(value As Type)
            mobj_PropertyType = value
        End Set
    End Property

    Public Property PropertyValue As Object
        Get
            Return mobj_PropertyValue
        End Get
        Set(value As Object)
            mobj_PropertyValue = value
        End Set
    End Property

End Class
