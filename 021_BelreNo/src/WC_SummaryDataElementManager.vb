' Copies summary values from the current row of a SqlDataReader onto a WC_SummaryDataElement,
' reading only the columns that the row has. Name and DisplayName never stay empty or whitespace,
' because a missing or blank value is replaced by OtherDisplayNameText. That text defaults to
' Other and can be changed on an instance before mapping.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_SummaryDataElementManager

#Region " Properties "
	''' <summary>
	''' Fallback caption for unnamed summary rows; changing it affects only later mapping calls on
	''' this instance.
	''' </summary>
	Private mstr_OtherDisplayNameText As String = "Other"
	Public Property OtherDisplayNameText
		Get
			Return mstr_OtherDisplayNameText
		End Get
		Set(value)
			mstr_OtherDisplayNameText = value
		End Set
	End Property

#End Region

	''' <summary>
	''' The reader must already be positioned on a row, because this method does not call Read.
	''' Numeric, date and time-period properties are assigned only when their column exists, so
	''' values already on obj survive when a query omits those columns.
	''' </summary>
	Public Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_SummaryDataElement)

		If WC_Data.DataReaderHasColumn("Name", DataReader) = True Then
			obj.Name = (WC_Data.GetDataReaderItemValue("Name", DataReader))
			' set to Blank title
			If String.IsNullOrEmpty(obj.Name.Trim()) Then
				obj.Name = OtherDisplayNameText
			End If
		Else
			obj.Name = OtherDisplayNameText
		End If

		' DisplayName is handled separately from Name, so one can fall back to the default while
		' the other keeps its value.
		If WC_Data.DataReaderHasColumn("DisplayName", DataReader) = True Then
			obj.DisplayName = (WC_Data.GetDataReaderItemValue("DisplayName", DataReader))
			' set to Blank title
			If String.IsNullOrEmpty(obj.DisplayName.Trim()) Then
				obj.DisplayName = OtherDisplayNameText
			End If
		Else
			obj.DisplayName = OtherDisplayNameText
		End If

		If WC_Data.DataReaderHasColumn("Value_Count", DataReader) = True Then
			obj.Value_Count = (WC_Data.GetDataReaderItemValue("Value_Count", DataReader))
		End If

		If WC_Data.DataReaderHasColumn("Value_DistinctCount", DataReader) = True Then
			obj.Value_DistinctCount = (WC_Data.GetDataReaderItemValue("Value_DistinctCount", DataReader))
		End If

		If WC_Data.DataReaderHasColumn("Value_Sum", DataReader) = True Then
			obj.Value_Sum = (WC_Data.GetDataReaderItemValue("Value_Sum", DataReader))
		End If

		If WC_Data.DataReaderHasColumn("Value_StandardDeviation", DataReader) = True Then
			obj.Value_StandardDeviation = (WC_Data.GetDataReaderItemValue("Value_StandardDeviation", DataReader))
		End If

		If WC_Data.DataReaderHasColumn("Value_Average", DataReader) = True Then
			obj.Value_Average = (WC_Data.GetDataReaderItemValue("Value_Average", DataReader))
		End If

		If WC_Data.DataReaderHasColumn("StartDate", DataReader) = True Then
			obj.StartDate = (WC_Data.GetDataReaderItemValue("StartDate", DataReader))
		End If
		If WC_Data.DataReaderHasColumn("EndDate", DataReader) = True Then
			obj.EndDate = (WC_Data.GetDataReaderItemValue("EndDate", DataReader))
		End If
		If WC_Data.DataReaderHasColumn("TimePeriodValue_Month", DataReader) = True Then
			obj.TimePeriodValue_Month = (WC_Data.GetDataReaderItemValue("TimePeriodValue_Month", DataReader))
		End If

		If WC_Data.DataReaderHasColumn("TimePeriodValue_Day", DataReader) = True Then
			obj.TimePeriodValue_Day = (WC_Data.GetDataReaderItemValue("TimePeriodValue_Day", DataReader))
		End If

		If WC_Data.DataReaderHasColumn("TimePeriodValue_Year", DataReader) = True Then
			obj.TimePeriodValue_Year = (WC_Data.GetDataReaderItemValue("TimePeriodValue_Year", DataReader))
		End If

	End Sub

End Class
