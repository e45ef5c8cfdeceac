' Builds month-by-segment revenue summaries for a WPF view and lets the view narrow the rows by
' segment name. GetSummaryDataCommandMethod reads the four "other" filter values and the date
' range, then fetches rows from WC_WelraNoUtilities. It pivots those rows once for each requested
' summary operation and fills the segment choices from the Sum pivot. FilterCommandMethod then
' applies SegmentFilterMethod to each pivoted view, so SegmentFilters should be set after data is
' loaded and before filtering. GetOtherFilterValuesCommandMethod separately loads the lists the
' four filter values are picked from.
Imports System.ComponentModel
Imports System.Timers
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data
Imports System.Windows.Documents
Imports BelreNo
Imports WelviNo

Public Class WC_SummaryDataSegmentationViewModel
	Inherits WC_ViewModelBase
#Region "Enumerations"

	''' <summary>
	''' Selects the query that GetSummaryDataCommandMethod runs; only RevenueGroupByMonth has a case
	''' there, so None fetches nothing.
	''' </summary>
	Public Enum SummaryDataSegmentationTypeEnum
		None = 0
		RevenueGroupByMonth = 1
	End Enum

	''' <summary>
	''' Each value the SummaryOperations list contains produces one pivoted collection; None has no
	''' branch and produces nothing.
	''' </summary>
	Public Enum SummaryOperationEnum
		None = 0
		Sum = 1
		Count = 2
		DistinctCount = 3
		Average = 4
		StandardDeviation = 5
	End Enum
#End Region

#Region "Members"
	''' <summary>
	''' Created with the view model but not read by any method here.
	''' </summary>
	Private mobj_SummaryDataElementManager As New WC_SummaryDataElementManager

	''' <summary>
	''' Replaced by a new instance on each summary load, so references taken before a load keep the
	''' earlier rows.
	''' </summary>
	Private mobj_SummaryDataElements As New WC_ObservableCollection_Pivot(Of WC_SummaryDataElement)(False)
	''' <summary>
	''' Also the source of AvailableSegmentFilterValues, whatever other operations are requested.
	''' </summary>
	Private mobj_PivotedDataElements_Sum As New WC_ObservableCollection(Of WC_DynamicObject)(False)
	Private mobj_PivotedDataElements_Count As New WC_ObservableCollection(Of WC_DynamicObject)(False)
	Private mobj_PivotedDataElements_DistinctCount As New WC_ObservableCollection(Of WC_DynamicObject)(False)
	Private mobj_PivotedDataElements_Avg As New WC_ObservableCollection(Of WC_DynamicObject)(False)
	Private mobj_PivotedDataElements_STD As New WC_ObservableCollection(Of WC_DynamicObject)(False)

	Private mobj_AvailableSegmentFilterValues As New WC_ObservableCollection(Of String)(False)
	Private mobj_AvailableOther1FilterValues As New WC_ObservableCollection(Of WC_NameValue)(False)
	Private mobj_AvailableOther2FilterValues As New WC_ObservableCollection(Of WC_NameValue)(False)
	Private mobj_AvailableOther3FilterValues As New WC_ObservableCollection(Of WC_NameValue)(False)
	Private mobj_AvailableOther4FilterValues As New WC_ObservableCollection(Of WC_NameValue)(False)

	''' <summary>
	''' Both dates start at the current time, so an untouched range covers a single month.
	''' </summary>
	Private mdte_StartDate As Date = Date.Now
	Private mdte_EndDate As Date = Date.Now
	''' <summary>
	''' The constructor overwrites this default with its argument.
	''' </summary>
	Private mobj_SummaryDataSegmentationType As SummaryDataSegmentationTypeEnum = SummaryDataSegmentationTypeEnum.RevenueGroupByMonth
	''' <summary>
	''' Empty by default, so a summary load pivots nothing until operations are added.
	''' </summary>
	Private mobj_SummaryOperation As New List(Of SummaryOperationEnum)
	Private mstr_SegmentColumnTitle As String = "Category"
	Private mstr_RowTotalsTitle As String = "Totals"
	Private mstr_RowTotalDataFieldName As String = "PropertyTotals"
	''' <summary>
	''' Holds the segment names SegmentFilterMethod accepts; an empty collection rejects every row.
	''' </summary>
	Private mobj_SegmentFilters As New WC_ObservableCollection(Of String)(False)
	''' <summary>
	''' The four filter values stay Nothing until set, and Nothing makes the load use its "All" or
	''' -1 default for that filter.
	''' </summary>
	Private mobj_CurrentOtherFilterValue1 As Object = Nothing
	Private mobj_CurrentOtherFilterValue2 As Object = Nothing
	Private mobj_CurrentOtherFilterValue3 As Object = Nothing
	Private mobj_CurrentOtherFilterValue4 As Object = Nothing


