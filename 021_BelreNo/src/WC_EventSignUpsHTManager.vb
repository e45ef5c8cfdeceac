' Reads, counts, updates and deletes pending sign-ups, and copies one into a real sign-up. Every
' read goes through SelectSignUps, which adds the profile's report name and member flag. When
' IncludePaymentTypesInDataMapping is True, it also adds the payment type name.
' CreateSignUpRecordFromHT copies the pending row's fields and inserts them through
' WC_EventSignUpManager within the caller's transaction. Removing the pending row with Delete is a
' separate call.
Imports System.Data.SqlClient
Imports WelviNo

''' <summary>
''' Sign-ups made on the website that wait for review (EventSignUpsHT table): reading, editing,
''' and turning one into a real sign-up.
''' </summary>
Public Class WC_EventSignUpsHTManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' The key EventSignUpID is not in this list. Update uses it only to find the row.
    ''' </summary>
    Private Shared ReadOnly mstr_Columns As String() = {"EventID", "ProfileID", "FName", "LName", "Phone", "Ext", "Email", "Address1", "Address2", "City", "State", "Zip", "ZipExt", "Comments", "DateCreated", "DateChanged", "Prefix", "Suffix", "Attendees", "Paid", "EventPriceID", "Amount", "Quantity", "OrgInd", "OrgName", "PaymentType", "CC_NameOnCard", "CC_BillingAddress", "CC_City", "CC_State", "CC_Zip", "CC_CardNumber", "CC_SecurityCode", "CC_MonthExpire", "CC_YearExpire", "CC_TypeOfCard", "SurveyResponseID", "PaymentTypeID"}

    ''' <summary>
    ''' Adds each sign-up's payment type name (PaymentTypes.PaymentType) when it is read.
    ''' </summary>
    Public Property IncludePaymentTypesInDataMapping As Boolean = False

    ''' <summary>
    ''' The query is rebuilt on each read, so changing IncludePaymentTypesInDataMapping affects the
    ''' next read. Because the joins are outer joins, rows without a profile or payment type still
    ''' come back, with '' and 0 in place of the missing values.
    ''' </summary>
    Private ReadOnly Property SelectSignUps As String
        Get
            Dim strSQL As String = "SELECT EventSignUpsHT.*, ISNULL(Profile.ReportName, '') AS ProfileReportName, ISNULL(Profile.Member, 0) AS ProfileMember"
            If IncludePaymentTypesInDataMapping Then strSQL &= ", ISNULL(PaymentTypes.PaymentType, '') AS PaymentTypeName"
            strSQL &= " FROM EventSignUpsHT LEFT OUTER JOIN Profile ON Profile.ProfileID = EventSignUpsHT.ProfileID"
            If IncludePaymentTypesInDataMapping Then strSQL &= " LEFT OUTER JOIN PaymentTypes ON PaymentTypes.PaymentTypeID = EventSignUpsHT.PaymentTypeID"
            Return strSQL
        End Get
    End Property

    Public Function GetAllEventSignUpsHTList() As List(Of WC_EventSignUpsHT)
        ' Rows are ordered by creation date, with the ID breaking ties, so rows created at the
        ' same moment keep a stable order.
        Return WC_ManagerDataAccess.GetList(Of WC_EventSignUpsHT)(Me, SelectSignUps & " ORDER BY EventSignUpsHT.DateCreated, EventSignUpsHT.EventSignUpID", Nothing)
    End Function

    Public Function GetEventSignUpsHTListByEventIDs(ByVal EventIDs As List(Of Integer)) As List(Of WC_EventSignUpsHT)
        ' An empty or Nothing list returns an empty list without querying.
        If EventIDs Is Nothing OrElse EventIDs.Count = 0 Then Return New List(Of WC_EventSignUpsHT)
        Dim prms As New List(Of SqlParameter)
        Dim strSQL As String = SelectSignUps & " WHERE EventSignUpsHT.EventID IN (" & WC_ManagerDataAccess.InList(EventIDs, "ID", prms) & ") ORDER BY EventSignUpsHT.DateCreated, EventSignUpsHT.EventSignUpID"
        Return WC_ManagerDataAccess.GetList(Of WC_EventSignUpsHT)(Me, strSQL, prms)
    End Function

    ''' <summary>
    ''' How many sign-ups wait for review across the events.
    ''' </summary>
    Public Function GetEventSignUpsHTCountByEventID(ByVal EventIDs As List(Of Integer)) As Integer
        ' An empty or Nothing list returns 0 without querying.
        If EventIDs Is Nothing OrElse EventIDs.Count = 0 Then Return 0
        Dim prms As New List(Of SqlParameter)
        Dim obj As Object = WC_ManagerDataAccess.ExecuteScalar(Me, "SELECT COUNT(*) FROM EventSignUpsHT WHERE EventID IN (" & WC_ManagerDataAccess.InList(EventIDs, "ID", prms) & ")", prms)
        Return If(obj Is Nothing, 0, CInt(obj))
    End Function

    Public Sub Update(ByVal obj As WC_EventSignUpsHT, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
        WC_ManagerDataAccess.StampChanged(obj)
        ' The change stamp is set before the write, so it is saved with the other columns.
        WC_ManagerDataAccess.UpdateObject(Me, "EventSignUpsHT", "EventSignUpID", obj, mstr_Columns, TransactionConnection, TransactionObject)
    End Sub

    Public Sub Delete(ByVal obj As WC_EventSignUpsHT, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
        WC_ManagerDataAccess.DeleteByKey(Me, "EventSignUpsHT", "EventSignUpID", obj.EventSignUpID, TransactionConnection, TransactionObject)
    End Sub

    ''' <summary>
    ''' Fills EventSignUp from the pending sign-up and inserts it (inside the given transaction when
    ''' there is one), so EventSignUp.EventSignUpID holds the new sign-up. A sign-up paid online by
    ''' card gets PaymentTypeIDToApplyForCreditCards when it has no payment type of its own.
    ''' </summary>
    Public Sub CreateSignUpRecordFromHT(ByVal EventSignUpHT As WC_EventSignUpsHT, ByVal EventSignUp As WC_EventSignUp, ByVal PaymentTypeIDToApplyForCreditCards As Integer, ByVal PaymentOption As WC_EventSignUp.PaymentOptions, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
        With EventSignUp
            .EventID = EventSignUpHT.EventID
            .ProfileID = EventSignUpHT.ProfileID
            .Prefix = EventSignUpHT.Prefix
            .FName = EventSignUpHT.FName
            .LName = EventSignUpHT.LName
            .Suffix = EventSignUpHT.Suffix
            .Phone = EventSignUpHT.Phone
            .Ext = EventSignUpHT.Ext
            .Email = EventSignUpHT.Email
            .Address1 = EventSignUpHT.Address1
            .Address2 = EventSignUpHT.Address2
            .City = EventSignUpHT.City
            .State = EventSignUpHT.State
            .Zip = EventSignUpHT.Zip
            .ZipExt = EventSignUpHT.ZipExt
            .Comments = EventSignUpHT.Comments
            .Attendees = EventSignUpHT.Attendees
            .Paid = EventSignUpHT.Paid
            .EventPriceID = EventSignUpHT.EventPriceID
            .Amount = EventSignUpHT.Amount
            .Quantity = EventSignUpHT.Quantity
            .OrgInd = EventSignUpHT.OrgInd
            .OrgName = EventSignUpHT.OrgName
            .CC_NameOnCard = EventSignUpHT.CC_NameOnCard
            .CC_BillingAddress = EventSignUpHT.CC_BillingAddress
            .CC_City = EventSignUpHT.CC_City
            .CC_State = EventSignUpHT.CC_State
            .CC_Zip = EventSignUpHT.CC_Zip
            .CC_CardNumber = EventSignUpHT.CC_CardNumber
            .CC_SecurityCode = EventSignUpHT.CC_SecurityCode
            .CC_MonthExpire = EventSignUpHT.CC_MonthExpire
            .CC_YearExpire = EventSignUpHT.CC_YearExpire
            .CC_TypeOfCard = EventSignUpHT.CC_TypeOfCard
            .SurveyResponseID = EventSignUpHT.SurveyResponseID
            ' The payment option comes from the caller, not from the pending row.
            .PaymentOption = PaymentOption
            .PaymentTypeID = EventSignUpHT.PaymentTypeID
            ' The card payment type is used only when the pending row has no payment type and
            ' HasOnlinePayment is True. A row's own payment type is never overwritten.
            If .PaymentTypeID <= 0 AndAlso EventSignUpHT.HasOnlinePayment Then .PaymentTypeID = PaymentTypeIDToApplyForCreditCards
            ' The pending row's creation time becomes the sign-up date, or the current time if it
            ' was never set.
            .SignUpDate = If(EventSignUpHT.DateCreated = Date.MinValue, Date.Now, EventSignUpHT.DateCreated)
        End With
        ' A new manager with the same connection string does the insert, passing the caller's
        ' connection and transaction through. The sign-up is therefore committed or rolled back
        ' with the caller's other steps.
        Dim objSignUpManager As New WC_EventSignUpManager With {.ConnectionString = Me.ConnectionString}
        objSignUpManager.Insert(EventSignUp, TransactionConnection, TransactionObject)
    End Sub

End Class
