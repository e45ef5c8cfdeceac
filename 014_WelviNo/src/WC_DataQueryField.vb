' Describes one column used in a user-built query: where it comes from, its .NET type, and the
' filter, sort and And/Or settings chosen for it, each exposed as a property that notifies through
' OnPropertyChanged. The stored Type drives most derived values. DisplayDataType reduces it to a
' label, and that label selects which typed filter value FilterValue returns, which comparers
' AvailableFilterComparers offers and what DefaultFilterValue produces. Each enum setting has a
' companion property that turns the choice into SQL text, and setters also raise notifications for
' those companions. The comparer list is one shared collection that its getter edits in place
' through two private helpers matching items by Name.
Imports System.ComponentModel

''' <summary>
''' Marked Serializable; DataType is excluded from XML serialization below, so the type is carried
''' as text through DataTypeAsString.
''' </summary>
<Serializable()> Public Class WC_DataQueryField
    Inherits WC_DataStructureBase

    Private mobj_ObjectIsSelected As Boolean = False

#Region "Data Table Field Information"

    Private mstr_TableName As String = ""
    Private mstr_FieldName As String = ""
    ''' <summary>
    ''' Nothing until set; while it is Nothing, DisplayDataType is empty and every type-dependent
    ''' property falls to its Case Else or no-match branch.
    ''' </summary>
    Private mobj_DataType As Type
    Private mint_FieldLength As Integer = 0
    Private mstr_Descr As String = ""
    Private mstr_Display As String = ""
    Private mbol_Hide As Boolean = False

    Private mstr_AssociatedTableName As String = ""
    Private mstr_AssociatedColumnName As String = ""
    Private mbol_HasAssociatedData As Boolean = False


    ''' <summary>
    ''' Member names double as the Name keys of the AvailableFilterComparers entries, so renaming a
    ''' member changes those keys and the Select Case strings there must follow.
    ''' </summary>
    Public Enum FilterComparerEnum
        EqualTo = 1
        NotEqualTo = 2
        LessThan = 3
        GreaterThan = 4
        LessThanOrEqual = 5
        GreaterThanOrEqual = 6
        StartsWith = 9
        Contains = 10
        DoesNotContain = 11
        ''' <summary>
        ''' 12, not 7 or 8, so that no number a removed member may have left in stored queries is
        ''' reused. The field lists in AvailableFilterComparers do not offer it.
        ''' </summary>
        EndsWith = 12
    End Enum

#End Region

#Region "Data Query Field Information"

    Private mobj_FilterComparer As FilterComparerEnum = FilterComparerEnum.EqualTo
    ''' <summary>
    ''' One collection reused for the object's life; the AvailableFilterComparers getter edits it in
    ''' place rather than returning a new one, so anyone holding it sees items added and removed.
    ''' </summary>
    Private mobj_AvailableFilterComparers As New WC_ObservableCollection(Of WC_NameNameValue)

    Private mobj_FilterValues As New WC_ObservableCollection(Of WC_StringValue)
    Private mobj_FilterValue_Integer As Integer = 0
    Private mobj_FilterValue_Double As Double = 0
    Private mobj_FilterValue_String As String = ""
    ''' <summary>
    ''' Set to the date at construction, so an untouched Date filter means that day.
    ''' </summary>
    Private mobj_FilterValue_Date As Date = System.DateTime.Today
    Private mobj_FilterValue_Boolean As Boolean = True

    Public Enum SortDirectionEnum
        Ascending = 1
        Descending = 2
    End Enum
    Private mobj_SortDirection As SortDirectionEnum = SortDirectionEnum.Ascending

    Public Enum AndOrJoinEnum
        AndJoin = 1
        OrJoin = 2
    End Enum
    Private mobj_AndOrJoin As AndOrJoinEnum = AndOrJoinEnum.AndJoin

    ''' <summary>
    ''' Starts at 1; its setter, unlike the others here, raises no change notification.
    ''' </summary>
    Private mint_FilterGroupID As Integer = 1