#End Region

#Region "Properties"
	Public ReadOnly Property SummaryDataElements As WC_ObservableCollection_Pivot(Of WC_SummaryDataElement)
		Get
			Return mobj_SummaryDataElements
		End Get
	End Property

#Region "Pivot Data Elements"
	Public ReadOnly Property PivotedDataElements_Sum As WC_ObservableCollection(Of WC_DynamicObject)
		Get
			Return mobj_PivotedDataElements_Sum
		End Get
	End Property

	Public ReadOnly Property PivotedDataElements_Count As WC_ObservableCollection(Of WC_DynamicObject)
		Get
			Return mobj_PivotedDataElements_Count
		End Get
	End Property


	Public ReadOnly Property PivotedDataElements_DistinctCount As WC_ObservableCollection(Of WC_DynamicObject)
		Get
			Return mobj_PivotedDataElements_DistinctCount
		End Get
	End Property

	Public ReadOnly Property PivotedDataElements_Avg As WC_ObservableCollection(Of WC_DynamicObject)
		Get
			Return mobj_PivotedDataElements_Avg
		End Get
	End Property


	Public ReadOnly Property PivotedDataElements_STD As WC_ObservableCollection(Of WC_DynamicObject)
		Get
			Return mobj_PivotedDataElements_STD
		End Get
	End Property

