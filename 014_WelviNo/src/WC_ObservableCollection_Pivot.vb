''' <summary>
''' Extends WC_ObservableCollection(Of T) with pivot settings and a PivotCollection function that
''' turns the items into a new collection of WC_DynamicObject rows. For each item in CollectionView,
''' PivotCollection creates a row with WC_DynamicObject.CreatePivotDynamicObjectFromCollection. When
''' the date pivot type is set, it also adds a 0 entry for every month in the configured range. It
''' then copies property values by reflection into keys the row already has, storing the value
''' property under a key taken from the pivot property's value. A row whose segment value matches an
''' earlier row is summed into that row; otherwise it is appended.
''' </summary>
Public Class WC_ObservableCollection_Pivot(Of T)
    Inherits WelviNo.WC_ObservableCollection(Of T)


#Region " Properties "

    ''' <summary>
    ''' Names the property whose value identifies a row; PivotCollection compares it between rows,
    ''' ignoring case and surrounding spaces, to decide which rows to merge.
    ''' </summary>
    Private mstr_PivotSegmentPropertyName As String = ""
    Public Property PivotSegmentPropertyName() As String
        Get
            Return mstr_PivotSegmentPropertyName
        End Get
        Set(ByVal value As String)
            mstr_PivotSegmentPropertyName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PivotSegmentPropertyName"))
        End Set
    End Property

    ''' <summary>
    ''' Names the property whose value becomes a column key; each item's property names are compared
    ''' to it ignoring case and spaces, and the matching property's ToString result is used as the
    ''' key.
    ''' </summary>
    Private mstr_PivotPropertyName As String = ""
    Public Property PivotPropertyName() As String
        Get
            Return mstr_PivotPropertyName
        End Get
        Set(ByVal value As String)
            mstr_PivotPropertyName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PivotPropertyName"))
        End Set
    End Property

    ''' <summary>
    ''' Names the property that supplies the cell value. It is looked up with GetProperty, which
    ''' matches case-sensitively here, so it must exactly name a public property on the item.
    ''' </summary>
    Private mstr_PivotValuePropertyName As String = ""
    Public Property PivotValuePropertyName() As String
        Get
            Return mstr_PivotValuePropertyName
        End Get
        Set(ByVal value As String)
            mstr_PivotValuePropertyName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PivotValuePropertyName"))
        End Set
    End Property

    Private mobj_PivotValueType As System.Type = Nothing
    Public Property PivotValueType() As Type
        Get
            Return mobj_PivotValueType
        End Get
        Set(ByVal value As Type)
            mobj_PivotValueType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PivotValueType"))
        End Set
    End Property

    Private mobj_PivotType As PivotTypeEnum = PivotTypeEnum.None
    Public Property PivotType() As PivotTypeEnum
        Get
            Return mobj_PivotType
        End Get
        Set(ByVal value As PivotTypeEnum)
            mobj_PivotType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PivotType"))
        End Set
    End Property

    ''' <summary>
    ''' WC_ObservableCollection_Pivot.PivotTypeEnum
    ''' A Pivot can be done on a non-Date or a Date property.  If the Pivot Type is 
    ''' a Date, you can specify how to display the pivot by Month and Year, Day, Month and Year.
    ''' 
    ''' Pivoted Date values, depending on the PivotType, can be displayed as Month and Year, Day, Month and Year.
    ''' If the Pivot Type is None, the pivoted values will be grouped to their actual values.
    ''' 
    ''' </summary>
    ''' <remarks>
    ''' Currently only a Month and Year Display for Dates is supported.  
    ''' </remarks>
    Enum PivotTypeEnum
        None = 0
        ''' <summary>
        ''' This is the only value that changes PivotCollection's behaviour: it adds year and month
        ''' sort descriptions and fills a 0 entry for each month from the start month to the end
        ''' month.
        ''' </summary>
        DateDisplayAsMonthAndYear = 1
    End Enum

#Region " Date Type Pivot Stuff "

    ''' <summary>
    ''' For date pivots this names the item property used as the first ascending sort key on
    ''' CollectionView, ahead of the month property.
    ''' </summary>
    Private mstr_PivotDateYearPropertyName As String = ""
    Public Property PivotDateYearPropertyName() As String
        Get
            Return mstr_PivotDateYearPropertyName
        End Get
        Set(ByVal value As String)
            mstr_PivotDateYearPropertyName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PivotDateYearPropertyName"))
        End Set
    End Property

    Private mstr_PivotDateMonthPropertyName As String = ""
    Public Property PivotDateMonthPropertyName() As String
        Get
            Return mstr_PivotDateMonthPropertyName
        End Get
        Set(ByVal value As String)
            mstr_PivotDateMonthPropertyName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PivotDateMonthPropertyName"))
        End Set
    End Property

    Private mstr_PivotDateDayPropertyName As String = ""
    Public Property PivotDateDayPropertyName() As String
        Get
            Return mstr_PivotDateDayPropertyName
        End Get
        Set(ByVal value As String)
            mstr_PivotDateDayPropertyName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PivotDateDayPropertyName"))
        End Set
    End Property

    ''' <summary>
    ''' Start and end year and month must form valid dates for the date pivot type; with the
    ''' defaults of 0, the DateTime constructor throws ArgumentOutOfRangeException.
    ''' </summary>
    Private mint_PivotStartYear As Integer = 0
    Public Property PivotStartYear() As Integer
        Get
            Return mint_PivotStartYear
        End Get
        Set(ByVal value As Integer)
            mint_PivotStartYear = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PivotStartYear"))
        End Set
    End Property

    Private mint_PivotEndYear As Integer = 0
    Public Property PivotEndYear() As Integer
        Get
            Return mint_PivotEndYear
        End Get
        Set(ByVal value As Integer)
            mint_PivotEndYear = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PivotEndYear"))
        End Set
    End Property

    Private mint_PivotStartMonth As Integer = 0
    Public Property PivotStartMonth() As Integer
        Get
            Return mint_PivotStartMonth
        End Get
        Set(ByVal value As Integer)
            mint_PivotStartMonth = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PivotStartMonth"))
        End Set
    End Property

    Private mint_PivotEndMonth As Integer = 0
    Public Property PivotEndMonth() As Integer
        Get
            Return mint_PivotEndMonth
        End Get
        Set(ByVal value As Integer)
            mint_PivotEndMonth = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PivotEndMonth"))
        End Set
    End Property

    Private mint_PivotStartDay As Integer = 0
    Public Property PivotStartDay() As Integer
        Get
            Return mint_PivotStartDay
        End Get
        Set(ByVal value As Integer)
            mint_PivotStartDay = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PivotStartDay"))
        End Set
    End Property

    Private mint_PivotEndDay As Integer = 0
    Public Property PivotEndDay() As Integer
        Get
            Return mint_PivotEndDay
        End Get
        Set(ByVal value As Integer)
            mint_PivotEndDay = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PivotEndDay"))
        End Set
    End Property

#End Region

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Each constructor passes its arguments straight to the base collection; all pivot settings
    ''' start as empty strings, 0, Nothing or None.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal list As List(Of T))
        MyBase.New(list)
    End Sub

    Public Sub New(ByVal collection As IEnumerable(Of T))
        MyBase.New(collection)
    End Sub

    Public Sub New(ByVal AddObjectPropertyChangedHandlers As Boolean)
        MyBase.New(AddObjectPropertyChangedHandlers)
    End Sub

    Public Sub New(ByVal list As List(Of T), ByVal AddObjectPropertyChangedHandlers As Boolean)
        MyBase.New(list, AddObjectPropertyChangedHandlers)
    End Sub

    Public Sub New(ByVal collection As IEnumerable(Of T), ByVal AddObjectPropertyChangedHandlers As Boolean)
        MyBase.New(collection, AddObjectPropertyChangedHandlers)
    End Sub

    ''' <summary>
    ''' Returns a new collection; for date pivots, the sort descriptions added to CollectionView
    ''' remain there after the call returns.
    ''' </summary>
    Public Function PivotCollection() As WelviNo.WC_ObservableCollection(Of WC_DynamicObject)

        Dim collPivotData As New WelviNo.WC_ObservableCollection(Of WC_DynamicObject)

        ' S002 ' Sort Descriptions used to sort the Pivot Collection.
        Dim sortYear As New ComponentModel.SortDescription
        sortYear.PropertyName = Me.PivotDateYearPropertyName
        sortYear.Direction = System.ComponentModel.ListSortDirection.Ascending

        Dim sortMonth As New System.ComponentModel.SortDescription
        sortMonth.PropertyName = Me.PivotDateMonthPropertyName
        sortMonth.Direction = System.ComponentModel.ListSortDirection.Ascending

        Dim sortDay As New System.ComponentModel.SortDescription
        sortDay.PropertyName = Me.PivotDateDayPropertyName
        sortDay.Direction = System.ComponentModel.ListSortDirection.Ascending

        If Me.PivotType = WC_ObservableCollection_Pivot(Of T).PivotTypeEnum.DateDisplayAsMonthAndYear Then
            ' Year is added before month, so items are ordered by year first and then by month
            ' within a year before rows are built.
            Me.CollectionView.SortDescriptions.Add(sortYear)
            Me.CollectionView.SortDescriptions.Add(sortMonth)
        End If

        For Each item As Object In Me.CollectionView
            Dim dynObj As WC_DynamicObject = WC_DynamicObject.CreatePivotDynamicObjectFromCollection(PivotSegmentPropertyName, PivotPropertyName, PivotValueType, Me.CollectionView)

            ' Build Every Month/Year Possibility Between
            ' The Start Month And Year And The End Month And Year Values Specified.
            ' S003 Fills the Months/Years between the start date and the end date if the pivot type requires it.

            If Me.PivotType = PivotTypeEnum.DateDisplayAsMonthAndYear Then

                Dim PivotMonth As Integer = Me.PivotStartMonth
                Dim PivotYear As Integer = Me.PivotStartYear

                Dim PivotDate As New DateTime(Me.PivotStartYear, Me.PivotStartMonth, 1)
                ' The end is the last day of the end month, so that month is included. For start
                ' 11/2023 and end 2/2024, the loop adds Nov 2023, Dec 2023, Jan 2024 and Feb 2024,
                ' then stops once PivotDate reaches March 1. If the end is before the start, no
                ' keys are added.
                Dim EndDate As New DateTime(Me.PivotEndYear, Me.PivotEndMonth, DateTime.DaysInMonth(Me.PivotEndYear, Me.PivotEndMonth))

                While PivotDate <= EndDate

                    Dim pivotKey As String

                    ' MonthName with True gives the abbreviated month name for the current
                    ' culture, so keys look like "Jan 2024"; the pivot property's ToString must
                    ' produce the same text for values to land in these columns.
                    pivotKey = MonthName(CInt(PivotMonth.ToString), True) & " " & PivotYear.ToString

                    ' Keys the row already has keep their current values; only missing months are
                    ' added, each with 0.
                    If Not dynObj.Items.ContainsKey(pivotKey) Then
                        dynObj.Items.Add(pivotKey, 0)
                    End If

                    ' Increment the Pivot Date by a Month.
                    If PivotMonth = 12 Then
                        PivotMonth = 1
                        PivotYear += 1
                    Else
                        PivotMonth += 1
                    End If

                    PivotDate = New DateTime(PivotYear, PivotMonth, 1)

                End While

            End If

            ' fill property values from current column and add to instance
            For Each proNfo As System.Reflection.PropertyInfo In item.GetType().GetProperties(System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                Dim PropertyValue As Object = Nothing
                Dim colKey As String = ""

                PropertyValue = proNfo.GetValue(item, Nothing)
                colKey = proNfo.Name

                If PropertyValue Is Nothing Then
                    ' A Nothing value is replaced with whatever
                    ' WC_DataStructureBase.GetObjectDefaultValue returns for the property's type,
                    ' so the later steps work on that value instead.
                    PropertyValue = WC_DataStructureBase.GetObjectDefaultValue(proNfo.PropertyType)
                End If

                If proNfo.Name.ToLower.Trim = Me.PivotPropertyName.ToLower.Trim Then
                    ' The column key becomes the pivot property's value, and the stored value
                    ' becomes the value property's. For example, with pivot name Month and value
                    ' name Amount, an item with Month "Jan 2024" and Amount 5 gives Items("Jan
                    ' 2024") = 5.
                    colKey = PropertyValue.ToString
                    PropertyValue = item.GetType.GetProperty(Me.PivotValuePropertyName).GetValue(item, Nothing)

                    If Not dynObj.PivotedProperties.Contains(colKey) Then
                        dynObj.PivotedProperties.Add(colKey)
                    End If

                End If

                ' Only keys the row already has are written; any other property name or pivot
                ' value is dropped silently.
                If dynObj.Items.ContainsKey(colKey) Then
                    dynObj.Items(colKey) = PropertyValue
                End If

            Next

            'S001
            Dim foundOnPivotCol As Boolean = False
            ' Rows are matched on the segment value, ignoring case and surrounding spaces. For two
            ' items with segment "East" and Jan 2024 values 3 and 4, the first is appended and the
            ' second adds into it, leaving Jan 2024 = 7.
            For Each dynObjPivot In collPivotData

                If dynObjPivot(PivotSegmentPropertyName).ToLower.Trim = dynObj(PivotSegmentPropertyName).ToLower.Trim Then

                    For Each colPivot As String In dynObjPivot.GetMembers

                        ' Only columns currently holding a Double or an Integer are summed, and
                        ' foundOnPivotCol becomes True only when one is; a matching row without
                        ' any such column therefore still lets the new row be appended.
                        If TypeOf dynObjPivot(colPivot) Is Double Or TypeOf dynObjPivot(colPivot) Is Integer Then
                            dynObjPivot(colPivot) += dynObj(colPivot)
                            foundOnPivotCol = True
                        End If

                    Next

                End If

            Next

            If Not foundOnPivotCol Then collPivotData.Add(dynObj)
            ' ---------------------------

        Next

        Return collPivotData
    End Function

#End Region

End Class