#End Region

#Region "Data Display Information"

    Private mobj_AvailableCodeFieldSelectorCollection As WC_ObservableCollection(Of WC_NameValue)            'a collection of code - descr pairs available for use depending on the current chosen tablename and field name (also could be used to input filter values)

#End Region

#Region "Data Table Field Information Property Procedures"
    Public Property TableName As String
        Get
            Return mstr_TableName
        End Get
        Set(value As String)
            mstr_TableName = value
            OnPropertyChanged(New PropertyChangedEventArgs("TableName"))
        End Set
    End Property

    Public Property FieldName As String
        Get
            Return mstr_FieldName
        End Get
        Set(value As String)
            mstr_FieldName = value
            OnPropertyChanged(New PropertyChangedEventArgs("FieldName"))
            OnPropertyChanged(New PropertyChangedEventArgs("DisplayNameAndDataType"))
        End Set
    End Property

    Public Property DisplayName As String
        Get
            Return mstr_Display
        End Get
        Set(value As String)
            mstr_Display = value
            OnPropertyChanged(New PropertyChangedEventArgs("DisplayName"))
            OnPropertyChanged(New PropertyChangedEventArgs("DisplayNameAndDataType"))
            OnPropertyChanged(New PropertyChangedEventArgs("FieldName"))
        End Set
    End Property
    Public Property AssociatedTableName As String
        Get
            Return mstr_AssociatedTableName
        End Get
        Set(value As String)
            mstr_AssociatedTableName = value
            OnPropertyChanged(New PropertyChangedEventArgs("AssociatedTableName"))
        End Set
    End Property
    Public Property AssociatedColumnName As String
        Get
            Return mstr_AssociatedColumnName
        End Get
        Set(value As String)
            mstr_AssociatedColumnName = value
            OnPropertyChanged(New PropertyChangedEventArgs("AssociatedColumnName"))
            OnPropertyChanged(New PropertyChangedEventArgs("HasAssociatedData"))
        End Set
    End Property

    ''' <summary>
    ''' Recomputed from AssociatedColumnName on every read; the field only holds the last answer,
    ''' and AssociatedTableName plays no part. Under VB string comparison Nothing equals "", so a
    ''' Nothing column name also gives False.
    ''' </summary>
    Public ReadOnly Property HasAssociatedData As Boolean
        Get
            If AssociatedColumnName <> "" Then
                mbol_HasAssociatedData = True
            Else
                mbol_HasAssociatedData = False
            End If
            Return mbol_HasAssociatedData
        End Get
    End Property

    <Xml.Serialization.XmlIgnore> Public Property DataType As Type
        Get
            Return mobj_DataType
        End Get
        Set(value As Type)
            mobj_DataType = value
            OnPropertyChanged(New PropertyChangedEventArgs("DataType"))
            OnPropertyChanged(New PropertyChangedEventArgs("DisplayDataType"))
            OnPropertyChanged(New PropertyChangedEventArgs("DisplayNameAndDataType"))
            OnPropertyChanged(New PropertyChangedEventArgs("DefaultFilterValue"))
            OnPropertyChanged(New PropertyChangedEventArgs("DataTypeAsString"))
            OnPropertyChanged(New PropertyChangedEventArgs("AvailableFilterComparers"))
        End Set
    End Property

    ''' <summary>
    ''' Text form of DataType for XML serialization, since DataType itself is XmlIgnore. The getter
    ''' gives the full name such as System.Int32, which the setter resolves back with Type.GetType;
    ''' a name that cannot be resolved leaves DataType Nothing.
    ''' </summary>
    Public Property DataTypeAsString As String
        Get
            Return DataType.ToString()
        End Get
        Set(value As String)
            DataType = Type.GetType(value)
        End Set
    End Property

    ''' <summary>
    ''' Maps the full type name, lower-cased and trimmed, to the labels the other properties switch
    ''' on. A Nothing type gives ""; any type not listed, such as System.Int16, gives "String".
    ''' Example: GetType(Decimal) reads "system.decimal" and yields "Decimal".
    ''' </summary>
    Public ReadOnly Property DisplayDataType As String
        Get
            Dim str_Result As String = ""
            If Not DataType Is Nothing Then
                str_Result = "String"
                Select Case DataType.ToString.ToLower.Trim
                    Case "system.boolean"
                        str_Result = "True-False"
                    Case "system.int32", "system.int64", "system.integer"
                        str_Result = "Integer"
                    Case "system.double", "system.decimal"
                        str_Result = "Decimal"
                    Case "system.datetime", "system.date"
                        str_Result = "Date"
                End Select
            End If
            Return str_Result
        End Get
    End Property

    Public ReadOnly Property DisplayNameAndDataType As String
        Get
            ' Example: DisplayName "Amount" with a Double type gives "Amount (Decimal)"; with no
            ' type set it gives "Amount ()".
            Return DisplayName & " " & "(" & DisplayDataType & ")"
        End Get
    End Property

    Public Property FieldLength As Integer
        Get
            Return mint_FieldLength
        End Get
        Set(value As Integer)
            mint_FieldLength = value
            OnPropertyChanged(New PropertyChangedEventArgs("FieldLength"))
        End Set
    End Property
    Public Property Descr As String
        Get
            Return mstr_Descr
        End Get
        Set(value As String)
            mstr_Descr = value
            OnPropertyChanged(New PropertyChangedEventArgs("Descr"))
        End Set
    End Property

    Public Property Hide As Boolean
        Get
            Return mbol_Hide
        End Get
        Set(value As Boolean)
            mbol_Hide = value
            OnPropertyChanged(New PropertyChangedEventArgs("Hide"))
        End Set
    End Property
#End Region

#Region "Data Query Field Information Property Procedures"

    Public Property FilterComparer As FilterComparerEnum
        Get
            Return mobj_FilterComparer
        End Get
        Set(value As FilterComparerEnum)
            mobj_FilterComparer = value
            OnPropertyChanged(New PropertyChangedEventArgs("FilterComparer"))
            OnPropertyChanged(New PropertyChangedEventArgs("FilterComparerSQLValue"))
        End Set
    End Property

    ''' <summary>
    ''' Returns only the operator text, never the value. LIKE and NOT LIKE are padded with spaces so
    ''' they can sit directly between column and value, while the symbolic operators are not.
    ''' StartsWith, Contains and EndsWith all give the same " LIKE ", so this text alone does not
    ''' tell them apart. A number outside the enum gives "".
    ''' </summary>
    Public ReadOnly Property FilterComparerSQLValue As String
        Get
            Dim str_Result As String
            Select Case FilterComparer
                Case FilterComparerEnum.EqualTo
                    str_Result = "="
                Case FilterComparerEnum.GreaterThan
                    str_Result = ">"
                Case FilterComparerEnum.GreaterThanOrEqual
                    str_Result = ">="
                Case FilterComparerEnum.LessThan
                    str_Result = "<"
                Case FilterComparerEnum.LessThanOrEqual
                    str_Result = "<="
                Case FilterComparerEnum.NotEqualTo
                    str_Result = "<>"
                Case FilterComparerEnum.Contains, FilterComparerEnum.StartsWith, FilterComparerEnum.EndsWith
                    str_Result = " LIKE "
                Case FilterComparerEnum.DoesNotContain
                    str_Result = " NOT LIKE "
                Case Else
                    str_Result = ""
            End Select
            Return str_Result
        End Get
    End Property

    ''' <summary>
    ''' The getter builds fresh WC_NameNameValue entries for the enum members, then edits the shared
    ''' collection so it holds the comparers fitting DisplayDataType, matching by Name. When
    ''' DataType is Nothing no Case applies and the collection is returned as it was. The setter
    ''' replaces the collection outright, and later reads edit the new one.
    ''' </summary>
    Public Property AvailableFilterComparers As WC_ObservableCollection(Of WC_NameNameValue)
        Get
            Dim objEqualTo, objNotEqualTo, objLessThan, objGreaterThan, objLessThanOrEqual, objGreaterThanOrEqual, objStartsWith, objContains, objDoesNotContain As WC_NameNameValue

            ' Passes the member name as the first and third constructor arguments and the readable
            ' text as the second.
            For Each objEnum As String In System.Enum.GetNames(GetType(FilterComparerEnum))
                Dim str_DisplayName As String = ""
                Select Case objEnum.ToString
                    Case "EqualTo"
                        str_DisplayName = "Equal To"
                    Case "NotEqualTo"
                        str_DisplayName = "Not Equal To"
                    Case "LessThan"
                        str_DisplayName = "Less Than"
                    Case "GreaterThan"
                        str_DisplayName = "Greater Than"
                    Case "LessThanOrEqual"
                        str_DisplayName = "Less Than Or Equal To"
                    Case "GreaterThanOrEqual"
                        str_DisplayName = "Greater Than Or Equal To"
                    Case "StartsWith"
                        str_DisplayName = "Starts With"
                    Case "Contains"
                        str_DisplayName = "Contains"
                    Case "DoesNotContain"
                        str_DisplayName = "Does Not Contain"
                    Case Else
                        str_DisplayName = objEnum.ToString
                End Select
                Dim objResult2 As New WC_NameNameValue(objEnum, str_DisplayName, objEnum)
                ' Keeps each entry in its own variable so the type branches below can pick them by
                ' comparer.
                Select Case objEnum
                    Case "Contains"
                        objContains = objResult2
                    Case "DoesNotContain"
                        objDoesNotContain = objResult2
                    Case "EqualTo"
                        objEqualTo = objResult2
                    Case "GreaterThan"
                        objGreaterThan = objResult2
                    Case "GreaterThanOrEqual"
                        objGreaterThanOrEqual = objResult2
                    Case "LessThan"
                        objLessThan = objResult2
                    Case "LessThanOrEqual"
                        objLessThanOrEqual = objResult2
                    Case "NotEqualTo"
                        objNotEqualTo = objResult2
                    Case "StartsWith"
                        objStartsWith = objResult2
                End Select
            Next

            ' Trace for a new object given an Integer type: the collection is empty, so no
            ' pre-removal runs and the six equality and ordering entries are appended in list
            ' order. If the type then becomes String, the count 6 exceeds 5, so EqualTo and
            ' NotEqualTo are removed, the five text-type entries are appended, and the four
            ' ordering ones are removed, leaving EqualTo, NotEqualTo, StartsWith, Contains and
            ' DoesNotContain in that order.
            Select Case DisplayDataType
                ' True-False fields keep EqualTo only; NotEqualTo is among the entries subtracted.
                Case "True-False"
                    Dim lstEqualAndNotEqualTo As New List(Of WC_NameNameValue)
                    lstEqualAndNotEqualTo.Add(objEqualTo)

                    Dim lstForSubtraction As New List(Of WC_NameNameValue)
                    lstForSubtraction.Add(objContains)
                    lstForSubtraction.Add(objDoesNotContain)
                    lstForSubtraction.Add(objGreaterThan)
                    lstForSubtraction.Add(objGreaterThanOrEqual)
                    lstForSubtraction.Add(objLessThan)
                    lstForSubtraction.Add(objLessThanOrEqual)
                    lstForSubtraction.Add(objNotEqualTo)
                    lstForSubtraction.Add(objStartsWith)

                    ' With more than one entry present, any existing EqualTo is taken out first,
                    ' so the add step appends a new one after the rest before the others are
                    ' subtracted.
                    If mobj_AvailableFilterComparers.Count > 1 Then
                        RemoveNameNameValueFromObservableCollection(mobj_AvailableFilterComparers, lstEqualAndNotEqualTo)
                    End If

                    AddNameNameValueToObservableCollection(mobj_AvailableFilterComparers, lstEqualAndNotEqualTo)
                    RemoveNameNameValueFromObservableCollection(mobj_AvailableFilterComparers, lstForSubtraction)

                ' Integer, Decimal and Date fields get the six equality and ordering comparers and
                ' lose the three text ones.
                Case "Integer", "Decimal", "Date"
                    Dim lstAvailableFilters As New List(Of WC_NameNameValue)
                    lstAvailableFilters.Add(objEqualTo)
                    lstAvailableFilters.Add(objNotEqualTo)
                    lstAvailableFilters.Add(objLessThan)
                    lstAvailableFilters.Add(objLessThanOrEqual)
                    lstAvailableFilters.Add(objGreaterThan)
                    lstAvailableFilters.Add(objGreaterThanOrEqual)

                    Dim lstForSubtraction As New List(Of WC_NameNameValue)
                    lstForSubtraction.Add(objContains)
                    lstForSubtraction.Add(objDoesNotContain)
                    lstForSubtraction.Add(objStartsWith)

                    ' Above six entries, the six wanted ones are removed first so they are
                    ' re-appended as fresh entries at the end; at six or fewer only the missing
                    ' ones are appended.
                    If mobj_AvailableFilterComparers.Count > 6 Then
                        RemoveNameNameValueFromObservableCollection(mobj_AvailableFilterComparers, lstAvailableFilters)
                    End If
                    AddNameNameValueToObservableCollection(mobj_AvailableFilterComparers, lstAvailableFilters)
                    RemoveNameNameValueFromObservableCollection(mobj_AvailableFilterComparers, lstForSubtraction)

                ' String fields get equality plus the three text-matching comparers and lose the
                ' four ordering ones.
                Case "String"
                    Dim lstAvailableFilters As New List(Of WC_NameNameValue)
                    lstAvailableFilters.Add(objEqualTo)
                    lstAvailableFilters.Add(objNotEqualTo)
                    lstAvailableFilters.Add(objStartsWith)
                    lstAvailableFilters.Add(objContains)
                    lstAvailableFilters.Add(objDoesNotContain)

                    Dim lstNotRequired As New List(Of WC_NameNameValue)
                    lstNotRequired.Add(objLessThan)
                    lstNotRequired.Add(objLessThanOrEqual)
                    lstNotRequired.Add(objGreaterThan)
                    lstNotRequired.Add(objGreaterThanOrEqual)
                    ' Same pre-removal as above, with five as the threshold.
                    If mobj_AvailableFilterComparers.Count > 5 Then
                        RemoveNameNameValueFromObservableCollection(mobj_AvailableFilterComparers, lstAvailableFilters)
                    End If
                    AddNameNameValueToObservableCollection(mobj_AvailableFilterComparers, lstAvailableFilters)
                    RemoveNameNameValueFromObservableCollection(mobj_AvailableFilterComparers, lstNotRequired)

            End Select

            Return mobj_AvailableFilterComparers
        End Get
        Set(value As WC_ObservableCollection(Of WC_NameNameValue))
            mobj_AvailableFilterComparers = value
            OnPropertyChanged(New PropertyChangedEventArgs("AvailableFilterComparers"))
        End Set
    End Property

    ''' <summary>
    ''' A separate list of string values; FilterValue does not read it.
    ''' </summary>
    Public Property FilterValues As WC_ObservableCollection(Of WC_StringValue)
        Get
            Return mobj_FilterValues
        End Get
        Set(value As WC_ObservableCollection(Of WC_StringValue))
            mobj_FilterValues = value
            OnPropertyChanged(New PropertyChangedEventArgs("FilterValues"))
        End Set
    End Property
    ''' <summary>
    ''' Returns the FilterValue_... field that matches the data type
    ''' </summary>
    Public ReadOnly Property FilterValue As Object
        Get
            ' The choice follows DisplayDataType, so changing DataType switches which stored value
            ' comes back without altering any of them; a Nothing type falls to the string value.
            ' Value types are returned boxed as Object.
            Dim obj_Result As Object
            Select Case DisplayDataType
                Case "True-False"
                    obj_Result = mobj_FilterValue_Boolean
                Case "Integer"
                    obj_Result = mobj_FilterValue_Integer
                Case "Decimal"
                    obj_Result = mobj_FilterValue_Double
                Case "Date"
                    obj_Result = mobj_FilterValue_Date
                Case Else
                    obj_Result = mobj_FilterValue_String
            End Select
            Return obj_Result
        End Get
    End Property

#Region "Filter Value Properties"

    ''' <summary>
    ''' Each typed setter also raises FilterValue, since FilterValue may now return the new value.
    ''' </summary>
    Public Property FilterValue_Boolean As Boolean
        Get
            Return mobj_FilterValue_Boolean
        End Get
        Set(value As Boolean)
            mobj_FilterValue_Boolean = value
            OnPropertyChanged(New PropertyChangedEventArgs("FilterValue_Boolean"))
            OnPropertyChanged(New PropertyChangedEventArgs("FilterValue"))
        End Set
    End Property
    Public Property FilterValue_String As String
        Get
            Return mobj_FilterValue_String
        End Get
        Set(value As String)
            ' Nothing is ignored: the old text stays and no notification is raised, so the string
            ' value, and FilterValue for string fields, never returns Nothing.
            If Not value Is Nothing Then
                mobj_FilterValue_String = value
                OnPropertyChanged(New PropertyChangedEventArgs("FilterValue_String"))
                OnPropertyChanged(New PropertyChangedEventArgs("FilterValue"))
            End If
        End Set
    End Property

    Public Property FilterValue_Date As Date
        Get
            Return mobj_FilterValue_Date
        End Get
        Set(value As Date)
            mobj_FilterValue_Date = value
            OnPropertyChanged(New PropertyChangedEventArgs("FilterValue_Date"))
            OnPropertyChanged(New PropertyChangedEventArgs("FilterValue"))
        End Set
    End Property

    Public Property FilterValue_Integer As Integer
        Get
            Return mobj_FilterValue_Integer
        End Get
        Set(value As Integer)
            mobj_FilterValue_Integer = value
            OnPropertyChanged(New PropertyChangedEventArgs("FilterValue_Integer"))
            OnPropertyChanged(New PropertyChangedEventArgs("FilterValue"))
        End Set
    End Property

    Public Property FilterValue_Double As Double
        Get
            Return mobj_FilterValue_Double
        End Get
        Set(value As Double)
            mobj_FilterValue_Double = value
            OnPropertyChanged(New PropertyChangedEventArgs("FilterValue_Double"))
            OnPropertyChanged(New PropertyChangedEventArgs("FilterValue"))
        End Set
    End Property

    ''' <summary>
    ''' Date fields give today's date through DateTime.ToString, so the text follows the current
    ''' culture; every other type, including Nothing, is passed to GetObjectDefaultValue and its
    ''' result turned to text.
    ''' </summary>
    Public ReadOnly Property DefaultFilterValue As String
        Get
            Dim strResult As String
            If DisplayDataType.ToLower.Trim = "date" Then
                strResult = System.DateTime.Today.ToString
            Else
                strResult = GetObjectDefaultValue(DataType).ToString
            End If
            Return strResult
        End Get
    End Property

#End Region

    Public Property SortDirection As SortDirectionEnum
        Get
            Return mobj_SortDirection
        End Get
        Set(value As SortDirectionEnum)
            mobj_SortDirection = value
            OnPropertyChanged(New PropertyChangedEventArgs("SortDirection"))
            OnPropertyChanged(New PropertyChangedEventArgs("SortDirectionSQLValue"))
        End Set
    End Property

    ''' <summary>
    ''' Gives the keyword without surrounding spaces; a number outside the enum gives "".
    ''' </summary>
    Public ReadOnly Property SortDirectionSQLValue As String
        Get
            Dim str_Result As String
            Select Case SortDirection
                Case SortDirectionEnum.Ascending
                    str_Result = "Asc"
                Case SortDirectionEnum.Descending
                    str_Result = "Desc"
                Case Else
                    str_Result = ""
            End Select
            Return str_Result
        End Get
    End Property

    Public Property AndOrJoin As AndOrJoinEnum
        Get
            Return mobj_AndOrJoin
        End Get
        Set(value As AndOrJoinEnum)
            mobj_AndOrJoin = value
            OnPropertyChanged(New PropertyChangedEventArgs("AndOrJoin"))
            OnPropertyChanged(New PropertyChangedEventArgs("AndOrJoinSQLValue"))
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as SortDirectionSQLValue: keyword without spaces, "" for unknown numbers.
    ''' </summary>
    Public ReadOnly Property AndOrJoinSQLValue As String
        Get
            Dim str_Result As String
            Select Case AndOrJoin
                Case AndOrJoinEnum.AndJoin
                    str_Result = "And"
                Case AndOrJoinEnum.OrJoin
                    str_Result = "Or"
                Case Else
                    str_Result = ""
            End Select
            Return str_Result
        End Get
    End Property
    Public Property FilterGroupID As Integer
        Get
            Return mint_FilterGroupID
        End Get
        Set(value As Integer)
            mint_FilterGroupID = value
        End Set
    End Property
#End Region

#Region "Data Display Information Property Procedures"

    ''' <summary>
    ''' Starts as Nothing, unlike the other collections here, until a caller assigns one.
    ''' </summary>
    Public Property AvailableCodeFieldSelectorCollection As WC_ObservableCollection(Of WC_NameValue)
        Get
            Return mobj_AvailableCodeFieldSelectorCollection
        End Get
        Set(value As WC_ObservableCollection(Of WC_NameValue))
            mobj_AvailableCodeFieldSelectorCollection = value
            OnPropertyChanged(New PropertyChangedEventArgs("AvailableCodeFieldSelectorCollection"))
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Removes every collection item whose Name equals the Name of any listNNV item, so entries
    ''' freshly built in the getter can stand for the existing ones. Matches are gathered first and
    ''' removed afterwards so the collection is not changed while it is being enumerated; items
    ''' sharing a Name are all removed.
    ''' </summary>
    Private Sub RemoveNameNameValueFromObservableCollection(ByVal collection As WC_ObservableCollection(Of WC_NameNameValue), ByVal listNNV As List(Of WC_NameNameValue))
        Dim listToRemove As New List(Of WC_NameNameValue)
        'get list of items to be removed 
        For Each removeItem As WC_NameNameValue In collection
            For Each removeFieldItem As WC_NameNameValue In listNNV
                If removeItem.Name = removeFieldItem.Name Then
                    listToRemove.Add(removeItem)
                End If
            Next
        Next
        'Remove list of to be removed collection items 
        For Each removeItem As WC_NameNameValue In listToRemove
            collection.Remove(removeItem)
        Next
    End Sub

    ''' <summary>
    ''' Appends, in listNNV order, each item whose Name is not yet in the collection; items already
    ''' present by Name stay where they are. The check looks only at the collection, so two listNNV
    ''' items with one Name would both be added. Additions are gathered before any Add so the
    ''' collection is not changed during its own enumeration.
    ''' </summary>
    Private Sub AddNameNameValueToObservableCollection(ByVal collection As WC_ObservableCollection(Of WC_NameNameValue), ByVal listNNV As List(Of WC_NameNameValue))
        Dim listToAdd As New List(Of WC_NameNameValue)
        'get list of items to be added 
        For Each addItem As WC_NameNameValue In listNNV
            Dim addItem2 As Boolean = True
            For Each checkItem As WC_NameNameValue In collection
                If addItem.Name = checkItem.Name Then addItem2 = False
            Next
            If addItem2 Then
                listToAdd.Add(addItem)
            End If
        Next
        'Add list of to be added collection items 
        For Each addItem As WC_NameNameValue In listToAdd
            collection.Add(addItem)
        Next
    End Sub

End Class
