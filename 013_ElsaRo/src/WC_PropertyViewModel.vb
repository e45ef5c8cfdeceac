''' <summary>
''' Holds simple data: a month number paired with display text, and a service period made of a start
''' date and an end date.
''' </summary>
Public Class MonthListObject

	Private mint_MonthNumber As Integer = 1
	Private mstr_MonthText As String = "1  - January"
	Public Property MonthNumber() As Integer
		Get
			Return mint_MonthNumber
		End Get
		Set(ByVal Value As Integer)
			mint_MonthNumber = Value
		End Set
	End Property

	''' <summary>
	''' With no As clause, this property is typed Object and accepts any value.
	''' </summary>
	Public Property MonthText
		Get
			Return mstr_MonthText
		End Get
		Set(ByVal Value)
			mstr_MonthText = Value
		End Set
	End Property

End Class

Public Class ServicePeriod

	''' <summary>
	''' Both dates default to the moment of construction and are read separately, so a new period
	''' spans at most the few ticks between the two reads.
	''' </summary>
	Private mdte_StartDate As Date = Date.Now()
	Private mdte_EndDate As Date = Date.Now()

	Public Property StartDate As Date
		Get
			Return mdte_StartDate
		End Get
		Set(value As Date)
			mdte_StartDate = value
		End Set
	End Property

	Public Property EndDate As Date
		Get
			Return mdte_EndDate
		End Get
		Set(value As Date)
			mdte_EndDate = value
		End Set
	End Property
End Class
