''' <summary>
''' Stores named values in a string-keyed dictionary and exposes them through late-bound member
''' access and a default indexer, so rows with varying columns can be handled as objects. Dynamic
''' gets and sets lowercase the member name, while the indexer and Items use keys exactly as given,
''' and the dictionary matches keys case-sensitively. The shared pivot builder fills a new instance
''' with default-valued columns drawn from a collection, and PropertyTotals sums its numeric
''' entries.
''' </summary>
Public Class WC_DynamicObject
    Inherits System.Dynamic.DynamicObject

    Private mobj_Dictionary As Dictionary(Of String, Object)
    Private mlst_PivotedProperties As List(Of String)

    Public Sub New()
        mobj_Dictionary = New Dictionary(Of String, Object)
        mlst_PivotedProperties = New List(Of String)
    End Sub

    Public ReadOnly Property PropertyCount() As Integer
        Get
            Return mobj_Dictionary.Count
        End Get
    End Property

    Public ReadOnly Property Items() As Dictionary(Of String, Object)
        Get
            Return mobj_Dictionary
        End Get
    End Property

    ''' <summary>
    ''' Copies the keys into a new list, so callers may change the dictionary while looping over the
    ''' result.
    ''' </summary>
    Function GetMembers() As List(Of String)

        Dim lst_Output As New List(Of String)

        For Each key As String In mobj_Dictionary.Keys
            lst_Output.Add(key)
        Next

        Return lst_Output

    End Function

    Default Property PropertyValues(ByVal PropertyName As String) As Object
        Get
            ' An absent key throws KeyNotFoundException; the setter adds or overwrites.
            Return mobj_Dictionary(PropertyName)
        End Get
        Set(value As Object)
            mobj_Dictionary(PropertyName) = value
        End Set
    End Property

    Property PivotedProperties() As List(Of String)
        Get
            Return mlst_PivotedProperties
        End Get
        Set(value As List(Of String))
            mlst_PivotedProperties = value
        End Set
    End Property

    Public Overrides Function TryGetMember(ByVal binder As System.Dynamic.GetMemberBinder, ByRef result As Object) As Boolean
        ' Because of lowercasing, obj.Total and obj.total reach the same entry, but an entry added
        ' through the indexer as "Total" is not found here.
        Dim str_Name As String = binder.Name.ToLower()
        Return mobj_Dictionary.TryGetValue(str_Name, result)
    End Function

    Public Overrides Function TrySetMember(ByVal binder As System.Dynamic.SetMemberBinder, ByVal value As Object) As Boolean
        mobj_Dictionary(binder.Name.ToLower()) = value
        Return True
    End Function

    ''' <summary>
    ''' Builds one column per distinct value of the pivot property, plus the segment column. Rows
    ''' {Region="N", Month="Jan"} and {Region="S", Month="Feb"}, pivoted on Month and segmented by
    ''' Region, give the keys Region, Jan and Feb, and later duplicates are skipped.
    ''' </summary>
    Public Shared Function CreatePivotDynamicObjectFromCollection(ByVal PivotSegmentPropertyName As String, ByVal PivotPropertyName As String, ByVal PivotValueType As System.Type, ByVal Collection As IEnumerable) As WC_DynamicObject

        Dim obj_Output As New WC_DynamicObject

        For Each obj_Item As Object In Collection
            Dim arr_Properties As System.Reflection.PropertyInfo() = obj_Item.GetType().GetProperties(System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
            For Each obj_Property As System.Reflection.PropertyInfo In arr_Properties
                Dim bln_Include As Boolean = False
                Dim obj_Value As Object = Nothing
                Dim str_Name As String = ""

                obj_Value = obj_Property.GetValue(obj_Item, Nothing)
                str_Name = obj_Property.Name

                If obj_Value Is Nothing Then obj_Value = WC_DataStructureBase.GetObjectDefaultValue(obj_Property.PropertyType)

                ' Names match case-insensitively after trimming. The matched value's text becomes
                ' the key, and PivotValueType sets the type of the stored default.
                If obj_Property.Name.ToLower().Trim() = PivotPropertyName.ToLower().Trim() Then
                    bln_Include = True
                    str_Name = obj_Value.ToString()
                    obj_Value = WC_DataStructureBase.GetObjectDefaultValue(PivotValueType)
                Else
                    If str_Name.ToLower().Trim() = PivotSegmentPropertyName.ToLower().Trim() Then bln_Include = True
                End If

                If bln_Include Then
                    If Not obj_Output.Items.ContainsKey(str_Name) Then obj_Output.Items.Add(str_Name, WC_DataStructureBase.GetObjectDefaultValue(obj_Value.GetType()))
                End If
            Next
        Next

        Return obj_Output

    End Function

    Public ReadOnly Property PropertyTotals() As Double
        Get
            Dim dbl_Total As Double = 0

            For Each str_Key As String In GetMembers()
                ' Only Double and Integer values count, so {a=2, b=1.5, c="x"} gives 3.5.
                If TypeOf Me(str_Key) Is Double Or TypeOf Me(str_Key) Is Integer Then dbl_Total = CDbl(dbl_Total + Me(str_Key))
            Next

            Return dbl_Total
        End Get
    End Property

End Class
