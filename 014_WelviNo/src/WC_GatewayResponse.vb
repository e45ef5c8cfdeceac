' A result envelope for a gateway call: an error flag, message text and the raw response text. Its
' properties raise no change notification. The inherited collection state is redeclared only to
' keep it out of XML and JSON output, while reads and writes still reach the base value.
Imports System.Xml.Serialization
Imports Newtonsoft.Json

Public Class WC_GatewayResponse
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

    ''' <summary>
    ''' Defaults to False, so a new response reads as successful until HasError is set.
    ''' </summary>
    Private mbol_HasError As Boolean = False
    Public Property HasError As Boolean
        Get
            Return mbol_HasError
        End Get
        Set(value As Boolean)
            mbol_HasError = value
        End Set
    End Property

    Private mstr_Message As String = ""
    Public Property Message As String
        Get
            Return mstr_Message
        End Get
        Set(value As String)
            mstr_Message = value
        End Set
    End Property

    ''' <summary>
    ''' Response and Message both start as empty strings, never Nothing, so callers can concatenate
    ''' or compare them without a null check.
    ''' </summary>
    Private mstr_Response As String = ""
    Public Property Response As String
        Get
            Return mstr_Response
        End Get
        Set(value As String)
            mstr_Response = value
        End Set
    End Property

End Class
