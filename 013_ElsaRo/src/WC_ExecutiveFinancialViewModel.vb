' Loads revenue and payment series for a date range and category list through
' WC_ExecutiveFinancialManager, then derives summary figures from the revenue series. LoadData
' must run before any calculation method, because RevenueCollection is Nothing until then and
' enumerating it would fail. Revenue series are told apart by their Name, "Budget" or "Actual".
' Each actual value is paired with the category at the same position in CategoryList.
Imports WelviNo
Imports BelreNo

Public Class WC_ExecutiveFinancialViewModel
    Inherits WC_ViewModelBase

#Region "Private Variables"
    Private mobj_RevenueCollection As WC_ObservableCollection(Of WC_NamedList(Of WC_NameValue))
    Private mobj_PaymentCollection As WC_ObservableCollection(Of WC_NamedList(Of WC_NameValue))
    Private mobj_CategoryList As New List(Of String)
    Private mdte_EndDate As Date = Date.Now
    ''' <summary>
    ''' The default range covers the twelve months up to the moment the object is created.
    ''' </summary>
    Private mdte_StartDate As Date = DateAdd(DateInterval.Month, -12, Date.Now)
    Private mobj_ExecutiveFinancialManager As New WC_ExecutiveFinancialManager
#End Region

#Region "Properties"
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


    Public ReadOnly Property RevenueCollection As WC_ObservableCollection(Of WC_NamedList(Of WC_NameValue))
        Get
            Return mobj_RevenueCollection
        End Get
    End Property

    Public ReadOnly Property PaymentCollection As WC_ObservableCollection(Of WC_NamedList(Of WC_NameValue))
        Get
            Return mobj_PaymentCollection
        End Get
    End Property

    Public Property CategoryList As List(Of String)
        Get
            Return mobj_CategoryList
        End Get
        Set(value As List(Of String))
            mobj_CategoryList = value
        End Set
    End Property
#End Region

#Region "Methods"
    Public Sub LoadData()

        ' Both collections are replaced wholesale. Only the revenue query is filtered by
        ' CategoryList.
        mobj_RevenueCollection = mobj_ExecutiveFinancialManager.GetRevenueInformationForDateRange(StartDate, EndDate, CategoryList)
        mobj_PaymentCollection = mobj_ExecutiveFinancialManager.GetPaymentInformationForDateRange(StartDate, EndDate)

    End Sub

    Public Function GetCategoryListString() As String
        Dim tmp_Return As String = ""

        ' Joins the categories with ", " and no trailing separator, so {"Jan", "Feb"} gives "Jan,
        ' Feb"; an empty list gives "".
        For i = 0 To mobj_CategoryList.Count - 1
            If i < (mobj_CategoryList.Count - 1) Then
                tmp_Return = tmp_Return & mobj_CategoryList(i) & ", "
            Else
                tmp_Return = tmp_Return & mobj_CategoryList(i)
            End If
        Next

        Return tmp_Return
    End Function

    Public Function CalculateRevenueActualVsBudgetPercent() As Integer
        Dim int_Return As Integer = 0
        Dim dbl_ActualTotal As Double = 0, dbl_BudgetTotal As Double = 0

        ' Series with any name other than "Budget" or "Actual" add nothing to either total.
        For Each obj_RevenueRecord As WC_NamedList(Of WC_NameValue) In RevenueCollection
            For Each namevalue As WC_NameValue In obj_RevenueRecord
                If obj_RevenueRecord.Name = "Budget" Then
                    dbl_BudgetTotal += CDbl(namevalue.Value)
                ElseIf obj_RevenueRecord.Name = "Actual" Then
                    dbl_ActualTotal += CDbl(namevalue.Value)
                End If
            Next
        Next

        Try
            ' CInt rounds the percentage, so actual 90 against budget 120 gives 75. A zero budget
            ' yields an infinite or NaN ratio that CInt cannot convert, and the catch then reports
            ' 100.
            int_Return = CInt((dbl_ActualTotal / dbl_BudgetTotal) * 100)
        Catch ex As Exception
            int_Return = 100
        End Try

        Return int_Return
    End Function

    Public Function CalculateTotalRevenue() As Double
        Dim dbl_ActualTotal As Double = 0

        For Each obj_RevenueRecord As WC_NamedList(Of WC_NameValue) In RevenueCollection
            ' Only the "Actual" series counts toward total revenue.
            If obj_RevenueRecord.Name = "Actual" Then
                For Each namevalue As WC_NameValue In obj_RevenueRecord
                    dbl_ActualTotal += CDbl(namevalue.Value)
                Next
            End If
        Next

        Return dbl_ActualTotal
    End Function

    Public Function GetHighestMonth() As String
        Dim str_Return As String = "", int_MonthValue As Integer = 0

        For Each obj_RevenueRecord As WC_NamedList(Of WC_NameValue) In RevenueCollection
            If obj_RevenueRecord.Name = "Actual" Then
                ' The value's index is also used to index CategoryList, so the list must be at
                ' least as long as each actual series. The running maximum starts at 0, so if no
                ' value is positive the label stays empty.
                For i = 0 To obj_RevenueRecord.Count - 1
                    If CInt(obj_RevenueRecord(i).Value) > int_MonthValue Then
                        int_MonthValue = CInt(obj_RevenueRecord(i).Value)
                        ' Double quotes are stripped from the label before it is placed in the
                        ' HTML.
                        str_Return = mobj_CategoryList(i).Replace("""", "")
                    End If
                Next
            End If
        Next

        ' Returns an HTML fragment: the top amount as a whole number, then the category label in a
        ' small grey span.
        Return "$" & int_MonthValue.ToString & "<br /><span style=""font-size: 12px; font-weight: normal; font-color: #888888;"">(" & str_Return & ")</span>"
    End Function
#End Region

End Class
