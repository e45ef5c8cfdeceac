' Reflection and serialization helpers that clone, trim, map or copy objects whose types are known
' only at run time. Cloning round-trips an object through XML via WC_DataStructureBase, or through
' a BinaryFormatter over a memory stream. CompressObject and ConvertObject look up properties by
' name, ignoring case, and write them into an ExpandoObject or into a new instance of another
' type; the collection variants apply them item by item. CopyProperties and its filtered variant
' assign matching, type-compatible public properties onto an existing object. The filtered variant
' uses GetDefaultTypeValue and HasNonComplexDefaultTypeValue to skip values equal to a per-type
' default.
Imports System.IO
Imports System.Reflection
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports WelviNo

Public Class WC_ObjectHelper

    ''' <summary>
    ''' The runtime type of item is passed to both ToXml and FromXml, so the copy is rebuilt as that
    ''' concrete type rather than as Object.
    ''' </summary>
    Public Shared Function CloneObjectAsDeepCopyWithXMLSerialization(item As Object) As Object

        'Xml serialization is limited by IXmlSerializable interface and must implement OverriddenProperties
        'Serialize and Deserialize
        'Source: https://stackoverflow.com/questions/4616421/what-is-the-best-way-to-clone-deep-copy-a-net-generic-object

        Return WC_DataStructureBase.FromXml(WC_DataStructureBase.ToXml(item, item.GetType, Nothing), item.GetType)

    End Function
    Public Shared Function CloneObjectAsDeepCopyWithBinarySerialization(item As Object) As Object
        'Binary Serialization appears to failing on objects when you try to Population from an Interface
        'i.e.  Dim CloneWC_Package = DirectCast(TheClonedObject.Module_DuesAndSubscription, WC_Package)
        'error:  Unable to find assembly 'Belbenix_Products_2, Version=24.5.6999.40385, Culture=neutral, PublicKeyToken=null'.
        Dim result As Object

        ' Serializing and then reading back from position 0 produces a separate object graph; the
        ' Clone-state StreamingContext is handed to any serialization callbacks on the types being
        ' copied.
        Using stream = New MemoryStream()
            ' Use streaming context
            Dim context As StreamingContext = New StreamingContext(StreamingContextStates.Clone)

            ' Serialize the object to stream
            Dim formatter As BinaryFormatter = New BinaryFormatter(Nothing, context)

            ' Serialize
            formatter.Serialize(stream, item)

            ' Rewind the stream and deserialize
            stream.Seek(0, SeekOrigin.Begin)

            ' Create new object
            result = formatter.Deserialize(stream)
        End Using

        Return result

    End Function
    ''' <summary>
    ''' Returns an ExpandoObject seen as a string-keyed dictionary. Only requested names that
    ''' resolve to a public instance property are kept; other names are skipped. With IgnoreCase,
    ''' "firstname" finds FirstName and the key stored is the property's real name. Listing the same
    ''' property twice makes Add throw on the duplicate key.
    ''' </summary>
    Public Shared Function CompressObject(obj As Object, ListOfPropertiesToRetain As List(Of String)) As Object

        Dim expando As IDictionary(Of String, Object) = New System.Dynamic.ExpandoObject()
        Try

            Dim listA As New List(Of PropertyInfo)
            Dim t = obj.GetType()
            Dim flags As Object = (BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
            For Each ListOfProperties In ListOfPropertiesToRetain
                Dim pi As PropertyInfo = t.GetProperty(ListOfProperties, flags)
                If pi IsNot Nothing Then
                    Dim tempValue = Nothing
                    Try
                        tempValue = t.GetProperty(pi.Name, flags).GetValue(obj, Nothing)
                        expando.Add(pi.Name, tempValue)

                    Catch ex As Exception
                        ' A failing getter or duplicate key is rethrown as an Exception whose
                        ' message is prefixed with the method name.
                        Throw New Exception("Error trying to get value from object in CompressObject method.  " & ex.Message)
                    End Try
                End If
            Next

        Catch ex As Exception
            Throw ex
        End Try

        Return expando
    End Function
    ''' <summary>
    ''' Each element is compressed on its own with the same property list, and output order follows
    ''' enumeration order; the first failing element ends the whole call.
    ''' </summary>
    Public Shared Function CompressObjectsInCollection(Collection As IEnumerable, ListOfPropertiesToRetain As List(Of String)) As List(Of Object)

        Dim ResultingList As New List(Of Object)

        Try

            For Each item In Collection
                Dim SingleObject = CompressObject(item, ListOfPropertiesToRetain)
                ResultingList.Add(SingleObject)
            Next

        Catch ex As Exception
            Throw ex
        End Try

        Return ResultingList

    End Function
    ''' <summary>
    ''' CreateInstance with True also accepts a non-public parameterless constructor. Each public
    ''' instance property of the destination type is then filled from a same-named source property,
    ''' matched ignoring case. Destination properties with no counterpart keep their constructor
    ''' values, and nested objects are assigned by reference without conversion.
    ''' </summary>
    Public Shared Function ConvertObject(SourceObject As Object, DestinationObjectType As Type) As Object

        'source: if the property names match
        'https://stackoverflow.com/questions/2746395/generic-object-mapping/2746525#2746525
        'This does an evaluation of the object graph i.e. this object can contain other objects.  How does it convert the embedded objects?

        Dim NewObject As Object = Activator.CreateInstance(DestinationObjectType, True)

        Try

            Dim listA As New List(Of PropertyInfo)
            Dim t = SourceObject.GetType()
            Dim flags As Object = (BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
            For Each pi As PropertyInfo In DestinationObjectType.GetProperties(flags)
                Dim sourcePi As PropertyInfo = t.GetProperty(pi.Name, flags)
                If sourcePi IsNot Nothing Then
                    Dim tempValue = Nothing
                    Try
                        tempValue = t.GetProperty(sourcePi.Name, flags).GetValue(SourceObject, Nothing)
                        ' SetValue throws if the value's type cannot be assigned to the
                        ' destination property or the property has no setter, and this surfaces
                        ' through the catch below.
                        pi.SetValue(NewObject, tempValue, Nothing)
                    Catch ex As Exception
                        Throw New Exception("Error trying to get value from object in ConvertObject method.  " & ex.Message)
                    End Try
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try

        Return NewObject
    End Function
    ''' <summary>
    ''' Unlike ConvertObject, names are matched case-sensitively against an existing destination,
    ''' and each property must pass every filter below before it is assigned.
    ''' </summary>
    Public Shared Sub CopyProperties(source As Object, destination As Object)

        ' If either the source, or destination is null, return
        If source Is Nothing OrElse destination Is Nothing Then
            ' A Nothing source or destination raises an exception, and nothing is copied.
            Throw New Exception("Source or/and Destination Objects are null")
        End If

        ' Getting the Types of the objects
        Dim typeDest As Type = destination.[GetType]()
        Dim typeSrc As Type = source.[GetType]()

        ' Iterate the Properties of the source instance and
        ' populate them from their destination counterparts
        Dim srcProps As PropertyInfo() = typeSrc.GetProperties()
        For Each srcProp As PropertyInfo In srcProps
            If Not srcProp.CanRead Then
                Continue For
            End If

            Dim targetProperty As PropertyInfo = typeDest.GetProperty(srcProp.Name)
            If targetProperty Is Nothing Then
                Continue For
            End If
            If Not targetProperty.CanWrite Then
                Continue For
            End If
            ' CanWrite is also True for a private setter, so this test is what keeps private
            ' setters from being used.
            If targetProperty.GetSetMethod(True) IsNot Nothing AndAlso targetProperty.GetSetMethod(True).IsPrivate Then
                Continue For
            End If
            If (targetProperty.GetSetMethod().Attributes And MethodAttributes.[Static]) <> 0 Then
                Continue For
            End If
            ' Only assignable types are copied; e.g. a String source onto an Object destination
            ' passes, while an Int32 source onto an Int64 destination is skipped.
            If Not targetProperty.PropertyType.IsAssignableFrom(srcProp.PropertyType) Then
                Continue For
            End If

            ' Passed all tests, lets set the value
            targetProperty.SetValue(destination, srcProp.GetValue(source, Nothing), Nothing)

        Next
    End Sub
    ''' <summary>
    ''' Applies the same filters as CopyProperties, then copies a value only if its type is listed
    ''' in GetDefaultTypeValue and the value differs from that default. Properties of any unlisted
    ''' type, including class types other than String, are never copied. This lets a sparse source
    ''' fill a destination without overwriting it with blanks.
    ''' </summary>
    Public Shared Sub CopyPropertieValuesIfTheyAreNotNullOrDefaultValues(source As Object, destination As Object)

        ' If either the source, or destination is null, return
        If source Is Nothing OrElse destination Is Nothing Then
            Throw New Exception("Source or/and Destination Objects are null")
        End If

        ' Getting the Types of the objects
        Dim typeDest As Type = destination.[GetType]()
        Dim typeSrc As Type = source.[GetType]()

        ' Iterate the Properties of the source instance and
        ' populate them from their destination counterparts
        Dim srcProps As PropertyInfo() = typeSrc.GetProperties()
        For Each srcProp As PropertyInfo In srcProps
            If Not srcProp.CanRead Then
                Continue For
            End If

            Dim targetProperty As PropertyInfo = typeDest.GetProperty(srcProp.Name)
            If targetProperty Is Nothing Then
                Continue For
            End If
            If Not targetProperty.CanWrite Then
                Continue For
            End If
            If targetProperty.GetSetMethod(True) IsNot Nothing AndAlso targetProperty.GetSetMethod(True).IsPrivate Then
                Continue For
            End If
            If (targetProperty.GetSetMethod().Attributes And MethodAttributes.[Static]) <> 0 Then
                Continue For
            End If
            If Not targetProperty.PropertyType.IsAssignableFrom(srcProp.PropertyType) Then
                Continue For
            End If

            Dim value = srcProp.GetValue(source, Nothing)
            ' A Nothing value, such as a null String or an empty Nullable, is skipped, and so is
            ' any type for which GetDefaultTypeValue returns Nothing.
            If HasNonComplexDefaultTypeValue(srcProp.PropertyType) = True AndAlso value IsNot Nothing Then
                ' An Int32 of 5 is copied, but 0, a String "", a Boolean False or a DateTime equal
                ' to the fixed date from GetDefaultTypeValue is skipped, leaving the destination's
                ' current value in place.
                If value <> GetDefaultTypeValue(srcProp.PropertyType) Then

                    ' Passed all tests, lets set the value
                    targetProperty.SetValue(destination, srcProp.GetValue(source, Nothing), Nothing)

                End If
            End If

        Next
    End Sub
    ''' <summary>
    ''' ConvertObject is applied to each item in enumeration order; the first item that fails stops
    ''' the loop and its exception propagates.
    ''' </summary>
    Public Shared Function ConvertObjectsInCollection(Collection As IEnumerable, DestinationObjectType As Type) As List(Of Object)

        Dim ResultingList As New List(Of Object)

        Try

            For Each item In Collection
                Dim SingleObject = ConvertObject(item, DestinationObjectType)
                ResultingList.Add(SingleObject)
            Next

        Catch ex As Exception
            Throw ex
        End Try

        Return ResultingList

    End Function
    ''' <summary>
    ''' Takes an instance, not a Type. A String gives ""; any other value gives a new instance of
    ''' its runtime type from its parameterless constructor, so a value type yields zero (e.g. 7
    ''' gives 0). A Nothing argument fails at GetType.
    ''' </summary>
    Public Shared Function DefaultValue(ObjType As Object) As Object
        'https://stackoverflow.com/questions/3685265/get-default-value-for-a-type
        Dim Result As Object
        If TypeOf ObjType Is String Then
            Result = ""
        Else
            Result = Activator.CreateInstance(ObjType.GetType)
        End If
        Return Result
    End Function
    Public Shared Function GetDefaultTypeValue(type As Type) As Object

        Dim Result As Object = Nothing

        ' Matches on the uppercased Type.ToString name; e.g. GetType(Integer?) yields
        ' "System.Nullable`1[System.Int32]", which hits the Nullable Int32 case below. Numeric
        ' cases give zero, Boolean gives False, String gives "" and the date cases give one fixed
        ' DateTime.
        Select Case type.ToString.ToUpper

            Case "SYSTEM.BOOLEAN"
                Result = False

            Case "SYSTEM.DOUBLE"
                Result = CType(0, Double)

            Case "SYSTEM.INT32"
                Result = CType(0, Int32)

            Case "SYSTEM.INT64"
                Result = CType(0, Int32)

            Case "SYSTEM.DECIMAL"
                Result = CType(0, Decimal)

            Case "SYSTEM.INTEGER"
                Result = CType(0, Integer)

            Case "SYSTEM.INT16"
                Result = CType(0, Int32)

            Case "SYSTEM.INT8"
                Result = CType(0, Int32)

            Case "SYSTEM.DATETIME"
                Result = CType(New DateTime(1900, 1, 1), DateTime)

            Case "SYSTEM.DATE"
                Result = CType(New DateTime(1900, 1, 1), DateTime)

            Case "SYSTEM.STRING"
                Result = CType("", String)

            Case "SYSTEM.NULLABLE`1[SYSTEM.BOOLEAN]"
                Result = CType(False, Boolean?)

            Case "SYSTEM.NULLABLE`1[SYSTEM.DOUBLE]"
                Result = CType(0, Double?)

            Case "SYSTEM.NULLABLE`1[SYSTEM.INT32]"
                Result = CType(0, Int32?)

            Case "SYSTEM.NULLABLE`1[SYSTEM.INT64]"
                Result = CType(0, Int64?)

            Case "SYSTEM.NULLABLE`1[SYSTEM.DECIMAL]"
                Result = CType(0, Decimal?)

            Case "SYSTEM.NULLABLE`1[SYSTEM.INTEGER]"
                Result = CType(0, Integer?)

            Case "SYSTEM.NULLABLE`1[SYSTEM.INT16]"
                Result = CType(0, Int16?)

            Case "SYSTEM.NULLABLE`1[SYSTEM.INT8]"
                Result = CType(0, Integer?)

            Case "SYSTEM.NULLABLE`1[SYSTEM.DATETIME]"
                Result = CType(New DateTime(1900, 1, 1), DateTime?)

            Case "SYSTEM.NULLABLE`1[SYSTEM.DATE]"
                Result = CType(New DateTime(1900, 1, 1), DateTime?)

            Case Else
                ' Any unlisted type name lands here, and this Nothing is what
                ' HasNonComplexDefaultTypeValue reads as having no simple default.
                Result = Nothing

        End Select

        Return Result

    End Function
    ''' <summary>
    ''' Returns True exactly when GetDefaultTypeValue recognises the type; e.g. System.String gives
    ''' True, while List(Of String) gives False.
    ''' </summary>
    Public Shared Function HasNonComplexDefaultTypeValue(type As Type) As Boolean
        Dim Result As Boolean

        Dim o As Object = GetDefaultTypeValue(type)
        If o Is Nothing Then
            Result = False
        Else
            Result = True
        End If

        Return Result
    End Function
End Class
