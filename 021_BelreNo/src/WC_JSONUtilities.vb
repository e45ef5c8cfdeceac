Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

''' <summary>
''' JSON text to and from objects, with Newtonsoft.Json.
''' </summary>
Public Class WC_JSONUtilities

    Private Sub New()
    End Sub

    ''' <summary>
    ''' The object as JSON text.
    ''' </summary>
    Public Shared Function GetJSON(ByVal Obj As Object) As String
        Return JsonConvert.SerializeObject(Obj)
    End Function

    ''' <summary>
    ''' A JSON object with one member per name, in list order (a later name replaces an earlier
    ''' one of the same name).
    ''' </summary>
    Public Shared Function GetJSONStringFromNameValues(ByVal NameValues As List(Of WelviNo.WC_NameValue)) As String
        Dim obj As New JObject
        For Each nv As WelviNo.WC_NameValue In NameValues
            obj(nv.Name) = If(nv.Value Is Nothing, JValue.CreateNull, JToken.FromObject(nv.Value))
        Next
        Return obj.ToString(Formatting.None)
    End Function

    ''' <summary>
    ''' The JSON text read as an object. With ThrowExceptions False, text that is not a JSON object
    ''' gives Nothing instead of an exception.
    ''' </summary>
    Public Shared Function GetObject(ByVal JSON As String, ByVal ThrowExceptions As Boolean) As JObject
        Try
            Return JObject.Parse(JSON)
        Catch ex As JsonException
            If ThrowExceptions Then Throw
            Return Nothing
        End Try
    End Function

    Public Shared Function GetObject(Of T)(ByVal JSON As String) As T
        Return JsonConvert.DeserializeObject(Of T)(JSON)
    End Function

    ''' <summary>
    ''' Sets the object's properties that the JSON names; the others keep their values. The same
    ''' object is returned.
    ''' </summary>
    Public Shared Function SetObjectPropertyValuesIfTheyExist(Of T)(ByVal JSON As String, ByVal Obj As T) As T
        If JSON IsNot Nothing AndAlso JSON.Trim <> "" AndAlso Obj IsNot Nothing Then
            JsonConvert.PopulateObject(JSON, Obj, New JsonSerializerSettings With {.MissingMemberHandling = MissingMemberHandling.Ignore})
        End If
        Return Obj
    End Function

End Class
