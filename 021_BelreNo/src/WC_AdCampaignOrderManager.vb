Imports WelviNo
Imports System.Data.SqlClient

Public Class WC_AdCampaignOrderManager

  Public Sub Insert(obj As WC_AdCampaignOrder, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
    Try
      Dim Command As String = "Insert Into AdCampaignOrder" & _
                        "(AdCampaignID, SoldBy, OrgName, BusinessCategory, ContactPerson, Title, Address1, Address2, City, State, Zip, Phone, Fax, Mobile, Email, Website, PaymentType, CardType, CardNumber, NameOnCard, PIN, ValidThruMonth, ValidThruYear, CC_Address1, CC_Address2, CC_City, CC_State, CC_Zip, CC_Phone, CheckNumber, InvoiceNum, ClientProfileID, ProfileID, Comments, Tax, InitialPayment, OrderDate, AdContactPerson, AdContactTitle, AdContactPhone, AdContactEmail, Status, Notes, AssignedTo)" & _
                        "VALUES(" & obj.AdCampaignID.ToString() & ", " & obj.SoldBy.ToString() & ", " & WC_Data.GetStringSQLValue(obj.OrgName) & ", " & WC_Data.GetStringSQLValue(obj.BusinessCategory) & ", " & WC_Data.GetStringSQLValue(obj.ContactPerson) & ", " & WC_Data.GetStringSQLValue(obj.Title) & ", " & WC_Data.GetStringSQLValue(obj.Address1) & ", " & WC_Data.GetStringSQLValue(obj.Address2) & ", " & WC_Data.GetStringSQLValue(obj.City) & ", " & WC_Data.GetStringSQLValue(obj.State) & ", " & WC_Data.GetStringSQLValue(obj.Zip) & ", " & WC_Data.GetStringSQLValue(obj.Phone) & ", " & WC_Data.GetStringSQLValue(obj.Fax) & ", " & WC_Data.GetStringSQLValue(obj.Mobile) & ", " & WC_Data.GetStringSQLValue(obj.Email) & ", " & WC_Data.GetStringSQLValue(obj.Website) & ", " & obj.PaymentType.ToString() & ", " & WC_Data.GetStringSQLValue(obj.CardType) & ", " & WC_Data.GetStringSQLValue(obj.CardNumber) & ", " & WC_Data.GetStringSQLValue(obj.NameOnCard) & ", " & WC_Data.GetStringSQLValue(obj.PIN) & ", " & obj.ValidThruMonth.ToString() & ", " & obj.ValidThruYear.ToString() & ", " & WC_Data.GetStringSQLValue(obj.CC_Address1) & ", " & WC_Data.GetStringSQLValue(obj.CC_Address2) & ", " & WC_Data.GetStringSQLValue(obj.CC_City) & ", " & WC_Data.GetStringSQLValue(obj.CC_State) & ", " & WC_Data.GetStringSQLValue(obj.CC_Zip) & ", " & WC_Data.GetStringSQLValue(obj.CC_Phone) & ", " & WC_Data.GetStringSQLValue(obj.CheckNumber) & ", " & obj.InvoiceNum.ToString() & ", " & obj.ClientProfileID.ToString() & ", " & obj.ProfileID.ToString() & ", " & WC_Data.GetStringSQLValue(obj.Comments) & ", " & obj.Tax.ToString() & ", " & obj.InitialPayment.ToString() & ", " & WC_Data.GetDateSQLValue(obj.OrderDate) & ", " & WC_Data.GetStringSQLValue(obj.AdContactPerson) & ", " & WC_Data.GetStringSQLValue(obj.AdContactTitle) & ", " & WC_Data.GetStringSQLValue(obj.AdContactPhone) & ", " & WC_Data.GetStringSQLValue(obj.AdContactEmail) & ", " & WC_Data.GetStringSQLValue(obj.Status) & ", " & WC_Data.GetStringSQLValue(obj.Notes) & ", " & obj.AssignedTo.ToString() & ")"
      Dim data As WC_Data = New WC_Data("")
      If TransactionConnection IsNot Nothing Then
        obj.OrderID = data.ExecuteInsertCommand(Command, TransactionConnection, TransactionObject)
      Else
        obj.OrderID = data.ExecuteInsertCommand(Command, Nothing, Nothing)
      End If
      data.Dispose()
    Catch ex As Exception
      Throw ex
    End Try
  End Sub

  Public Sub Update(obj As WC_AdCampaignOrder, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
    Try
      Dim Command As String = "Update AdCampaignOrder Set " & _
                        "AdCampaignID = " & obj.AdCampaignID.ToString() & ", SoldBy = " & obj.SoldBy.ToString() & ", OrgName = " & WC_Data.GetStringSQLValue(obj.OrgName) & ", BusinessCategory = " & WC_Data.GetStringSQLValue(obj.BusinessCategory) & ", ContactPerson = " & WC_Data.GetStringSQLValue(obj.ContactPerson) & ", Title = " & WC_Data.GetStringSQLValue(obj.Title) & ", Address1 = " & WC_Data.GetStringSQLValue(obj.Address1) & ", Address2 = " & WC_Data.GetStringSQLValue(obj.Address2) & ", City = " & WC_Data.GetStringSQLValue(obj.City) & ", State = " & WC_Data.GetStringSQLValue(obj.State) & ", Zip = " & WC_Data.GetStringSQLValue(obj.Zip) & ", Phone = " & WC_Data.GetStringSQLValue(obj.Phone) & ", Fax = " & WC_Data.GetStringSQLValue(obj.Fax) & ", Mobile = " & WC_Data.GetStringSQLValue(obj.Mobile) & ", Email = " & WC_Data.GetStringSQLValue(obj.Email) & ", Website = " & WC_Data.GetStringSQLValue(obj.Website) & ", PaymentType = " & obj.PaymentType.ToString() & ", CardType = " & WC_Data.GetStringSQLValue(obj.CardType) & ", CardNumber = " & WC_Data.GetStringSQLValue(obj.CardNumber) & ", NameOnCard = " & WC_Data.GetStringSQLValue(obj.NameOnCard) & ", PIN = " & WC_Data.GetStringSQLValue(obj.PIN) & ", ValidThruMonth = " & obj.ValidThruMonth.ToString() & ", ValidThruYear = " & obj.ValidThruYear.ToString() & ", CC_Address1 = " & WC_Data.GetStringSQLValue(obj.CC_Address1) & ", CC_Address2 = " & WC_Data.GetStringSQLValue(obj.CC_Address2) & ", CC_City = " & WC_Data.GetStringSQLValue(obj.CC_City) & ", CC_State = " & WC_Data.GetStringSQLValue(obj.CC_State) & ", CC_Zip = " & WC_Data.GetStringSQLValue(obj.CC_Zip) & ", CC_Phone = " & WC_Data.GetStringSQLValue(obj.CC_Phone) & ", CheckNumber = " & WC_Data.GetStringSQLValue(obj.CheckNumber) & ", InvoiceNum = " & obj.InvoiceNum.ToString() & ", ClientProfileID = " & obj.ClientProfileID.ToString() & ", ProfileID = " & obj.ProfileID.ToString() & ", Comments = " & WC_Data.GetStringSQLValue(obj.Comments) & ", Tax = " & obj.Tax.ToString() & ", InitialPayment = " & obj.InitialPayment.ToString() & ", OrderDate = " & WC_Data.GetDateSQLValue(obj.OrderDate) & ", AdContactPerson = " & WC_Data.GetStringSQLValue(obj.AdContactPerson) & ", AdContactTitle = " & WC_Data.GetStringSQLValue(obj.AdContactTitle) & ", AdContactPhone = " & WC_Data.GetStringSQLValue(obj.AdContactPhone) & ", AdContactEmail = " & WC_Data.GetStringSQLValue(obj.AdContactEmail) & ", Status = " & WC_Data.GetStringSQLValue(obj.Status) & ", Notes = " & WC_Data.GetStringSQLValue(obj.Notes) & ", AssignedTo = " & obj.AssignedTo.ToString() & " Where OrderID = " & obj.OrderID.ToString()
      Dim data As WC_Data = New WC_Data("")
      If TransactionConnection IsNot Nothing Then
        data.ExecuteUpdateCommand(Command, TransactionConnection, TransactionObject)
      Else
        data.ExecuteUpdateCommand(Command, Nothing, Nothing)
      End If
      data.Dispose()
    Catch ex As Exception
      Throw ex
    End Try
  End Sub

  Public Sub Delete(obj As WC_AdCampaignOrder, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
    Try
      Dim Command As String = "Delete From AdCampaignOrder Where OrderID = " & obj.OrderID.ToString()
      Dim data As WC_Data = New WC_Data("")
      If TransactionConnection IsNot Nothing Then
        data.ExecuteDeleteCommand(Command, TransactionConnection, TransactionObject)
      Else
        data.ExecuteDeleteCommand(Command, Nothing, Nothing)
      End If
      data.Dispose()
    Catch ex As Exception
      Throw ex
    End Try
  End Sub

  Public Sub Save(objCollection As List(Of WC_AdCampaignOrder))
    Dim data As WC_Data = New WC_Data("")
    data.Connection.Open()
    Dim objSqlTransaction As SqlTransaction = data.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
    Try
      For Each Obj As WC_AdCampaignOrder In objCollection
        If Obj.OrderID = 0 Then 'jic there's an attempt to delete something that wasn't ever "new'ly saved
          Obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
        End If
        Select Case Obj.ObjectCollectionState
          Case WC_DataStructureBase.WC_ObjectCollectionState.Added
            Insert(Obj, data.Connection, objSqlTransaction)

          Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
            Update(Obj, data.Connection, objSqlTransaction)

          Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
            Delete(Obj, data.Connection, objSqlTransaction)

        End Select
      Next
      objSqlTransaction.Commit()
      For Each Obj As WC_AdCampaignOrder In objCollection
        Obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
      Next
      Return
    Catch ex As Exception 'jic
      WC_SQLTransaction.RollBackTransaction(objSqlTransaction, ex)
    Finally
      data.Dispose()
    End Try
  End Sub

  Public Function CreateOrdersAndDetailsRecords(Orders As List(Of WC_AdCampaignOrder)) As Boolean
    Dim Success As Boolean = False
    Dim data As WC_Data = New WC_Data("")
    data.Connection.Open()
    Dim objSqlTransaction As SqlTransaction = data.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
    Try
      For Each order As WC_AdCampaignOrder In Orders
        Insert(order, data.Connection, objSqlTransaction)
        If order.OrderDetails.Count > 0 Then
          Dim DetailsManager As New WC_AdCampaignOrderDetailsManager
          For Each od As WC_AdCampaignOrderDetails In order.OrderDetails
            od.OrderID = order.OrderID
            DetailsManager.Insert(od, data.Connection, objSqlTransaction)
          Next
        End If
      Next
      objSqlTransaction.Commit()
      Success = True
    Catch ex As Exception 'jic
      WC_SQLTransaction.RollBackTransaction(objSqlTransaction, ex)
      Throw ex
    Finally
      data.Dispose()
    End Try
    Return Success
  End Function

  Public Function GetAdCampaignOrderInfoForInvoiceCreation(OrderID As Integer) As DataTable
    Dim dt As DataTable = New DataTable
    Dim data As WC_Data = New WC_Data("")
    Try
      Dim strSql As String = ""
      Dim xml As XElement = <xml><![CDATA[

Select 
 Profile.ReportName
, AdCampaign.Descr as Campaign
, AdCampaign.SalesID 
, AdCampaignAgreement.InvoiceMethod
, AdCampaignOrder.*,  AdCampaignOrderDetails.*
, ISNULL((Select Top 1 Username From users Where Users.UserNum = AdCampaignOrder.SoldBy), '') as SoldByName 
, (AdCampaignOrderDetails.Rate * AdCampaignOrderDetails.Quantity) as Amount
, ISNULL((Select top 1 ItemName From RevenueItems Where RevenueItems.itemnum = AdCampaignOrderDetails.ItemNum), '') as ItemName
From 
AdCampaignOrder Inner Join AdCampaignOrderDetails On AdCampaignOrder.OrderID = AdCampaignOrderDetails.OrderID
Inner Join AdCampaign On AdCampaignOrder.AdCampaignID = AdCampaign.AdCampaignID
Inner Join AdCampaignAgreement On AdCampaignAgreement.AgreementID = AdCampaign.AgreementID
left outer Join profile on AdCampaign.profileID = profile.ProfileID


                                                   ]]></xml>
      strSql = xml.Value
      strSql = strSql & " Where AdCampaignOrder.OrderID = " & OrderID.ToString()
      Dim da As SqlClient.SqlDataAdapter = data.GetDataAdapter(strSql, Nothing, Nothing, CommandType.Text, Nothing)
      da.Fill(dt)
    Catch ex As Exception
      Throw ex
    Finally
      data.Dispose()
    End Try
    Return dt
  End Function

  Public Function GetAdCampaignOrderList(OrderIDs As List(Of Integer)) As List(Of WC_AdCampaignOrder)
    Dim objCollection As List(Of WC_AdCampaignOrder) = New List(Of WC_AdCampaignOrder)
    Dim data As WC_Data = New WC_Data("")
    Try
      If OrderIDs.Count > 0 Then
        Dim strsql As String = "Select * From AdCampaignOrder Where OrderID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(OrderIDs, False) & ")"
        data.OpenDataReader(strsql, CommandType.Text, Nothing)
        While (data.DataReader.Read())
          Dim obj As WC_AdCampaignOrder = New WC_AdCampaignOrder
          MapDataReaderToObject(data.DataReader, obj)
          obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
          objCollection.Add(obj)
        End While
        data.CloseDataReader()
      End If
    Catch ex As Exception
      Throw ex
    Finally
      data.Dispose()
    End Try
    Return objCollection
  End Function

  Public Function GetAdCampaignOrderList() As List(Of WC_AdCampaignOrder)
    Dim objCollection As List(Of WC_AdCampaignOrder) = New List(Of WC_AdCampaignOrder)
    Dim data As WC_Data = New WC_Data("")
    Try
      Dim strsql As String = "Select * From AdCampaignOrder"
      data.OpenDataReader(strsql, CommandType.Text, Nothing)
      While (data.DataReader.Read())
        Dim obj As WC_AdCampaignOrder = New WC_AdCampaignOrder
        MapDataReaderToObject(data.DataReader, obj)
        obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
        objCollection.Add(obj)
      End While
      data.CloseDataReader()
    Catch ex As Exception
      Throw ex
    Finally
      data.Dispose()
    End Try
    Return objCollection
  End Function

  Public Function GetAdCampaignOrderListByProfileID(ProfileIDs As List(Of Integer)) As List(Of WC_AdCampaignOrder)
    Dim objCollection As List(Of WC_AdCampaignOrder) = New List(Of WC_AdCampaignOrder)
    Dim data As WC_Data = New WC_Data("")
    Try
      If ProfileIDs.Count > 0 Then
        Dim strsql As String = "Select * From AdCampaignOrder Where ProfileID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False) & ")"
        data.OpenDataReader(strsql, CommandType.Text, Nothing)
        While (data.DataReader.Read())
          Dim obj As WC_AdCampaignOrder = New WC_AdCampaignOrder
          MapDataReaderToObject(data.DataReader, obj)
          obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
          objCollection.Add(obj)
        End While
        data.CloseDataReader()
      End If
    Catch ex As Exception
      Throw ex
    Finally
      data.Dispose()
    End Try
    Return objCollection
  End Function

  Public Function GetAdCampaignOrdersForRenewalsByRepDataTable(RepIDs As List(Of Integer), ChamberID As Integer, StatusID As Integer, Cancelled As String) As DataTable
    ' NOTE: FOR THE WHERE CLAUSE ADDITIONS FOR THE TASK TYPES PASSED IN, PLEASE MAKE SURE TO USE THIS KEY FORMAT
    '[[TaskTypeWhere]]
    Dim dt As DataTable = New DataTable
    Dim data As WC_Data = New WC_Data("")
    Try
      Dim strSql As String = ""
      Dim xml As XElement =
          <xml><![CDATA[
                                                       with tmp as
(
SELECT
AdCampaignOrder.OrderID
, Rep = CASE WHEN AdCampaignOrder.AssignedTo > 0 THEN ISNULL((Select Users.UserName From Users Where Users.UserNum = AdCampaignOrder.AssignedTo), '') ELSE ISNULL((Select Users.UserName From Users Where Users.UserNum = AdCampaignOrder.SoldBy), '') END
, OrgName = ISNULL((AdCampaignOrder.OrgName), '')
, AdContactPerson = ISNULL((AdCampaignOrder.ContactPerson), '')
, AdContactEmail = ISNULL((AdCampaignOrder.Email), '')
, AdContactPhone = ISNULL((AdCampaignOrder.Phone), '')
, ProfileID = ISNULL((AdCampaignOrder.ProfileID), 0)
, AssignedTo = ISNULL((AdCampaignOrder.AssignedTo), 0)
, DateStarted = CASE WHEN OrderDetails.ServicePeriod_StartPeriod > OrderDetails.DateCompleted THEN ISNULL((OrderDetails.ServicePeriod_StartPeriod), '1/1/1900') ELSE ISNULL((OrderDetails.DateCompleted), '1/1/1900') END
, DateCompleted = CASE WHEN OrderDetails.ServicePeriod_StartPeriod > OrderDetails.DateCompleted THEN ISNULL((OrderDetails.ServicePeriod_EndPeriod), '1/1/1900') ELSE ISNULL((DATEADD(day, DATEDIFF(day, OrderDetails.ServicePeriod_StartPeriod, OrderDetails.ServicePeriod_EndPeriod), OrderDetails.DateCompleted)), '1/1/1900') END
, DateCompletedMonth = datename(month, '1/1/1900')
, DateCompletedYear = datename(year, '1/1/1900')
, AssignedToTemp = CASE WHEN AdCampaignOrder.AssignedTo > 0 THEN AdCampaignOrder.AssignedTo ELSE AdCampaignOrder.SoldBy END
, SoldBy = ISNULL((AdCampaignOrder.SoldBy), 0)
, ContractAmount = ISNULL((Select Sum(Rate) From AdCampaignOrderDetails Where AdCampaignOrder.OrderID = AdCampaignOrderDetails.OrderID), 0)
, ChamberProfileID = ISNULL((AdProfileMapping.ChamberProfileID), 0)
, ClientProfileID = ISNULL((AdProfileMapping.ClientProfileID), 0)
, ReportName = ISNULL((Profile.ReportName), '')
, AdCampaignID = ISNULL((AdCampaignOrder.AdCampaignID), 0)
, AdCampaignOrderRenewalsID = ISNULL(OrderRenewal.AdCampaignOrderRenewalsID, 0)
, Notes = ISNULL(OrderRenewal.Notes, '')
, StatusID = ISNULL(OrderRenewal.StatusID, 1)
, RenewalOrderID = ISNULL((OrderRenewal.RenewalOrderID), 0)
, Category = ISNULL((STUFF((Select ', ' + CAST(ChamberCategoryMapping.ChamberCategory as varchar(150)) From ChamberCategoryMapping Left Outer Join AdProfileCategoryMapping On ChamberCategoryMapping.ChamberCategoryMappingID = AdProfileCategoryMapping.ChamberCategoryMappingID Where AdProfileCategoryMapping.AdProfileMappingID = AdProfileMapping.ID for xml path('')),1,1,'')), '')
, OriginalOrderDetailsCount = ISNULL((Select Count(*) From AdCampaignOrderDetails Where AdCampaignOrder.OrderID = AdCampaignOrderDetails.OrderID And AdCampaignOrderDetails.ItemNum in (230,219,188,44,187,217,216,111,113,117,116,115,114,112,110)), 0)
, AppointmentDate = ISNULL((Tasks.Tasks_DateDue), '1/1/1900')
, AppointmentTaskID = ISNULL((Tasks.Tasks_TaskID), 0)
FROM AdCampaignOrder 
Left Outer Join AdProfileMapping On AdCampaignOrder.ProfileID = AdProfileMapping.CorpProfileID
Left Outer Join Profile On AdProfileMapping.ChamberProfileID = Profile.ProfileId
Inner Join AdCampaign On AdCampaignOrder.AdCampaignID = AdCampaign.AdCampaignID
Inner Join AdCampaignAgreement On AdCampaign.AgreementID = AdCampaignAgreement.AgreementID
Outer Apply (Select Top 1 AdCampaignOrderDetails.ServicePeriod_EndPeriod, AdCampaignOrderDetails.Cancelled, AdCampaignOrderDetails.ServicePeriod_StartPeriod, AdCampaignOrderDetails.DateCompleted From AdCampaignOrderDetails Where AdCampaignOrder.OrderID = AdCampaignOrderDetails.OrderID) As OrderDetails
Outer Apply (Select Top 1 AdCampaignOrderRenewals.RenewalOrderID, AdCampaignOrderRenewals.AdCampaignOrderRenewalsID, AdCampaignOrderRenewals.StatusID, AdCampaignOrderRenewals.Notes From AdCampaignOrderRenewals Where AdCampaignOrder.OrderID = AdCampaignOrderRenewals.OrderID) As OrderRenewal 
Outer Apply (Select top 1 Tasks_TaskID, Tasks_DateDue From Task_View Where Tasks_ProfileID = AdCampaignOrder.ProfileID And Tasks_Closed = 0 And [[TaskTypeWhere]] And Tasks_DateDue > OrderDetails.DateCompleted Order By Tasks_DateDue Desc) Tasks 
Where AdCampaignAgreement.Closed = 0 And OrderDetails.Cancelled = 0
)
SELECT 
OrderID
, Rep
, OrgName
, AdContactPerson
, AdContactEmail
, AdContactPhone
, ProfileID
, AssignedTo
, DateStarted
, DateCompleted
, DateCompletedMonth = ISNULL((datename(month, DateCompleted)), datename(month, '1/1/1900'))
, DateCompletedYear = ISNULL((datename(year, DateCompleted)), datename(year, '1/1/1900'))
, AssignedToTemp
, SoldBy
, ContractAmount
, ChamberProfileID
, ClientProfileID
, ReportName
, AdCampaignID
, AdCampaignOrderRenewalsID 
, Notes
, StatusID
, RenewalOrderID
, Category
, OriginalOrderDetailsCount
, AppointmentDate
, AppointmentTaskID 
FROM tmp 
                                                   ]]></xml>
      strSql = xml.Value
      ' Now we'll do this parsing with the passed in list of task types to create the right syntax to insert into the where clause
      Dim TaskTypes As ArrayList = WC_ArrayListHelper.ConvertCommaSeperatedStringToArrayList(WC_WelraNoUtilities.DigitalMediaTaskTypes(), False)
      Dim TaskTypeString As String = " Tasks_TaskType in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(TaskTypes, True) & ")"
      strSql = strSql.Replace("[[TaskTypeWhere]]", TaskTypeString)
      ' And now we'll add the final where clause stuff
      strSql = strSql & " Where OriginalOrderDetailsCount > 0"
      If RepIDs.Count > 0 Then
        strSql = strSql & " And AssignedToTemp In (" & WC_ListHelper.ConvertListToCommaSeperatedString(RepIDs, False) & ")"
      End If
      If ChamberID > 0 Then
        strSql = strSql & " And ChamberProfileID = " & ChamberID.ToString()
      End If
      If StatusID > 0 Then
        strSql = strSql & " And StatusID = " & StatusID.ToString()
      ElseIf StatusID = -1 Then
        ' This means we want All but the renewal statuses that don't need to be renewed, so we'll use the status view to grab those IDs
        Dim Status As WC_AdCampaignOrderStatus = New WC_AdCampaignOrderStatus()
        strSql = strSql & " And StatusID Not In (" & Status.DigitalMediaRenewalExclusionStatusIDs & ")"
      End If
      Dim da As SqlClient.SqlDataAdapter = data.GetDataAdapter(strSql, Nothing, Nothing, CommandType.Text, Nothing)
      da.Fill(dt)
    Catch ex As Exception
      Throw ex
    Finally
      data.Dispose()
    End Try
    Return dt
  End Function

  Public Sub MapDataReaderToObject(DataReader As SqlDataReader, obj As WC_AdCampaignOrder)
    If WC_Data.DataReaderHasColumn("OrderID", DataReader) = True Then
      obj.OrderID = WC_Data.GetDataReaderItemValue("OrderID", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("AdCampaignID", DataReader) = True Then
      obj.AdCampaignID = WC_Data.GetDataReaderItemValue("AdCampaignID", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("SoldBy", DataReader) = True Then
      obj.SoldBy = WC_Data.GetDataReaderItemValue("SoldBy", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("OrgName", DataReader) = True Then
      obj.OrgName = WC_Data.GetDataReaderItemValue("OrgName", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("BusinessCategory", DataReader) = True Then
      obj.BusinessCategory = WC_Data.GetDataReaderItemValue("BusinessCategory", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("ContactPerson", DataReader) = True Then
      obj.ContactPerson = WC_Data.GetDataReaderItemValue("ContactPerson", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("Title", DataReader) = True Then
      obj.Title = WC_Data.GetDataReaderItemValue("Title", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("Address1", DataReader) = True Then
      obj.Address1 = WC_Data.GetDataReaderItemValue("Address1", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("Address2", DataReader) = True Then
      obj.Address2 = WC_Data.GetDataReaderItemValue("Address2", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("City", DataReader) = True Then
      obj.City = WC_Data.GetDataReaderItemValue("City", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("State", DataReader) = True Then
      obj.State = WC_Data.GetDataReaderItemValue("State", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("Zip", DataReader) = True Then
      obj.Zip = WC_Data.GetDataReaderItemValue("Zip", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("Phone", DataReader) = True Then
      obj.Phone = WC_Data.GetDataReaderItemValue("Phone", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("Fax", DataReader) = True Then
      obj.Fax = WC_Data.GetDataReaderItemValue("Fax", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("Mobile", DataReader) = True Then
      obj.Mobile = WC_Data.GetDataReaderItemValue("Mobile", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("Email", DataReader) = True Then
      obj.Email = WC_Data.GetDataReaderItemValue("Email", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("Website", DataReader) = True Then
      obj.Website = WC_Data.GetDataReaderItemValue("Website", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("PaymentType", DataReader) = True Then
      obj.PaymentType = WC_Data.GetDataReaderItemValue("PaymentType", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("CardType", DataReader) = True Then
      obj.CardType = WC_Data.GetDataReaderItemValue("CardType", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("CardNumber", DataReader) = True Then
      obj.CardNumber = WC_Data.GetDataReaderItemValue("CardNumber", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("NameOnCard", DataReader) = True Then
      obj.NameOnCard = WC_Data.GetDataReaderItemValue("NameOnCard", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("PIN", DataReader) = True Then
      obj.PIN = WC_Data.GetDataReaderItemValue("PIN", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("ValidThruMonth", DataReader) = True Then
      obj.ValidThruMonth = WC_Data.GetDataReaderItemValue("ValidThruMonth", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("ValidThruYear", DataReader) = True Then
      obj.ValidThruYear = WC_Data.GetDataReaderItemValue("ValidThruYear", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("CC_Address1", DataReader) = True Then
      obj.CC_Address1 = WC_Data.GetDataReaderItemValue("CC_Address1", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("CC_Address2", DataReader) = True Then
      obj.CC_Address2 = WC_Data.GetDataReaderItemValue("CC_Address2", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("CC_City", DataReader) = True Then
      obj.CC_City = WC_Data.GetDataReaderItemValue("CC_City", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("CC_State", DataReader) = True Then
      obj.CC_State = WC_Data.GetDataReaderItemValue("CC_State", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("CC_Zip", DataReader) = True Then
      obj.CC_Zip = WC_Data.GetDataReaderItemValue("CC_Zip", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("CC_Phone", DataReader) = True Then
      obj.CC_Phone = WC_Data.GetDataReaderItemValue("CC_Phone", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("CheckNumber", DataReader) = True Then
      obj.CheckNumber = WC_Data.GetDataReaderItemValue("CheckNumber", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("InvoiceNum", DataReader) = True Then
      obj.InvoiceNum = WC_Data.GetDataReaderItemValue("InvoiceNum", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("ClientProfileID", DataReader) = True Then
      obj.ClientProfileID = WC_Data.GetDataReaderItemValue("ClientProfileID", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then
      obj.ProfileID = WC_Data.GetDataReaderItemValue("ProfileID", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("Comments", DataReader) = True Then
      obj.Comments = WC_Data.GetDataReaderItemValue("Comments", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("Tax", DataReader) = True Then
      obj.Tax = WC_Data.GetDataReaderItemValue("Tax", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("InitialPayment", DataReader) = True Then
      obj.InitialPayment = WC_Data.GetDataReaderItemValue("InitialPayment", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("OrderDate", DataReader) = True Then
      obj.OrderDate = WC_Data.GetDataReaderItemValue("OrderDate", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("AdContactPerson", DataReader) = True Then
      obj.AdContactPerson = WC_Data.GetDataReaderItemValue("AdContactPerson", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("AdContactTitle", DataReader) = True Then
      obj.AdContactTitle = WC_Data.GetDataReaderItemValue("AdContactTitle", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("AdContactPhone", DataReader) = True Then
      obj.AdContactPhone = WC_Data.GetDataReaderItemValue("AdContactPhone", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("AdContactEmail", DataReader) = True Then
      obj.AdContactEmail = WC_Data.GetDataReaderItemValue("AdContactEmail", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("Status", DataReader) = True Then
      obj.Status = WC_Data.GetDataReaderItemValue("Status", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("Notes", DataReader) = True Then
      obj.Notes = WC_Data.GetDataReaderItemValue("Notes", DataReader)
    End If
    If WC_Data.DataReaderHasColumn("AssignedTo", DataReader) = True Then
      obj.AssignedTo = WC_Data.GetDataReaderItemValue("AssignedTo", DataReader)
    End If
  End Sub

End Class
