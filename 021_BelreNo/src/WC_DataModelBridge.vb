Imports System.Reflection

''' <summary>
''' 014 (WelviNo) and 006 (TeltaTia) each hold a data model with the same class and property names.
''' Where a 006 class that 021 uses (WC_Invoice, WC_DataQuery, WC_Listing...) holds 006 copies of 014
''' classes (line items, payments, fields...), this copies an object of one model into the class of
''' the same name in the other: property by property by name, enums by value, lists item by item.
''' </summary>
Public NotInheritable Class WC_DataModelBridge

    Private Sub New()
    End Sub

    Public Shared Function ConvertTo(Of T As New)(ByVal Source As Object) As T
        If Source Is Nothing Then Return Nothing
        If TypeOf Source Is T Then Return CType(Source, T)
        Return CType(ConvertValue(Source, GetType(T), New List(Of KeyValuePair(Of Object, Object))), T)
    End Function

    Public Shared Function ConvertListTo(Of T As New)(ByVal Source As IEnumerable) As List(Of T)
        If Source Is Nothing Then Return Nothing
        Return CType(ConvertValue(Source, GetType(List(Of T)), New List(Of KeyValuePair(Of Object, Object))), List(Of T))
    End Function

    ''' <param name="Converted">objects already copied in this call, so that a back-reference (a payment's line item) is not copied again</param>
    ''' <param name="Existing">the list the target object already holds in that property (made by its own constructor): filled
    ''' in place rather than a new one made by reflection, which Mono cannot do for a collection type with WPF members</param>
    Private Shared Function ConvertValue(ByVal Value As Object, ByVal TargetType As Type, ByVal Converted As List(Of KeyValuePair(Of Object, Object)), Optional ByVal Existing As Object = Nothing) As Object
        If Value Is Nothing OrElse TargetType.IsAssignableFrom(Value.GetType()) Then Return Value
        If TargetType.IsEnum Then Return [Enum].ToObject(TargetType, Convert.ToInt64(Value))
        ' An interface or abstract type can't be made here; such a property is left as it is.
        If TargetType.IsInterface OrElse TargetType.IsAbstract Then Return Nothing
        If TypeOf Value Is IEnumerable AndAlso Not TypeOf Value Is String AndAlso GetType(IList).IsAssignableFrom(TargetType) Then
            Dim objList As IList = TryCast(Existing, IList)
            If objList IsNot Nothing AndAlso TargetType.IsInstanceOfType(objList) AndAlso Not objList.IsReadOnly AndAlso Not objList.IsFixedSize Then
                objList.Clear()
            Else
                objList = CType(Activator.CreateInstance(TargetType), IList)
            End If
            Dim objItemType As Type = If(TargetType.IsGenericType, TargetType.GetGenericArguments()(0), GetType(Object))
            For Each objItem As Object In CType(Value, IEnumerable)
                objList.Add(ConvertValue(objItem, objItemType, Converted))
            Next
            Return objList
        End If
        If TargetType.IsPrimitive OrElse TargetType Is GetType(String) OrElse TargetType Is GetType(Decimal) OrElse TargetType Is GetType(Date) Then
            Return Convert.ChangeType(Value, TargetType)
        End If
        For Each objPair As KeyValuePair(Of Object, Object) In Converted
            If Object.ReferenceEquals(objPair.Key, Value) AndAlso TargetType.IsInstanceOfType(objPair.Value) Then Return objPair.Value
        Next
        Dim objTarget As Object = Activator.CreateInstance(TargetType)
        Converted.Add(New KeyValuePair(Of Object, Object)(Value, objTarget))
        For Each objTargetProperty As PropertyInfo In TargetType.GetProperties(BindingFlags.Public Or BindingFlags.Instance)
            If Not objTargetProperty.CanWrite OrElse objTargetProperty.GetIndexParameters().Length > 0 Then Continue For
            Dim objSourceProperty As PropertyInfo = Value.GetType().GetProperty(objTargetProperty.Name, BindingFlags.Public Or BindingFlags.Instance)
            If objSourceProperty Is Nothing OrElse Not objSourceProperty.CanRead OrElse objSourceProperty.GetIndexParameters().Length > 0 Then Continue For
            Dim objExisting As Object = If(objTargetProperty.CanRead AndAlso GetType(IList).IsAssignableFrom(objTargetProperty.PropertyType), objTargetProperty.GetValue(objTarget, Nothing), Nothing)
            objTargetProperty.SetValue(objTarget, ConvertValue(objSourceProperty.GetValue(Value, Nothing), objTargetProperty.PropertyType, Converted, objExisting), Nothing)
        Next
        Return objTarget
    End Function

End Class
