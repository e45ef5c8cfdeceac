Imports System.ComponentModel
Imports System.Dynamic
Imports System.Reflection
Imports System.Collections.Generic
Imports System.Linq


''' <summary>
''' Property bag keyed by name. Dynamic member access lower-cases the name, but Item and Items use
''' keys exactly as given, and the dictionary compares case-sensitively. A key stored as "Total"
''' through Item is not found by a dynamic read of Total.
''' </summary>
Public Class WC_DynamicObject : Inherits DynamicObject

    Public Sub New()
    End Sub
    Private mobj_Dictionary As New Dictionary(Of String, Object)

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

    Public Function GetMembers() As List(Of String)
        Dim lst_Members As New List(Of String)()
        For Each strKey As String In mobj_Dictionary.Keys
            lst_Members.Add(strKey)
        Next
        Return lst_Members
    End Function

    ''' <summary>
    ''' Return the value associated with PropertyName stored in the object
    ''' </summary>
    ''' <param name="PropertyName">The property Name</param>
    ''' <value>The object we want to associate with the property name to</value>
    Default Public Overloads Property Item(ByVal PropertyName As String) As Object
        Get
            ' Reading a missing key throws KeyNotFoundException, while setting one adds or
            ' overwrites it.
            Return mobj_Dictionary(PropertyName)
        End Get
        Set(ByVal value As Object)
            mobj_Dictionary(PropertyName) = value
        End Set
    End Property

    ''' <summary>
    ''' list of property names that are managed as dynamic properties
    ''' </summary>
    Private mlst_PivotedProperties As List(Of String) = New List(Of String)

    Public Property PivotedProperties() As List(Of String)
        Get
            Return mlst_PivotedProperties
        End Get
        Set(ByVal value As List(Of String))
            mlst_PivotedProperties = value
        End Set
    End Property

    ''' <summary>
    ''' Returns False for an unknown name, so a dynamic read of a member never set fails rather than
    ''' yielding Nothing.
    ''' </summary>
    Public Overrides Function TryGetMember(ByVal binder As System.Dynamic.GetMemberBinder, ByRef result As Object) As Boolean
        Dim name As String = binder.Name.ToLower()
        Return mobj_Dictionary.TryGetValue(name, result)
    End Function

    ''' <summary>
    ''' Always succeeds, so any member name can be created by assignment.
    ''' </summary>
    Public Overrides Function TrySetMember(ByVal binder As System.Dynamic.SetMemberBinder, ByVal value As Object) As Boolean
        mobj_Dictionary(binder.Name.ToLower()) = value
        Return True
    End Function

    ''' <summary>
    ''' create the dynamic object
    ''' </summary>
    ''' <param name="PivotSegmentPropertyName">The name of the property that defines which group of the pivot columns belongs to. Note: this will be a property name, not a value of the property of the pivot segment property in the Collection</param>
    ''' <param name="PivotPropertyName">the property name of the column that should be used in non repeating columns. Note: this is a proprety name and not a value of the pivot page property.</param>
    ''' <param name="Collection">Collection to convert</param>
    ''' <param name="PivotValueType">Value type to initiate the pivot columns with.</param>
    Public Shared Function CreatePivotDynamicObjectFromCollection(ByVal PivotSegmentPropertyName As String, ByVal PivotPropertyName As String, ByVal PivotValueType As System.Type, ByVal Collection As IEnumerable) As WC_DynamicObject
        ' Collection and both property names must not be Nothing. An empty collection returns an
        ' object with no entries.
        Dim objddo As WC_DynamicObject = New WC_DynamicObject

        For Each objItem As Object In Collection

            'map non pivot coloumns
            For Each pi As System.Reflection.PropertyInfo In objItem.GetType.GetProperties(BindingFlags.Instance Or BindingFlags.Public)

                Dim blnIsPivotColumn As Boolean = False
                Dim objValue As Object = Nothing
                Dim strPropertyName As String = ""

                objValue = pi.GetValue(objItem, Nothing)
                strPropertyName = pi.Name
                If objValue Is Nothing Then
                    objValue = WC_DataStructureBase.GetObjectDefaultValue(pi.PropertyType)
                End If

                ' Names are compared trimmed and case-insensitive. The pivot property's value
                ' becomes the key, not its name: items with Month = "Jan" and "Feb" give the keys
                ' "Jan" and "Feb".
                If pi.Name.ToLower.Trim = PivotPropertyName.ToLower.Trim Then

                    blnIsPivotColumn = True
                    'The pivot column
                    strPropertyName = objValue.ToString

                    'switch to default type so that all values can be added
                    objValue = WC_DataStructureBase.GetObjectDefaultValue(PivotValueType)

                Else

                    'Non pivot column
                    If strPropertyName.ToLower.Trim = PivotSegmentPropertyName.ToLower.Trim Then
                        blnIsPivotColumn = True
                    End If

                End If

                ' Only the pivot and segment properties add entries, and the first occurrence of a
                ' key wins. Each entry holds what GetObjectDefaultValue returns for the type,
                ' never the item's own value.
                If blnIsPivotColumn AndAlso Not objddo.Items.ContainsKey(strPropertyName) Then
                    objddo.Items.Add(strPropertyName, WC_DataStructureBase.GetObjectDefaultValue(objValue.GetType))
                End If

            Next

        Next
        Return objddo
    End Function

    ''' <summary>
    ''' return the total value for all numeric properties
    ''' </summary>
    Public ReadOnly Property PropertyTotals() As Double
        Get
            Dim dblResult As Double = 0
            For Each strPropertyName As String In GetMembers()
                ' Only values whose runtime type is exactly Double or Integer are counted. For
                ' example, 2 (Integer), 1.5 (Double) and "x" total 3.5, and no entries total 0.
                If TypeOf Me(strPropertyName) Is Double Or TypeOf Me(strPropertyName) Is Integer Then
                    dblResult += Me(strPropertyName)
                End If
            Next
            Return dblResult
        End Get
    End Property

End Class