#End Region

	Public ReadOnly Property AvailableSegmentFilterValues As WC_ObservableCollection(Of String)
		Get
			Return mobj_AvailableSegmentFilterValues
		End Get
	End Property

	Public ReadOnly Property AvailableOther1FilterValues As WC_ObservableCollection(Of WC_NameValue)
		Get
			Return mobj_AvailableOther1FilterValues
		End Get
	End Property

	Public ReadOnly Property AvailableOther2FilterValues As WC_ObservableCollection(Of WC_NameValue)
		Get
			Return mobj_AvailableOther2FilterValues
		End Get
	End Property

	Public ReadOnly Property AvailableOther3FilterValues As WC_ObservableCollection(Of WC_NameValue)
		Get
			Return mobj_AvailableOther3FilterValues
		End Get
	End Property

	Public ReadOnly Property AvailableOther4FilterValues As WC_ObservableCollection(Of WC_NameValue)
		Get
			Return mobj_AvailableOther4FilterValues
		End Get
	End Property


	''' <summary>
	''' The setter raises no change notice; the new collection is read only when a row is next
	''' filtered.
	''' </summary>
	Public Property SegmentFilters As WC_ObservableCollection(Of String)
		Get
			Return mobj_SegmentFilters
		End Get
		Set(value As WC_ObservableCollection(Of String))
			mobj_SegmentFilters = value
		End Set
	End Property


	Public Property StartDate() As Date
		Get
			Return mdte_StartDate
		End Get
		Set(ByVal value As Date)
			mdte_StartDate = value
			OnPropertyChanged("StartDate")
		End Set
	End Property

	Public Property EndDate() As Date
		Get
			Return mdte_EndDate
		End Get
		Set(ByVal value As Date)
			mdte_EndDate = value
			OnPropertyChanged("EndDate")
		End Set
	End Property

	Public Property SummaryDataSegmentationType As SummaryDataSegmentationTypeEnum
		Get
			Return mobj_SummaryDataSegmentationType
		End Get
		Set(value As SummaryDataSegmentationTypeEnum)
			mobj_SummaryDataSegmentationType = value
		End Set
	End Property

	''' <summary>
	''' Replacing the list raises a notice, but items added to the existing list take effect only on
	''' the next summary load.
	''' </summary>
	Public Property SummaryOperations As List(Of SummaryOperationEnum)
		Get
			Return mobj_SummaryOperation
		End Get
		Set(value As List(Of SummaryOperationEnum))
			mobj_SummaryOperation = value
			OnPropertyChanged("SummaryOperations")
		End Set
	End Property

	''' <summary>
	''' Not read by any method of this class; exposed for the view's totals row.
	''' </summary>
	Public Property RowTotalsTitle As String
		Get
			Return mstr_RowTotalsTitle
		End Get
		Set(value As String)
			mstr_RowTotalsTitle = value
			OnPropertyChanged("RowTotalsTitle")
		End Set
	End Property

	Public Property RowTotalDataFieldName As String
		Get
			Return mstr_RowTotalDataFieldName
		End Get
		Set(value As String)
			mstr_RowTotalDataFieldName = value
			OnPropertyChanged("RowTotalDataFieldName")
		End Set
	End Property

	Public Property SegmentColumnTitle As String
		Get
			Return mstr_SegmentColumnTitle
		End Get
		Set(value As String)
			mstr_SegmentColumnTitle = value
			OnPropertyChanged("SegmentColumnTitle")
		End Set
	End Property

	''' <summary>
	''' Passed to the pivot as PivotValueType so sums, averages and deviations come out as Double,
	''' while the two counts use Integer.
	''' </summary>
	Public ReadOnly Property PivotValueDataTypeSum() As Type
		Get
			Return GetType(Double)
		End Get
	End Property

	Public ReadOnly Property PivotValueDataTypeCount() As Type
		Get
			Return GetType(Integer)
		End Get
	End Property

	Public ReadOnly Property PivotValueDataTypeDistinctCount() As Type
		Get
			Return GetType(Integer)
		End Get
	End Property

	Public ReadOnly Property PivotValueDataTypeAvg() As Type
		Get
			Return GetType(Double)
		End Get
	End Property

	Public ReadOnly Property PivotValueDataTypeSTD() As Type
		Get
			Return GetType(Double)
		End Get
	End Property

	''' <summary>
	''' Reads through to the current pivot collection, so after a load it returns "DisplayName".
	''' </summary>
	Public ReadOnly Property PivotSegmentPropertyName() As String
		Get
			Return SummaryDataElements.PivotSegmentPropertyName
		End Get
	End Property

	Public ReadOnly Property PivotPropertyName() As String
		Get
			Return SummaryDataElements.PivotPropertyName
		End Get
	End Property

	''' <summary>
	''' Holds the value column of the last operation pivoted, since each operation block overwrites
	''' it; with Sum and Count requested it ends as "Value_Count".
	''' </summary>
	Public ReadOnly Property PivotValuePropertyName() As String
		Get
			Return SummaryDataElements.PivotValuePropertyName
		End Get
	End Property

	''' <summary>
	''' None of the four filter setters raises a change notice; the values matter only when
	''' GetSummaryDataCommandMethod next runs.
	''' </summary>
	Public Property CurrentOtherFilterValue1() As Object
		Get
			Return mobj_CurrentOtherFilterValue1
		End Get
		Set(ByVal value As Object)
			mobj_CurrentOtherFilterValue1 = value
		End Set
	End Property

	Public Property CurrentOtherFilterValue2() As Object
		Get
			Return mobj_CurrentOtherFilterValue2
		End Get
		Set(ByVal value As Object)
			mobj_CurrentOtherFilterValue2 = value
		End Set
	End Property

	Public Property CurrentOtherFilterValue3() As Object
		Get
			Return mobj_CurrentOtherFilterValue3
		End Get
		Set(ByVal value As Object)
			mobj_CurrentOtherFilterValue3 = value
		End Set
	End Property

	Public Property CurrentOtherFilterValue4() As Object
		Get
			Return mobj_CurrentOtherFilterValue4
		End Get
		Set(ByVal value As Object)
			mobj_CurrentOtherFilterValue4 = value
		End Set
	End Property


#End Region

#Region "Constructors"
	''' <summary>
	''' Assigns through the property, replacing the RevenueGroupByMonth field default.
	''' </summary>
	Public Sub New(ByVal SummaryDataSegmentationType As SummaryDataSegmentationTypeEnum)
		Me.SummaryDataSegmentationType = SummaryDataSegmentationType
	End Sub
#End Region

#Region "Methods"
#Region "Get Summary Data"

	Private mobj_GetSummaryDataCommand As WC_RelayCommand
	''' <summary>
	''' Created lazily on first read; its can-execute test always returns True.
	''' </summary>
	Public ReadOnly Property GetSummaryDataCommand() As WC_RelayCommand
		Get
			If mobj_GetSummaryDataCommand Is Nothing Then
				mobj_GetSummaryDataCommand = New WC_RelayCommand(Sub(a) GetSummaryDataCommandMethod(), Function(param) True)
			End If
			Return mobj_GetSummaryDataCommand
		End Get
	End Property

	''' <summary>
	''' Fetches the raw rows once, then pivots the same collection once for each operation in
	''' SummaryOperations, storing each result in its own field.
	''' </summary>
	Public Sub GetSummaryDataCommandMethod()

		Select Case Me.SummaryDataSegmentationType
			Case SummaryDataSegmentationTypeEnum.RevenueGroupByMonth
				Dim objCorpUtilities As New WC_WelraNoUtilities()

				' These defaults stand for an unset filter: "All" for the organisation type and -1
				' for each ID.
				Dim strOrgType As String = "All"
				Dim intRepID As Integer = -1
				Dim intDeptID As Integer = -1
				Dim intSubDeptID As Integer = -1

				If CurrentOtherFilterValue1 IsNot Nothing Then
					strOrgType = CurrentOtherFilterValue1.ToString
				End If

				If CurrentOtherFilterValue2 IsNot Nothing Then
					' CInt converts a boxed number or numeric string, so "12" becomes 12; a value
					' it cannot convert raises an exception and stops the load.
					intRepID = CInt(CurrentOtherFilterValue2)
				End If

				If CurrentOtherFilterValue3 IsNot Nothing Then
					intDeptID = CInt(CurrentOtherFilterValue3)
				End If

				If CurrentOtherFilterValue4 IsNot Nothing Then
					intSubDeptID = CInt(CurrentOtherFilterValue4)
				End If

				' The date range, the fixed month granularity and the four filter values are all
				' passed to the fetch; the pivot settings below go on the new collection.
				mobj_SummaryDataElements = New WC_ObservableCollection_Pivot(Of WC_SummaryDataElement)(objCorpUtilities.GetCorpRevenueSegmentationData(Me.StartDate, Me.EndDate, WC_SummaryDataElement.TimePeriodTypeEnum.Month, strOrgType, intRepID, intDeptID, intSubDeptID))
				' Each time-period display name becomes a column, and each DisplayName becomes a
				' row key.
				mobj_SummaryDataElements.PivotPropertyName = "TimePeriodDisplayName"
				mobj_SummaryDataElements.PivotSegmentPropertyName = "DisplayName"

				mobj_SummaryDataElements.PivotDateYearPropertyName = "TimePeriodValue_Year"
				mobj_SummaryDataElements.PivotDateMonthPropertyName = "TimePeriodValue_Month"
				mobj_SummaryDataElements.PivotType = WC_ObservableCollection_Pivot(Of WC_SummaryDataElement).PivotTypeEnum.DateDisplayAsMonthAndYear

				' Only month and year reach the pivot, so the day is dropped; a StartDate in March
				' and an EndDate in June of the next year give months 3 and 6 with years one
				' apart.
				mobj_SummaryDataElements.PivotStartMonth = Me.StartDate.Month
				mobj_SummaryDataElements.PivotEndMonth = Me.EndDate.Month

				mobj_SummaryDataElements.PivotStartYear = Me.StartDate.Year
				mobj_SummaryDataElements.PivotEndYear = Me.EndDate.Year

				' Every operation block sets the value column and type before its PivotCollection
				' call. These settings are shared, so each block must set both or it would reuse
				' the previous block's column.
				If SummaryOperations.Contains(SummaryOperationEnum.Sum) Then
					mobj_SummaryDataElements.PivotValuePropertyName = "Value_Sum"
					mobj_SummaryDataElements.PivotValueType = Me.PivotValueDataTypeSum
					mobj_PivotedDataElements_Sum = mobj_SummaryDataElements.PivotCollection()
				End If

				If SummaryOperations.Contains(SummaryOperationEnum.Count) Then
					mobj_SummaryDataElements.PivotValuePropertyName = "Value_Count"
					mobj_SummaryDataElements.PivotValueType = Me.PivotValueDataTypeCount
					mobj_PivotedDataElements_Count = mobj_SummaryDataElements.PivotCollection()
				End If

				If SummaryOperations.Contains(SummaryOperationEnum.DistinctCount) Then
					mobj_SummaryDataElements.PivotValuePropertyName = "Value_DistinctCount"
					mobj_SummaryDataElements.PivotValueType = Me.PivotValueDataTypeDistinctCount
					mobj_PivotedDataElements_DistinctCount = mobj_SummaryDataElements.PivotCollection()
				End If

				If SummaryOperations.Contains(SummaryOperationEnum.Average) Then
					mobj_SummaryDataElements.PivotValuePropertyName = "Value_Average"
					mobj_SummaryDataElements.PivotValueType = Me.PivotValueDataTypeAvg
					mobj_PivotedDataElements_Avg = mobj_SummaryDataElements.PivotCollection()
				End If

				If SummaryOperations.Contains(SummaryOperationEnum.StandardDeviation) Then
					mobj_SummaryDataElements.PivotValuePropertyName = "Value_StandardDeviation"
					mobj_SummaryDataElements.PivotValueType = Me.PivotValueDataTypeSTD
					mobj_PivotedDataElements_STD = mobj_SummaryDataElements.PivotCollection()
				End If

		End Select

		' The choices are rebuilt from the Sum pivot even when Sum was not requested. In that case
		' they come from the last Sum result, which is empty before the first Sum load.
		Me.AvailableSegmentFilterValues.Clear()
		For Each SummaryDynamicObject As WC_DynamicObject In Me.PivotedDataElements_Sum
			' Each pivoted row contributes its segment value as text, so the list has one entry
			' per Sum row.
			Me.AvailableSegmentFilterValues.Add(SummaryDynamicObject(Me.PivotSegmentPropertyName).ToString)
		Next
		' Only SummaryDataElements is announced, although the pivoted collections and the segment
		' choices were also rebuilt above.
		OnPropertyChanged("SummaryDataElements")
	End Sub
#End Region

#Region "Get Other Filter Values"

	Private mobj_GetOtherFilterValuesCommand As WC_RelayCommand
	Public ReadOnly Property GetOtherFilterValuesCommand() As WC_RelayCommand
		Get
			If mobj_GetOtherFilterValuesCommand Is Nothing Then
				mobj_GetOtherFilterValuesCommand = New WC_RelayCommand(Sub(a) GetOtherFilterValuesCommandMethod(), Function(param) True)
			End If
			Return mobj_GetOtherFilterValuesCommand
		End Get
	End Property

	''' <summary>
	''' Reloads the first three choice lists as new collections; AvailableOther4FilterValues is left
	''' as it was.
	''' </summary>
	Public Sub GetOtherFilterValuesCommandMethod()
		Dim objCorpUtilities As New WC_WelraNoUtilities

		mobj_AvailableOther1FilterValues = New WC_ObservableCollection_Pivot(Of WC_NameValue)(objCorpUtilities.GetCorpOrgTypeFilterList())
		mobj_AvailableOther2FilterValues = New WC_ObservableCollection_Pivot(Of WC_NameValue)(objCorpUtilities.GetCorpSalesRepFilterList())
		mobj_AvailableOther3FilterValues = New WC_ObservableCollection_Pivot(Of WC_NameValue)(objCorpUtilities.GetCorpDepartmentSubDepartmentFilterList())
	End Sub

#End Region

#Region "Filter Command"

	Private mobj_FilterCommand As WC_RelayCommand
	Public ReadOnly Property FilterCommand() As WC_RelayCommand
		Get
			If mobj_FilterCommand Is Nothing Then
				mobj_FilterCommand = New WC_RelayCommand(Sub(a) FilterCommandMethod(), Function(param) True)
			End If
			Return mobj_FilterCommand
		End Get
	End Property

	''' <summary>
	''' Each of the five views gets the same predicate and is refreshed so it re-evaluates at once.
	''' A view whose operation was never loaded still holds its empty initial collection.
	''' </summary>
	Public Sub FilterCommandMethod()
		PivotedDataElements_Sum.CollectionView.Filter = AddressOf SegmentFilterMethod
		PivotedDataElements_Sum.CollectionView.Refresh()

		PivotedDataElements_Count.CollectionView.Filter = AddressOf SegmentFilterMethod
		PivotedDataElements_Count.CollectionView.Refresh()

		PivotedDataElements_DistinctCount.CollectionView.Filter = AddressOf SegmentFilterMethod
		PivotedDataElements_DistinctCount.CollectionView.Refresh()

		PivotedDataElements_Avg.CollectionView.Filter = AddressOf SegmentFilterMethod
		PivotedDataElements_Avg.CollectionView.Refresh()

		PivotedDataElements_STD.CollectionView.Filter = AddressOf SegmentFilterMethod
		PivotedDataElements_STD.CollectionView.Refresh()
	End Sub

	''' <summary>
	''' Keeps a row when any entry of SegmentFilters equals the row's segment value, ignoring case
	''' and surrounding spaces. For example, " North " matches "north", but "Nor" does not.
	''' </summary>
	Public Function SegmentFilterMethod(obj As Object) As Boolean
		Dim summaryDataElement As WC_DynamicObject = TryCast(obj, WC_DynamicObject)
		Dim blnReturnValue As Boolean = False

		' Stops at the first match, so duplicate entries in SegmentFilters change nothing.
		For Each strSegment As String In SegmentFilters
			If strSegment.ToLower.Trim = summaryDataElement(Me.PivotSegmentPropertyName).ToString.ToLower.Trim Then
				blnReturnValue = True
				Exit For
			End If
		Next

		Return blnReturnValue
	End Function

#End Region

#End Region
End Class
