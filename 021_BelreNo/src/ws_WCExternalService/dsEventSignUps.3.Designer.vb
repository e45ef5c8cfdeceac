Namespace ws_WCExternalService
Partial Public Class dsEventSignUps
    Inherits Global.System.Data.DataSet
    
    Partial Public Class EventSignUpsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnEventSignUps_EventSignUpID = New Global.System.Data.DataColumn("EventSignUps_EventSignUpID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_EventSignUpID)
            Me.columnEventSignUps_EventID = New Global.System.Data.DataColumn("EventSignUps_EventID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_EventID)
            Me.columnEventSignUps_ProfileID = New Global.System.Data.DataColumn("EventSignUps_ProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_ProfileID)
            Me.columnEventSignUps_FName = New Global.System.Data.DataColumn("EventSignUps_FName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_FName)
            Me.columnEventSignUps_LName = New Global.System.Data.DataColumn("EventSignUps_LName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_LName)
            Me.columnEventSignUps_Phone = New Global.System.Data.DataColumn("EventSignUps_Phone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Phone)
            Me.columnEventSignUps_Ext = New Global.System.Data.DataColumn("EventSignUps_Ext", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Ext)
            Me.columnEventSignUps_Email = New Global.System.Data.DataColumn("EventSignUps_Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Email)
            Me.columnEventSignUps_Address1 = New Global.System.Data.DataColumn("EventSignUps_Address1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Address1)
            Me.columnEventSignUps_Address2 = New Global.System.Data.DataColumn("EventSignUps_Address2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Address2)
            Me.columnEventSignUps_City = New Global.System.Data.DataColumn("EventSignUps_City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_City)
            Me.columnEventSignUps_State = New Global.System.Data.DataColumn("EventSignUps_State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_State)
            Me.columnEventSignUps_Zip = New Global.System.Data.DataColumn("EventSignUps_Zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Zip)
            Me.columnEventSignUps_ZipExt = New Global.System.Data.DataColumn("EventSignUps_ZipExt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_ZipExt)
            Me.columnEventSignUps_Comments = New Global.System.Data.DataColumn("EventSignUps_Comments", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Comments)
            Me.columnEventSignUps_DateCreated = New Global.System.Data.DataColumn("EventSignUps_DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_DateCreated)
            Me.columnEventSignUps_DateChanged = New Global.System.Data.DataColumn("EventSignUps_DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_DateChanged)
            Me.columnEventSignUps_ReminderType = New Global.System.Data.DataColumn("EventSignUps_ReminderType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_ReminderType)
            Me.columnEventSignUps_Prefix = New Global.System.Data.DataColumn("EventSignUps_Prefix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Prefix)
            Me.columnEventSignUps_Suffix = New Global.System.Data.DataColumn("EventSignUps_Suffix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Suffix)
            Me.columnEventSignUps_Attendees = New Global.System.Data.DataColumn("EventSignUps_Attendees", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Attendees)
            Me.columnEventSignUps_OrgProfileID = New Global.System.Data.DataColumn("EventSignUps_OrgProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_OrgProfileID)
            Me.columnEventSignUps_Paid = New Global.System.Data.DataColumn("EventSignUps_Paid", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Paid)
            Me.columnEventSignUps_Attended = New Global.System.Data.DataColumn("EventSignUps_Attended", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Attended)
            Me.columnEventSignUps_Comp = New Global.System.Data.DataColumn("EventSignUps_Comp", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Comp)
            Me.columnEventSignUps_DoNotInvoice = New Global.System.Data.DataColumn("EventSignUps_DoNotInvoice", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_DoNotInvoice)
            Me.columnEventSignUps_EventPriceID = New Global.System.Data.DataColumn("EventSignUps_EventPriceID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_EventPriceID)
            Me.columnEventSignUps_Amount = New Global.System.Data.DataColumn("EventSignUps_Amount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Amount)
            Me.columnEventSignUps_Quantity = New Global.System.Data.DataColumn("EventSignUps_Quantity", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Quantity)
            Me.columnEventSignUps_OrgInd = New Global.System.Data.DataColumn("EventSignUps_OrgInd", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_OrgInd)
            Me.columnEventSignUps_OrgName = New Global.System.Data.DataColumn("EventSignUps_OrgName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_OrgName)
            Me.columnEventSignUps_Title = New Global.System.Data.DataColumn("EventSignUps_Title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Title)
            Me.columnEventSignUps_CC_NameOnCard = New Global.System.Data.DataColumn("EventSignUps_CC_NameOnCard", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_CC_NameOnCard)
            Me.columnEventSignUps_CC_BillingAddress = New Global.System.Data.DataColumn("EventSignUps_CC_BillingAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_CC_BillingAddress)
            Me.columnEventSignUps_CC_City = New Global.System.Data.DataColumn("EventSignUps_CC_City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_CC_City)
            Me.columnEventSignUps_CC_State = New Global.System.Data.DataColumn("EventSignUps_CC_State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_CC_State)
            Me.columnEventSignUps_CC_Zip = New Global.System.Data.DataColumn("EventSignUps_CC_Zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_CC_Zip)
            Me.columnEventSignUps_CC_CardNumber = New Global.System.Data.DataColumn("EventSignUps_CC_CardNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_CC_CardNumber)
            Me.columnEventSignUps_CC_SecurityCode = New Global.System.Data.DataColumn("EventSignUps_CC_SecurityCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_CC_SecurityCode)
            Me.columnEventSignUps_CC_MonthExpire = New Global.System.Data.DataColumn("EventSignUps_CC_MonthExpire", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_CC_MonthExpire)
            Me.columnEventSignUps_CC_YearExpire = New Global.System.Data.DataColumn("EventSignUps_CC_YearExpire", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_CC_YearExpire)
            Me.columnEventSignUps_CC_TypeOfCard = New Global.System.Data.DataColumn("EventSignUps_CC_TypeOfCard", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_CC_TypeOfCard)
            Me.columnEventSignUps_PaymentOption = New Global.System.Data.DataColumn("EventSignUps_PaymentOption", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_PaymentOption)
            Me.columnEventSignUps_PaymentTypeID = New Global.System.Data.DataColumn("EventSignUps_PaymentTypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_PaymentTypeID)
            Me.columnEventSignUps_CheckNum = New Global.System.Data.DataColumn("EventSignUps_CheckNum", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_CheckNum)
            Me.columnEventSignUps_RefNo = New Global.System.Data.DataColumn("EventSignUps_RefNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_RefNo)
            Me.columnEventSignUps_SignUpDate = New Global.System.Data.DataColumn("EventSignUps_SignUpDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_SignUpDate)
            Me.columnEventSignUps_Profile_View_Profile_ProfileId = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_ProfileId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_ProfileId)
            Me.columnEventSignUps_Profile_View_Profile_OrgInd = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_OrgInd", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_OrgInd)
            Me.columnEventSignUps_Profile_View_Profile_OrgName = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_OrgName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_OrgName)
            Me.columnEventSignUps_Profile_View_Profile_FirstName = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_FirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_FirstName)
            Me.columnEventSignUps_Profile_View_Profile_LastName = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_LastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_LastName)
            Me.columnEventSignUps_Profile_View_Profile_Mi = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_Mi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Mi)
            Me.columnEventSignUps_Profile_View_Profile_Prefix = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_Prefix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Prefix)
            Me.columnEventSignUps_Profile_View_Profile_Suffix = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_Suffix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Suffix)
            Me.columnEventSignUps_Profile_View_Profile_Title = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_Title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Title)
            Me.columnEventSignUps_Profile_View_Profile_Address1 = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_Address1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Address1)
            Me.columnEventSignUps_Profile_View_Profile_Address2 = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_Address2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Address2)
            Me.columnEventSignUps_Profile_View_Profile_City = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_City)
            Me.columnEventSignUps_Profile_View_Profile_State = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_State)
            Me.columnEventSignUps_Profile_View_Profile_Zip = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_Zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Zip)
            Me.columnEventSignUps_Profile_View_Profile_ZipExt = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_ZipExt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_ZipExt)
            Me.columnEventSignUps_Profile_View_Profile_County = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_County", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_County)
            Me.columnEventSignUps_Profile_View_Profile_Country = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_Country", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Country)
            Me.columnEventSignUps_Profile_View_Profile_WorkPhone = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_WorkPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_WorkPhone)
            Me.columnEventSignUps_Profile_View_Profile_PhoneDefault = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_PhoneDefault", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_PhoneDefault)
            Me.columnEventSignUps_Profile_View_Profile_HomePhone = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_HomePhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_HomePhone)
            Me.columnEventSignUps_Profile_View_Profile_CellPhone = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_CellPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_CellPhone)
            Me.columnEventSignUps_Profile_View_Profile_Ext = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_Ext", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Ext)
            Me.columnEventSignUps_Profile_View_Profile_Fax = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_Fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Fax)
            Me.columnEventSignUps_Profile_View_Profile_Email = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Email)
            Me.columnEventSignUps_Profile_View_Profile_Website = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_Website", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Website)
            Me.columnEventSignUps_Profile_View_Profile_Member = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_Member", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Member)
            Me.columnEventSignUps_Profile_View_Profile_Prospect = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_Prospect", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Prospect)
            Me.columnEventSignUps_Profile_View_Profile_Employee = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_Employee", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Employee)
            Me.columnEventSignUps_Profile_View_Profile_Vendor = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_Vendor", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Vendor)
            Me.columnEventSignUps_Profile_View_Profile_ReportName = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_ReportName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_ReportName)
            Me.columnEventSignUps_Profile_View_Profile_ASF = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_ASF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_ASF)
            Me.columnEventSignUps_Profile_View_Profile_EmployeesFT = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_EmployeesFT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_EmployeesFT)
            Me.columnEventSignUps_Profile_View_Profile_EmployeesPT = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_EmployeesPT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_EmployeesPT)
            Me.columnEventSignUps_Profile_View_Profile_NAICSCode = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_NAICSCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_NAICSCode)
            Me.columnEventSignUps_Profile_View_Profile_SicCode = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_SicCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_SicCode)
            Me.columnEventSignUps_Profile_View_Profile_Referredby = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_Referredby", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Referredby)
            Me.columnEventSignUps_Profile_View_Profile_SalFormal = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_SalFormal", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_SalFormal)
            Me.columnEventSignUps_Profile_View_Profile_SalInformal = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_SalInformal", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_SalInformal)
            Me.columnEventSignUps_Profile_View_Profile_SalMailLabel = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_SalMailLabel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_SalMailLabel)
            Me.columnEventSignUps_Profile_View_Profile_Sal4 = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_Sal4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Sal4)
            Me.columnEventSignUps_Profile_View_Profile_Sal5 = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_Sal5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Sal5)
            Me.columnEventSignUps_Profile_View_Profile_Sal6 = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_Sal6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Sal6)
            Me.columnEventSignUps_Profile_View_Profile_Gender = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_Gender", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Gender)
            Me.columnEventSignUps_Profile_View_Profile_SSN = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_SSN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_SSN)
            Me.columnEventSignUps_Profile_View_Profile_TaxID = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_TaxID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_TaxID)
            Me.columnEventSignUps_Profile_View_Profile_BirthDate = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_BirthDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_BirthDate)
            Me.columnEventSignUps_Profile_View_Profile_DateCreated = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_DateCreated)
            Me.columnEventSignUps_Profile_View_Profile_DateChanged = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_DateChanged)
            Me.columnEventSignUps_Profile_View_Profile_UC1 = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_UC1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_UC1)
            Me.columnEventSignUps_Profile_View_Profile_UC2 = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_UC2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_UC2)
            Me.columnEventSignUps_Profile_View_Profile_UC3 = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_UC3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_UC3)
            Me.columnEventSignUps_Profile_View_Profile_UC4 = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_UC4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_UC4)
            Me.columnEventSignUps_Profile_View_Profile_UC5 = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_UC5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_UC5)
            Me.columnEventSignUps_Profile_View_Profile_UC6 = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_UC6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_UC6)
            Me.columnEventSignUps_Profile_View_Profile_UC7 = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_UC7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_UC7)
            Me.columnEventSignUps_Profile_View_Profile_UC8 = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_UC8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_UC8)
            Me.columnEventSignUps_Profile_View_Profile_UC9 = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_UC9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_UC9)
            Me.columnEventSignUps_Profile_View_Profile_UC10 = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_UC10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_UC10)
            Me.columnEventSignUps_Profile_View_Profile_UserName = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_UserName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_UserName)
            Me.columnEventSignUps_Profile_View_Profile_Password = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_Password", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Password)
            Me.columnEventSignUps_Profile_View_Profile_PreferedContact = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_PreferedContact", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_PreferedContact)
            Me.columnEventSignUps_Profile_View_Profile_Inactive = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_Inactive", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Inactive)
            Me.columnEventSignUps_Profile_View_Profile_DateInactive = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_DateInactive", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_DateInactive)
            Me.columnEventSignUps_Profile_View_Profile_CustStatus = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_CustStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_CustStatus)
            Me.columnEventSignUps_Profile_View_Profile_SoldBy = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_SoldBy", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_SoldBy)
            Me.columnEventSignUps_Profile_View_Profile_AssignedTo = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_AssignedTo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_AssignedTo)
            Me.columnEventSignUps_Profile_View_Profile_BillManually = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_BillManually", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_BillManually)
            Me.columnEventSignUps_Profile_View_Profile_PreferredPaymentMethod = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_PreferredPaymentMethod", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_PreferredPaymentMethod)
            Me.columnEventSignUps_Profile_View_Profile_CreditRating = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_CreditRating", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_CreditRating)
            Me.columnEventSignUps_Profile_View_Profile_DBA = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_DBA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_DBA)
            Me.columnEventSignUps_Profile_View_Profile_NoEmail = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_NoEmail", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_NoEmail)
            Me.columnEventSignUps_Profile_View_Profile_ImageURL = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_ImageURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_ImageURL)
            Me.columnEventSignUps_Profile_View_Profile_NoFax = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_NoFax", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_NoFax)
            Me.columnEventSignUps_Profile_View_Profile_InheritAddressFrom = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_InheritAddressFrom", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_InheritAddressFrom)
            Me.columnEventSignUps_Profile_View_Profile_PreferredEmailType = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_PreferredEmailType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_PreferredEmailType)
            Me.columnEventSignUps_Profile_View_Profile_InheritPhoneFrom = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_InheritPhoneFrom", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_InheritPhoneFrom)
            Me.columnEventSignUps_Profile_View_Profile_NextContactDate = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_NextContactDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_NextContactDate)
            Me.columnEventSignUps_Profile_View_Profile_FD_RotateOrder = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_FD_RotateOrder", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_FD_RotateOrder)
            Me.columnEventSignUps_Profile_View_Profile_AssignedToUserName = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_AssignedToUserName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_AssignedToUserName)
            Me.columnEventSignUps_Profile_View_Profile_SoldByUserName = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Profile_SoldByUserName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_SoldByUserName)
            Me.columnEventSignUps_Profile_View_MC_ReportName = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MC_ReportName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_ReportName)
            Me.columnEventSignUps_Profile_View_MC_FirstName = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MC_FirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_FirstName)
            Me.columnEventSignUps_Profile_View_MC_LastName = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MC_LastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_LastName)
            Me.columnEventSignUps_Profile_View_MC_MI = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MC_MI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_MI)
            Me.columnEventSignUps_Profile_View_MC_Prefix = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MC_Prefix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_Prefix)
            Me.columnEventSignUps_Profile_View_MC_Suffix = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MC_Suffix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_Suffix)
            Me.columnEventSignUps_Profile_View_MC_Address1 = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MC_Address1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_Address1)
            Me.columnEventSignUps_Profile_View_MC_Address2 = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MC_Address2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_Address2)
            Me.columnEventSignUps_Profile_View_MC_City = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MC_City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_City)
            Me.columnEventSignUps_Profile_View_MC_State = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MC_State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_State)
            Me.columnEventSignUps_Profile_View_MC_Zip = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MC_Zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_Zip)
            Me.columnEventSignUps_Profile_View_MC_ZipExt = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MC_ZipExt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_ZipExt)
            Me.columnEventSignUps_Profile_View_MC_County = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MC_County", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_County)
            Me.columnEventSignUps_Profile_View_MC_Country = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MC_Country", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_Country)
            Me.columnEventSignUps_Profile_View_MC_RelationTitle = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MC_RelationTitle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_RelationTitle)
            Me.columnEventSignUps_Profile_View_MC_PersonalTitle = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MC_PersonalTitle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_PersonalTitle)
            Me.columnEventSignUps_Profile_View_MC_WorkPhone = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MC_WorkPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_WorkPhone)
            Me.columnEventSignUps_Profile_View_MC_HomePhone = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MC_HomePhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_HomePhone)
            Me.columnEventSignUps_Profile_View_MC_CellPhone = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MC_CellPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_CellPhone)
            Me.columnEventSignUps_Profile_View_MC_Ext = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MC_Ext", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_Ext)
            Me.columnEventSignUps_Profile_View_MC_Fax = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MC_Fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_Fax)
            Me.columnEventSignUps_Profile_View_MC_Email = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MC_Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_Email)
            Me.columnEventSignUps_Profile_View_MC_Website = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MC_Website", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_Website)
            Me.columnEventSignUps_Profile_View_MC_Member = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MC_Member", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_Member)
            Me.columnEventSignUps_Profile_View_MC_Prospect = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MC_Prospect", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_Prospect)
            Me.columnEventSignUps_Profile_View_MC_PhoneDefault = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MC_PhoneDefault", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_PhoneDefault)
            Me.columnEventSignUps_Profile_View_ProfileAddress_MailingAddress1 = New Global.System.Data.DataColumn("EventSignUps_Profile_View_ProfileAddress_MailingAddress1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_ProfileAddress_MailingAddress1)
            Me.columnEventSignUps_Profile_View_ProfileAddress_MailingAddress2 = New Global.System.Data.DataColumn("EventSignUps_Profile_View_ProfileAddress_MailingAddress2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_ProfileAddress_MailingAddress2)
            Me.columnEventSignUps_Profile_View_ProfileAddress_MailingCity = New Global.System.Data.DataColumn("EventSignUps_Profile_View_ProfileAddress_MailingCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_ProfileAddress_MailingCity)
            Me.columnEventSignUps_Profile_View_ProfileAddress_MailingState = New Global.System.Data.DataColumn("EventSignUps_Profile_View_ProfileAddress_MailingState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_ProfileAddress_MailingState)
            Me.columnEventSignUps_Profile_View_ProfileAddress_MailingZip = New Global.System.Data.DataColumn("EventSignUps_Profile_View_ProfileAddress_MailingZip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_ProfileAddress_MailingZip)
            Me.columnEventSignUps_Profile_View_ProfileAddress_MailingZipExt = New Global.System.Data.DataColumn("EventSignUps_Profile_View_ProfileAddress_MailingZipExt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_ProfileAddress_MailingZipExt)
            Me.columnEventSignUps_Profile_View_ProfileAddress_BillingAddress1 = New Global.System.Data.DataColumn("EventSignUps_Profile_View_ProfileAddress_BillingAddress1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_ProfileAddress_BillingAddress1)
            Me.columnEventSignUps_Profile_View_ProfileAddress_BillingAddress2 = New Global.System.Data.DataColumn("EventSignUps_Profile_View_ProfileAddress_BillingAddress2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_ProfileAddress_BillingAddress2)
            Me.columnEventSignUps_Profile_View_ProfileAddress_BillingCity = New Global.System.Data.DataColumn("EventSignUps_Profile_View_ProfileAddress_BillingCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_ProfileAddress_BillingCity)
            Me.columnEventSignUps_Profile_View_ProfileAddress_BillingState = New Global.System.Data.DataColumn("EventSignUps_Profile_View_ProfileAddress_BillingState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_ProfileAddress_BillingState)
            Me.columnEventSignUps_Profile_View_ProfileAddress_BillingZip = New Global.System.Data.DataColumn("EventSignUps_Profile_View_ProfileAddress_BillingZip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_ProfileAddress_BillingZip)
            Me.columnEventSignUps_Profile_View_ProfileAddress_BillingZipExt = New Global.System.Data.DataColumn("EventSignUps_Profile_View_ProfileAddress_BillingZipExt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_ProfileAddress_BillingZipExt)
            Me.columnEventSignUps_Profile_View_Member_MemberSince = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Member_MemberSince", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Member_MemberSince)
            Me.columnEventSignUps_Profile_View_Member_MemberSource = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Member_MemberSource", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Member_MemberSource)
            Me.columnEventSignUps_Profile_View_MemberActivity_LastActivityType = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MemberActivity_LastActivityType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MemberActivity_LastActivityType)
            Me.columnEventSignUps_Profile_View_MemberActivity_LastActivityDate = New Global.System.Data.DataColumn("EventSignUps_Profile_View_MemberActivity_LastActivityDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MemberActivity_LastActivityDate)
            Me.columnEventSignUps_Profile_View_Listing_PrimaryListingCategory = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Listing_PrimaryListingCategory", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Listing_PrimaryListingCategory)
            Me.columnEventSignUps_Profile_View_Listing_PrimaryListingSubCategory = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Listing_PrimaryListingSubCategory", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Listing_PrimaryListingSubCategory)
            Me.columnEventSignUps_Profile_View_Listing_PrimaryListingDescr = New Global.System.Data.DataColumn("EventSignUps_Profile_View_Listing_PrimaryListingDescr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Listing_PrimaryListingDescr)
            Me.columnEventSignUps_Profile_View_ProfileNotes_Notes = New Global.System.Data.DataColumn("EventSignUps_Profile_View_ProfileNotes_Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_ProfileNotes_Notes)
            Me.columnEventList_EventId = New Global.System.Data.DataColumn("EventList_EventId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_EventId)
            Me.columnEventList_EventTime = New Global.System.Data.DataColumn("EventList_EventTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_EventTime)
            Me.columnEventList_EndTime = New Global.System.Data.DataColumn("EventList_EndTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_EndTime)
            Me.columnEventList_EventDate = New Global.System.Data.DataColumn("EventList_EventDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_EventDate)
            Me.columnEventList_EventEndDate = New Global.System.Data.DataColumn("EventList_EventEndDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_EventEndDate)
            Me.columnEventList_EventType = New Global.System.Data.DataColumn("EventList_EventType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_EventType)
            Me.columnEventList_Descr = New Global.System.Data.DataColumn("EventList_Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Descr)
            Me.columnEventList_DateCreated = New Global.System.Data.DataColumn("EventList_DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_DateCreated)
            Me.columnEventList_DateChanged = New Global.System.Data.DataColumn("EventList_DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_DateChanged)
            Me.columnEventList_Location = New Global.System.Data.DataColumn("EventList_Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Location)
            Me.columnEventList_Phone = New Global.System.Data.DataColumn("EventList_Phone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Phone)
            Me.columnEventList_Email = New Global.System.Data.DataColumn("EventList_Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Email)
            Me.columnEventList_RelatedWebsite = New Global.System.Data.DataColumn("EventList_RelatedWebsite", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_RelatedWebsite)
            Me.columnEventList_EventName = New Global.System.Data.DataColumn("EventList_EventName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_EventName)
            Me.columnEventList_MaxAttendees = New Global.System.Data.DataColumn("EventList_MaxAttendees", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_MaxAttendees)
            Me.columnEventList_Address1 = New Global.System.Data.DataColumn("EventList_Address1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Address1)
            Me.columnEventList_Address2 = New Global.System.Data.DataColumn("EventList_Address2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Address2)
            Me.columnEventList_City = New Global.System.Data.DataColumn("EventList_City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_City)
            Me.columnEventList_State = New Global.System.Data.DataColumn("EventList_State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_State)
            Me.columnEventList_Zip = New Global.System.Data.DataColumn("EventList_Zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Zip)
            Me.columnEventList_ZipExt = New Global.System.Data.DataColumn("EventList_ZipExt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_ZipExt)
            Me.columnEventList_OrgEvent = New Global.System.Data.DataColumn("EventList_OrgEvent", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_OrgEvent)
            Me.columnEventList_IsPublic = New Global.System.Data.DataColumn("EventList_IsPublic", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_IsPublic)
            Me.columnEventList_MembersOnly = New Global.System.Data.DataColumn("EventList_MembersOnly", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_MembersOnly)
            Me.columnEventList_Internal = New Global.System.Data.DataColumn("EventList_Internal", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Internal)
            Me.columnEventList_ProfileID = New Global.System.Data.DataColumn("EventList_ProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_ProfileID)
            Me.columnEventList_Closed = New Global.System.Data.DataColumn("EventList_Closed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_Closed)
            Me.columnEventList_AssignedTo = New Global.System.Data.DataColumn("EventList_AssignedTo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_AssignedTo)
            Me.columnEventList_DisableRegistration = New Global.System.Data.DataColumn("EventList_DisableRegistration", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_DisableRegistration)
            Me.columnEventList_SendQuestionsToEmail = New Global.System.Data.DataColumn("EventList_SendQuestionsToEmail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_SendQuestionsToEmail)
            Me.columnEventList_SpecialRegistrationURL = New Global.System.Data.DataColumn("EventList_SpecialRegistrationURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_SpecialRegistrationURL)
            Me.columnEventList_ProjectID = New Global.System.Data.DataColumn("EventList_ProjectID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_ProjectID)
            Me.columnEventList_FreeEvent = New Global.System.Data.DataColumn("EventList_FreeEvent", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_FreeEvent)
            Me.columnEventList_AcceptAmex = New Global.System.Data.DataColumn("EventList_AcceptAmex", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_AcceptAmex)
            Me.columnEventList_AcceptMasterCard = New Global.System.Data.DataColumn("EventList_AcceptMasterCard", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_AcceptMasterCard)
            Me.columnEventList_AcceptVisa = New Global.System.Data.DataColumn("EventList_AcceptVisa", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_AcceptVisa)
            Me.columnEventList_AcceptDiscover = New Global.System.Data.DataColumn("EventList_AcceptDiscover", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_AcceptDiscover)
            Me.columnEventList_AcceptBillSignUp = New Global.System.Data.DataColumn("EventList_AcceptBillSignUp", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_AcceptBillSignUp)
            Me.columnEventList_AcceptPayAtDoor = New Global.System.Data.DataColumn("EventList_AcceptPayAtDoor", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_AcceptPayAtDoor)
            Me.columnEventList_MapLink = New Global.System.Data.DataColumn("EventList_MapLink", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_MapLink)
            Me.columnEventList_WeatherLink = New Global.System.Data.DataColumn("EventList_WeatherLink", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_WeatherLink)
            Me.columnEventList_EntityID = New Global.System.Data.DataColumn("EventList_EntityID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventList_EntityID)
            Me.columnInvoiceLineItem_LineItemID = New Global.System.Data.DataColumn("InvoiceLineItem_LineItemID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_LineItemID)
            Me.columnInvoiceLineItem_InvoiceNum = New Global.System.Data.DataColumn("InvoiceLineItem_InvoiceNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_InvoiceNum)
            Me.columnInvoiceLineItem_Item = New Global.System.Data.DataColumn("InvoiceLineItem_Item", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_Item)
            Me.columnInvoiceLineItem_ItemNum = New Global.System.Data.DataColumn("InvoiceLineItem_ItemNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_ItemNum)
            Me.columnInvoiceLineItem_UnitPrice = New Global.System.Data.DataColumn("InvoiceLineItem_UnitPrice", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_UnitPrice)
            Me.columnInvoiceLineItem_Quantity = New Global.System.Data.DataColumn("InvoiceLineItem_Quantity", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_Quantity)
            Me.columnInvoiceLineItem_BasePrice = New Global.System.Data.DataColumn("InvoiceLineItem_BasePrice", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_BasePrice)
            Me.columnInvoiceLineItem_FlatFee = New Global.System.Data.DataColumn("InvoiceLineItem_FlatFee", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_FlatFee)
            Me.columnInvoiceLineItem_Descr = New Global.System.Data.DataColumn("InvoiceLineItem_Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_Descr)
            Me.columnInvoiceLineItem_Amount = New Global.System.Data.DataColumn("InvoiceLineItem_Amount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_Amount)
            Me.columnInvoiceLineItem_Taxable = New Global.System.Data.DataColumn("InvoiceLineItem_Taxable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_Taxable)
            Me.columnInvoiceLineItem_Options = New Global.System.Data.DataColumn("InvoiceLineItem_Options", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_Options)
            Me.columnInvoiceLineItem_DateCreated = New Global.System.Data.DataColumn("InvoiceLineItem_DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_DateCreated)
            Me.columnInvoiceLineItem_DateChanged = New Global.System.Data.DataColumn("InvoiceLineItem_DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_DateChanged)
            Me.columnInvoiceLineItem_ChangedBy = New Global.System.Data.DataColumn("InvoiceLineItem_ChangedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_ChangedBy)
            Me.columnInvoiceLineItem_SoldBy = New Global.System.Data.DataColumn("InvoiceLineItem_SoldBy", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_SoldBy)
            Me.columnInvoiceLineItem_ApplyDate = New Global.System.Data.DataColumn("InvoiceLineItem_ApplyDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_ApplyDate)
            Me.columnInvoiceLineItem_ServicePeriod_StartPeriod = New Global.System.Data.DataColumn("InvoiceLineItem_ServicePeriod_StartPeriod", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_ServicePeriod_StartPeriod)
            Me.columnInvoiceLineItem_ServicePeriod_EndPeriod = New Global.System.Data.DataColumn("InvoiceLineItem_ServicePeriod_EndPeriod", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_ServicePeriod_EndPeriod)
            Me.columnInvoiceLineItem_CommissionPercent = New Global.System.Data.DataColumn("InvoiceLineItem_CommissionPercent", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_CommissionPercent)
            Me.columnInvoiceLineItem_CommissionAmount = New Global.System.Data.DataColumn("InvoiceLineItem_CommissionAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_CommissionAmount)
            Me.columnInvoiceLineItem_EventSignUpID = New Global.System.Data.DataColumn("InvoiceLineItem_EventSignUpID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_EventSignUpID)
            Me.columnInvoiceLineItem_BillingID = New Global.System.Data.DataColumn("InvoiceLineItem_BillingID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_BillingID)
            Me.columnInvoiceLineItem_PledgeID = New Global.System.Data.DataColumn("InvoiceLineItem_PledgeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_PledgeID)
            Me.columnPaymentAmount = New Global.System.Data.DataColumn("PaymentAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentAmount)
            Me.columnLineItemAdjustmentAmount = New Global.System.Data.DataColumn("LineItemAdjustmentAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLineItemAdjustmentAmount)
            Me.columnPaymentAdjustmentAmount = New Global.System.Data.DataColumn("PaymentAdjustmentAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentAdjustmentAmount)
            Me.columnAdjustedLineItemAmount = New Global.System.Data.DataColumn("AdjustedLineItemAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdjustedLineItemAmount)
            Me.columnAdjustedPaymentAmount = New Global.System.Data.DataColumn("AdjustedPaymentAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdjustedPaymentAmount)
            Me.columnAdjustedAmountDue = New Global.System.Data.DataColumn("AdjustedAmountDue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdjustedAmountDue)
            Me.columnInvoice_InvoiceNum = New Global.System.Data.DataColumn("Invoice_InvoiceNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_InvoiceNum)
            Me.columnInvoice_InvoiceDate = New Global.System.Data.DataColumn("Invoice_InvoiceDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_InvoiceDate)
            Me.columnInvoice_AmountPaid = New Global.System.Data.DataColumn("Invoice_AmountPaid", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_AmountPaid)
            Me.columnInvoice_ProfileID = New Global.System.Data.DataColumn("Invoice_ProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_ProfileID)
            Me.columnInvoice_BillToName = New Global.System.Data.DataColumn("Invoice_BillToName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_BillToName)
            Me.columnInvoice_BillToAddress1 = New Global.System.Data.DataColumn("Invoice_BillToAddress1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_BillToAddress1)
            Me.columnInvoice_BillToAddress2 = New Global.System.Data.DataColumn("Invoice_BillToAddress2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_BillToAddress2)
            Me.columnInvoice_BillToCity = New Global.System.Data.DataColumn("Invoice_BillToCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_BillToCity)
            Me.columnInvoice_BillToState = New Global.System.Data.DataColumn("Invoice_BillToState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_BillToState)
            Me.columnInvoice_BillToZip = New Global.System.Data.DataColumn("Invoice_BillToZip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_BillToZip)
            Me.columnInvoice_BillToZipExt = New Global.System.Data.DataColumn("Invoice_BillToZipExt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_BillToZipExt)
            Me.columnInvoice_ShipToName = New Global.System.Data.DataColumn("Invoice_ShipToName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_ShipToName)
            Me.columnInvoice_ShipToAddress1 = New Global.System.Data.DataColumn("Invoice_ShipToAddress1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_ShipToAddress1)
            Me.columnInvoice_ShipToAddress2 = New Global.System.Data.DataColumn("Invoice_ShipToAddress2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_ShipToAddress2)
            Me.columnInvoice_ShipToCity = New Global.System.Data.DataColumn("Invoice_ShipToCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_ShipToCity)
            Me.columnInvoice_ShipToState = New Global.System.Data.DataColumn("Invoice_ShipToState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_ShipToState)
            Me.columnInvoice_ShipToZip = New Global.System.Data.DataColumn("Invoice_ShipToZip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_ShipToZip)
            Me.columnInvoice_ShipToZipExt = New Global.System.Data.DataColumn("Invoice_ShipToZipExt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_ShipToZipExt)
            Me.columnInvoice_Attention = New Global.System.Data.DataColumn("Invoice_Attention", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_Attention)
            Me.columnInvoice_DateDue = New Global.System.Data.DataColumn("Invoice_DateDue", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_DateDue)
            Me.columnInvoice_Terms = New Global.System.Data.DataColumn("Invoice_Terms", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_Terms)
            Me.columnInvoice_PO = New Global.System.Data.DataColumn("Invoice_PO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_PO)
            Me.columnInvoice_Rep = New Global.System.Data.DataColumn("Invoice_Rep", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_Rep)
            Me.columnInvoice_ShipVia = New Global.System.Data.DataColumn("Invoice_ShipVia", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_ShipVia)
            Me.columnInvoice_DiscountType = New Global.System.Data.DataColumn("Invoice_DiscountType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_DiscountType)
            Me.columnInvoice_DiscountAmount = New Global.System.Data.DataColumn("Invoice_DiscountAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_DiscountAmount)
            Me.columnInvoice_TaxType = New Global.System.Data.DataColumn("Invoice_TaxType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_TaxType)
            Me.columnInvoice_TaxAmount = New Global.System.Data.DataColumn("Invoice_TaxAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_TaxAmount)
            Me.columnInvoice_ShippingCost = New Global.System.Data.DataColumn("Invoice_ShippingCost", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_ShippingCost)
            Me.columnInvoice_TotalCost = New Global.System.Data.DataColumn("Invoice_TotalCost", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_TotalCost)
            Me.columnInvoice_ReferenceNum = New Global.System.Data.DataColumn("Invoice_ReferenceNum", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_ReferenceNum)
            Me.columnInvoice_Memo = New Global.System.Data.DataColumn("Invoice_Memo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_Memo)
            Me.columnInvoice_CustComments = New Global.System.Data.DataColumn("Invoice_CustComments", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_CustComments)
            Me.columnInvoice_DateCreated = New Global.System.Data.DataColumn("Invoice_DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_DateCreated)
            Me.columnInvoice_DateChanged = New Global.System.Data.DataColumn("Invoice_DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_DateChanged)
            Me.columnInvoice_ChangedBy = New Global.System.Data.DataColumn("Invoice_ChangedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_ChangedBy)
            Me.columnInvoice_Posted = New Global.System.Data.DataColumn("Invoice_Posted", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_Posted)
            Me.columnInvoice_DatePosted = New Global.System.Data.DataColumn("Invoice_DatePosted", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_DatePosted)
            Me.columnInvoice_Batch_Creation = New Global.System.Data.DataColumn("Invoice_Batch_Creation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_Batch_Creation)
            Me.columnInvoice_Batch_Posting = New Global.System.Data.DataColumn("Invoice_Batch_Posting", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_Batch_Posting)
            Me.columnInvoice_InvoiceSent = New Global.System.Data.DataColumn("Invoice_InvoiceSent", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_InvoiceSent)
            Me.columnInvoice_DateSent = New Global.System.Data.DataColumn("Invoice_DateSent", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_DateSent)
            Me.columnInvoice_SentBy = New Global.System.Data.DataColumn("Invoice_SentBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_SentBy)
            Me.columnInvoice_CollectionRep = New Global.System.Data.DataColumn("Invoice_CollectionRep", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_CollectionRep)
            Me.columnInvoiceLineItem_RevenueItems_ItemNum = New Global.System.Data.DataColumn("InvoiceLineItem_RevenueItems_ItemNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_ItemNum)
            Me.columnInvoiceLineItem_RevenueItems_ItemName = New Global.System.Data.DataColumn("InvoiceLineItem_RevenueItems_ItemName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_ItemName)
            Me.columnInvoiceLineItem_RevenueItems_Descr = New Global.System.Data.DataColumn("InvoiceLineItem_RevenueItems_Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_Descr)
            Me.columnInvoiceLineItem_RevenueItems_UnitPrice = New Global.System.Data.DataColumn("InvoiceLineItem_RevenueItems_UnitPrice", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_UnitPrice)
            Me.columnInvoiceLineItem_RevenueItems_Taxable = New Global.System.Data.DataColumn("InvoiceLineItem_RevenueItems_Taxable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_Taxable)
            Me.columnInvoiceLineItem_RevenueItems_BasePrice = New Global.System.Data.DataColumn("InvoiceLineItem_RevenueItems_BasePrice", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_BasePrice)
            Me.columnInvoiceLineItem_RevenueItems_FlatFee = New Global.System.Data.DataColumn("InvoiceLineItem_RevenueItems_FlatFee", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_FlatFee)
            Me.columnInvoiceLineItem_RevenueItems_GLAccountNum = New Global.System.Data.DataColumn("InvoiceLineItem_RevenueItems_GLAccountNum", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_GLAccountNum)
            Me.columnInvoiceLineItem_RevenueItems_NormalBalance = New Global.System.Data.DataColumn("InvoiceLineItem_RevenueItems_NormalBalance", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_NormalBalance)
            Me.columnInvoiceLineItem_RevenueItems_DuesType = New Global.System.Data.DataColumn("InvoiceLineItem_RevenueItems_DuesType", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_DuesType)
            Me.columnInvoiceLineItem_RevenueItems_DateCreated = New Global.System.Data.DataColumn("InvoiceLineItem_RevenueItems_DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_DateCreated)
            Me.columnInvoiceLineItem_RevenueItems_DateChanged = New Global.System.Data.DataColumn("InvoiceLineItem_RevenueItems_DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_DateChanged)
            Me.columnInvoiceLineItem_RevenueItems_DeferredRevenue = New Global.System.Data.DataColumn("InvoiceLineItem_RevenueItems_DeferredRevenue", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_DeferredRevenue)
            Me.columnInvoiceLineItem_RevenueItems_DebitAccount = New Global.System.Data.DataColumn("InvoiceLineItem_RevenueItems_DebitAccount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_DebitAccount)
            Me.columnInvoiceLineItem_RevenueItems_CreditAccount = New Global.System.Data.DataColumn("InvoiceLineItem_RevenueItems_CreditAccount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_CreditAccount)
            Me.columnInvoiceLineItem_RevenueItems_CashBasis = New Global.System.Data.DataColumn("InvoiceLineItem_RevenueItems_CashBasis", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_CashBasis)
            Me.columnInvoiceLineItem_RevenueItems_TaxType = New Global.System.Data.DataColumn("InvoiceLineItem_RevenueItems_TaxType", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_TaxType)
            Me.columnInvoiceLineItem_RevenueItems_TaxPercent = New Global.System.Data.DataColumn("InvoiceLineItem_RevenueItems_TaxPercent", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_TaxPercent)
            Me.columnInvoiceLineItem_RevenueItems_TaxFlatAmount = New Global.System.Data.DataColumn("InvoiceLineItem_RevenueItems_TaxFlatAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_TaxFlatAmount)
            Me.columnInvoiceLineItem_RevenueItems_Inactive = New Global.System.Data.DataColumn("InvoiceLineItem_RevenueItems_Inactive", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_Inactive)
            Me.columnInvoiceLineItem_RevenueItems_Pledge = New Global.System.Data.DataColumn("InvoiceLineItem_RevenueItems_Pledge", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_Pledge)
            Me.columnEventPrice_EventPriceID = New Global.System.Data.DataColumn("EventPrice_EventPriceID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_EventPriceID)
            Me.columnEventPrice_EventID = New Global.System.Data.DataColumn("EventPrice_EventID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_EventID)
            Me.columnEventPrice_DateCreated = New Global.System.Data.DataColumn("EventPrice_DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_DateCreated)
            Me.columnEventPrice_DateChanged = New Global.System.Data.DataColumn("EventPrice_DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_DateChanged)
            Me.columnEventPrice_ItemNum = New Global.System.Data.DataColumn("EventPrice_ItemNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_ItemNum)
            Me.columnEventPrice_UnitPrice = New Global.System.Data.DataColumn("EventPrice_UnitPrice", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_UnitPrice)
            Me.columnEventPrice_BasePrice = New Global.System.Data.DataColumn("EventPrice_BasePrice", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_BasePrice)
            Me.columnEventPrice_FlatFee = New Global.System.Data.DataColumn("EventPrice_FlatFee", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_FlatFee)
            Me.columnEventPrice_Descr = New Global.System.Data.DataColumn("EventPrice_Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_Descr)
            Me.columnEventPrice_AttendeesForItem = New Global.System.Data.DataColumn("EventPrice_AttendeesForItem", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_AttendeesForItem)
            Me.columnEventPrice_Taxable = New Global.System.Data.DataColumn("EventPrice_Taxable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_Taxable)
            Me.columnEventPrice_IsPublic = New Global.System.Data.DataColumn("EventPrice_IsPublic", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_IsPublic)
            Me.columnEventPrice_IsSponsorShip = New Global.System.Data.DataColumn("EventPrice_IsSponsorShip", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_IsSponsorShip)
            Me.columnEventPrice_MaxItemsAvail = New Global.System.Data.DataColumn("EventPrice_MaxItemsAvail", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_MaxItemsAvail)
            Me.columnEventPrice_InvoiceDateDue = New Global.System.Data.DataColumn("EventPrice_InvoiceDateDue", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_InvoiceDateDue)
            Me.columnEventPrice_RevenueItem_ItemNum = New Global.System.Data.DataColumn("EventPrice_RevenueItem_ItemNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_ItemNum)
            Me.columnEventPrice_RevenueItem_ItemName = New Global.System.Data.DataColumn("EventPrice_RevenueItem_ItemName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_ItemName)
            Me.columnEventPrice_RevenueItem_Descr = New Global.System.Data.DataColumn("EventPrice_RevenueItem_Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_Descr)
            Me.columnEventPrice_RevenueItem_UnitPrice = New Global.System.Data.DataColumn("EventPrice_RevenueItem_UnitPrice", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_UnitPrice)
            Me.columnEventPrice_RevenueItem_Taxable = New Global.System.Data.DataColumn("EventPrice_RevenueItem_Taxable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_Taxable)
            Me.columnEventPrice_RevenueItem_BasePrice = New Global.System.Data.DataColumn("EventPrice_RevenueItem_BasePrice", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_BasePrice)
            Me.columnEventPrice_RevenueItem_FlatFee = New Global.System.Data.DataColumn("EventPrice_RevenueItem_FlatFee", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_FlatFee)
            Me.columnEventPrice_RevenueItem_GLAccountNum = New Global.System.Data.DataColumn("EventPrice_RevenueItem_GLAccountNum", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_GLAccountNum)
            Me.columnEventPrice_RevenueItem_NormalBalance = New Global.System.Data.DataColumn("EventPrice_RevenueItem_NormalBalance", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_NormalBalance)
            Me.columnEventPrice_RevenueItem_DuesType = New Global.System.Data.DataColumn("EventPrice_RevenueItem_DuesType", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_DuesType)
            Me.columnEventPrice_RevenueItem_DateCreated = New Global.System.Data.DataColumn("EventPrice_RevenueItem_DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_DateCreated)
            Me.columnEventPrice_RevenueItem_DateChanged = New Global.System.Data.DataColumn("EventPrice_RevenueItem_DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_DateChanged)
            Me.columnEventPrice_RevenueItem_DeferredRevenue = New Global.System.Data.DataColumn("EventPrice_RevenueItem_DeferredRevenue", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_DeferredRevenue)
            Me.columnEventPrice_RevenueItem_DebitAccount = New Global.System.Data.DataColumn("EventPrice_RevenueItem_DebitAccount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_DebitAccount)
            Me.columnEventPrice_RevenueItem_CreditAccount = New Global.System.Data.DataColumn("EventPrice_RevenueItem_CreditAccount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_CreditAccount)
            Me.columnEventPrice_RevenueItem_CashBasis = New Global.System.Data.DataColumn("EventPrice_RevenueItem_CashBasis", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_CashBasis)
            Me.columnEventPrice_RevenueItem_TaxType = New Global.System.Data.DataColumn("EventPrice_RevenueItem_TaxType", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_TaxType)
            Me.columnEventPrice_RevenueItem_TaxPercent = New Global.System.Data.DataColumn("EventPrice_RevenueItem_TaxPercent", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_TaxPercent)
            Me.columnEventPrice_RevenueItem_TaxFlatAmount = New Global.System.Data.DataColumn("EventPrice_RevenueItem_TaxFlatAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_TaxFlatAmount)
            Me.columnEventPrice_RevenueItem_Inactive = New Global.System.Data.DataColumn("EventPrice_RevenueItem_Inactive", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_Inactive)
            Me.columnEventPrice_RevenueItem_Pledge = New Global.System.Data.DataColumn("EventPrice_RevenueItem_Pledge", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_Pledge)
            Me.columnEventTypes_EventType = New Global.System.Data.DataColumn("EventTypes_EventType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventTypes_EventType)
            Me.columnEventTypes_Descr = New Global.System.Data.DataColumn("EventTypes_Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventTypes_Descr)
            Me.columnEventTypes_DateCreated = New Global.System.Data.DataColumn("EventTypes_DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventTypes_DateCreated)
            Me.columnEventTypes_DateChanged = New Global.System.Data.DataColumn("EventTypes_DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventTypes_DateChanged)
            Me.columnEventTypes_IsPublic = New Global.System.Data.DataColumn("EventTypes_IsPublic", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventTypes_IsPublic)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnEventSignUps_EventSignUpID}, true))
            Me.columnEventSignUps_EventSignUpID.AutoIncrement = true
            Me.columnEventSignUps_EventSignUpID.AllowDBNull = false
            Me.columnEventSignUps_EventSignUpID.ReadOnly = true
            Me.columnEventSignUps_EventSignUpID.Unique = true
            Me.columnEventSignUps_FName.MaxLength = 254
            Me.columnEventSignUps_LName.MaxLength = 254
            Me.columnEventSignUps_Phone.MaxLength = 50
            Me.columnEventSignUps_Ext.MaxLength = 50
            Me.columnEventSignUps_Email.MaxLength = 254
            Me.columnEventSignUps_Address1.MaxLength = 254
            Me.columnEventSignUps_Address2.MaxLength = 254
            Me.columnEventSignUps_City.MaxLength = 254
            Me.columnEventSignUps_State.MaxLength = 50
            Me.columnEventSignUps_Zip.MaxLength = 50
            Me.columnEventSignUps_ZipExt.MaxLength = 10
            Me.columnEventSignUps_Comments.MaxLength = 1073741823
            Me.columnEventSignUps_ReminderType.MaxLength = 50
            Me.columnEventSignUps_Prefix.MaxLength = 50
            Me.columnEventSignUps_Suffix.MaxLength = 50
            Me.columnEventSignUps_OrgName.MaxLength = 254
            Me.columnEventSignUps_Title.MaxLength = 50
            Me.columnEventSignUps_CC_NameOnCard.MaxLength = 100
            Me.columnEventSignUps_CC_BillingAddress.MaxLength = 100
            Me.columnEventSignUps_CC_City.MaxLength = 50
            Me.columnEventSignUps_CC_State.MaxLength = 10
            Me.columnEventSignUps_CC_Zip.MaxLength = 20
            Me.columnEventSignUps_CC_CardNumber.MaxLength = 254
            Me.columnEventSignUps_CC_SecurityCode.MaxLength = 10
            Me.columnEventSignUps_CC_TypeOfCard.MaxLength = 50
            Me.columnEventSignUps_CheckNum.MaxLength = 50
            Me.columnEventSignUps_RefNo.MaxLength = 50
            Me.columnEventSignUps_Profile_View_Profile_ProfileId.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_OrgInd.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_OrgName.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_OrgName.MaxLength = 150
            Me.columnEventSignUps_Profile_View_Profile_FirstName.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_FirstName.MaxLength = 100
            Me.columnEventSignUps_Profile_View_Profile_LastName.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_LastName.MaxLength = 100
            Me.columnEventSignUps_Profile_View_Profile_Mi.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_Mi.MaxLength = 10
            Me.columnEventSignUps_Profile_View_Profile_Prefix.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_Prefix.MaxLength = 10
            Me.columnEventSignUps_Profile_View_Profile_Suffix.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_Suffix.MaxLength = 10
            Me.columnEventSignUps_Profile_View_Profile_Title.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_Title.MaxLength = 50
            Me.columnEventSignUps_Profile_View_Profile_Address1.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_Address1.MaxLength = 150
            Me.columnEventSignUps_Profile_View_Profile_Address2.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_Address2.MaxLength = 150
            Me.columnEventSignUps_Profile_View_Profile_City.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_City.MaxLength = 100
            Me.columnEventSignUps_Profile_View_Profile_State.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_State.MaxLength = 50
            Me.columnEventSignUps_Profile_View_Profile_Zip.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_Zip.MaxLength = 50
            Me.columnEventSignUps_Profile_View_Profile_ZipExt.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_ZipExt.MaxLength = 10
            Me.columnEventSignUps_Profile_View_Profile_County.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_County.MaxLength = 75
            Me.columnEventSignUps_Profile_View_Profile_Country.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_Country.MaxLength = 75
            Me.columnEventSignUps_Profile_View_Profile_WorkPhone.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_WorkPhone.MaxLength = 50
            Me.columnEventSignUps_Profile_View_Profile_PhoneDefault.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_PhoneDefault.MaxLength = 20
            Me.columnEventSignUps_Profile_View_Profile_HomePhone.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_HomePhone.MaxLength = 50
            Me.columnEventSignUps_Profile_View_Profile_CellPhone.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_CellPhone.MaxLength = 50
            Me.columnEventSignUps_Profile_View_Profile_Ext.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_Ext.MaxLength = 50
            Me.columnEventSignUps_Profile_View_Profile_Fax.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_Fax.MaxLength = 50
            Me.columnEventSignUps_Profile_View_Profile_Email.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_Email.MaxLength = 150
            Me.columnEventSignUps_Profile_View_Profile_Website.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_Website.MaxLength = 150
            Me.columnEventSignUps_Profile_View_Profile_Member.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_Prospect.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_Employee.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_Vendor.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_ReportName.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_ReportName.MaxLength = 150
            Me.columnEventSignUps_Profile_View_Profile_ASF.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_ASF.MaxLength = 150
            Me.columnEventSignUps_Profile_View_Profile_EmployeesFT.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_EmployeesPT.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_NAICSCode.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_NAICSCode.MaxLength = 20
            Me.columnEventSignUps_Profile_View_Profile_SicCode.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_SicCode.MaxLength = 20
            Me.columnEventSignUps_Profile_View_Profile_Referredby.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_Referredby.MaxLength = 100
            Me.columnEventSignUps_Profile_View_Profile_SalFormal.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_SalFormal.MaxLength = 100
            Me.columnEventSignUps_Profile_View_Profile_SalInformal.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_SalInformal.MaxLength = 100
            Me.columnEventSignUps_Profile_View_Profile_SalMailLabel.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_SalMailLabel.MaxLength = 100
            Me.columnEventSignUps_Profile_View_Profile_Sal4.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_Sal4.MaxLength = 100
            Me.columnEventSignUps_Profile_View_Profile_Sal5.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_Sal5.MaxLength = 100
            Me.columnEventSignUps_Profile_View_Profile_Sal6.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_Sal6.MaxLength = 100
            Me.columnEventSignUps_Profile_View_Profile_Gender.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_Gender.MaxLength = 20
            Me.columnEventSignUps_Profile_View_Profile_SSN.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_SSN.MaxLength = 20
            Me.columnEventSignUps_Profile_View_Profile_TaxID.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_TaxID.MaxLength = 20
            Me.columnEventSignUps_Profile_View_Profile_BirthDate.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_DateCreated.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_DateChanged.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_UC1.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_UC1.MaxLength = 20
            Me.columnEventSignUps_Profile_View_Profile_UC2.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_UC2.MaxLength = 20
            Me.columnEventSignUps_Profile_View_Profile_UC3.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_UC3.MaxLength = 20
            Me.columnEventSignUps_Profile_View_Profile_UC4.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_UC4.MaxLength = 20
            Me.columnEventSignUps_Profile_View_Profile_UC5.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_UC5.MaxLength = 20
            Me.columnEventSignUps_Profile_View_Profile_UC6.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_UC6.MaxLength = 20
            Me.columnEventSignUps_Profile_View_Profile_UC7.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_UC7.MaxLength = 20
            Me.columnEventSignUps_Profile_View_Profile_UC8.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_UC8.MaxLength = 20
            Me.columnEventSignUps_Profile_View_Profile_UC9.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_UC9.MaxLength = 20
            Me.columnEventSignUps_Profile_View_Profile_UC10.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_UC10.MaxLength = 20
            Me.columnEventSignUps_Profile_View_Profile_UserName.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_UserName.MaxLength = 50
            Me.columnEventSignUps_Profile_View_Profile_Password.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_Password.MaxLength = 50
            Me.columnEventSignUps_Profile_View_Profile_PreferedContact.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_PreferedContact.MaxLength = 50
            Me.columnEventSignUps_Profile_View_Profile_Inactive.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_DateInactive.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_CustStatus.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_CustStatus.MaxLength = 50
            Me.columnEventSignUps_Profile_View_Profile_SoldBy.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_AssignedTo.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_BillManually.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_PreferredPaymentMethod.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_PreferredPaymentMethod.MaxLength = 50
            Me.columnEventSignUps_Profile_View_Profile_CreditRating.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_CreditRating.MaxLength = 10
            Me.columnEventSignUps_Profile_View_Profile_DBA.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_DBA.MaxLength = 150
            Me.columnEventSignUps_Profile_View_Profile_NoEmail.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_ImageURL.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_ImageURL.MaxLength = 1073741823
            Me.columnEventSignUps_Profile_View_Profile_NoFax.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_InheritAddressFrom.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_PreferredEmailType.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_PreferredEmailType.MaxLength = 10
            Me.columnEventSignUps_Profile_View_Profile_InheritPhoneFrom.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_NextContactDate.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_FD_RotateOrder.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_AssignedToUserName.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_AssignedToUserName.MaxLength = 100
            Me.columnEventSignUps_Profile_View_Profile_SoldByUserName.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Profile_SoldByUserName.MaxLength = 100
            Me.columnEventSignUps_Profile_View_MC_ReportName.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MC_ReportName.MaxLength = 150
            Me.columnEventSignUps_Profile_View_MC_FirstName.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MC_FirstName.MaxLength = 100
            Me.columnEventSignUps_Profile_View_MC_LastName.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MC_LastName.MaxLength = 100
            Me.columnEventSignUps_Profile_View_MC_MI.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MC_MI.MaxLength = 10
            Me.columnEventSignUps_Profile_View_MC_Prefix.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MC_Prefix.MaxLength = 10
            Me.columnEventSignUps_Profile_View_MC_Suffix.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MC_Suffix.MaxLength = 10
            Me.columnEventSignUps_Profile_View_MC_Address1.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MC_Address1.MaxLength = 150
            Me.columnEventSignUps_Profile_View_MC_Address2.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MC_Address2.MaxLength = 150
            Me.columnEventSignUps_Profile_View_MC_City.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MC_City.MaxLength = 100
            Me.columnEventSignUps_Profile_View_MC_State.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MC_State.MaxLength = 50
            Me.columnEventSignUps_Profile_View_MC_Zip.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MC_Zip.MaxLength = 50
            Me.columnEventSignUps_Profile_View_MC_ZipExt.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MC_ZipExt.MaxLength = 10
            Me.columnEventSignUps_Profile_View_MC_County.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MC_County.MaxLength = 75
            Me.columnEventSignUps_Profile_View_MC_Country.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MC_Country.MaxLength = 75
            Me.columnEventSignUps_Profile_View_MC_RelationTitle.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MC_RelationTitle.MaxLength = 100
            Me.columnEventSignUps_Profile_View_MC_PersonalTitle.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MC_PersonalTitle.MaxLength = 50
            Me.columnEventSignUps_Profile_View_MC_WorkPhone.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MC_WorkPhone.MaxLength = 50
            Me.columnEventSignUps_Profile_View_MC_HomePhone.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MC_HomePhone.MaxLength = 50
            Me.columnEventSignUps_Profile_View_MC_CellPhone.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MC_CellPhone.MaxLength = 50
            Me.columnEventSignUps_Profile_View_MC_Ext.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MC_Ext.MaxLength = 50
            Me.columnEventSignUps_Profile_View_MC_Fax.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MC_Fax.MaxLength = 50
            Me.columnEventSignUps_Profile_View_MC_Email.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MC_Email.MaxLength = 150
            Me.columnEventSignUps_Profile_View_MC_Website.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MC_Website.MaxLength = 150
            Me.columnEventSignUps_Profile_View_MC_Member.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MC_Prospect.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MC_PhoneDefault.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MC_PhoneDefault.MaxLength = 20
            Me.columnEventSignUps_Profile_View_ProfileAddress_MailingAddress1.ReadOnly = true
            Me.columnEventSignUps_Profile_View_ProfileAddress_MailingAddress1.MaxLength = 150
            Me.columnEventSignUps_Profile_View_ProfileAddress_MailingAddress2.ReadOnly = true
            Me.columnEventSignUps_Profile_View_ProfileAddress_MailingAddress2.MaxLength = 150
            Me.columnEventSignUps_Profile_View_ProfileAddress_MailingCity.ReadOnly = true
            Me.columnEventSignUps_Profile_View_ProfileAddress_MailingCity.MaxLength = 100
            Me.columnEventSignUps_Profile_View_ProfileAddress_MailingState.ReadOnly = true
            Me.columnEventSignUps_Profile_View_ProfileAddress_MailingState.MaxLength = 50
            Me.columnEventSignUps_Profile_View_ProfileAddress_MailingZip.ReadOnly = true
            Me.columnEventSignUps_Profile_View_ProfileAddress_MailingZip.MaxLength = 50
            Me.columnEventSignUps_Profile_View_ProfileAddress_MailingZipExt.ReadOnly = true
            Me.columnEventSignUps_Profile_View_ProfileAddress_MailingZipExt.MaxLength = 10
            Me.columnEventSignUps_Profile_View_ProfileAddress_BillingAddress1.ReadOnly = true
            Me.columnEventSignUps_Profile_View_ProfileAddress_BillingAddress1.MaxLength = 150
            Me.columnEventSignUps_Profile_View_ProfileAddress_BillingAddress2.ReadOnly = true
            Me.columnEventSignUps_Profile_View_ProfileAddress_BillingAddress2.MaxLength = 150
            Me.columnEventSignUps_Profile_View_ProfileAddress_BillingCity.ReadOnly = true
            Me.columnEventSignUps_Profile_View_ProfileAddress_BillingCity.MaxLength = 100
            Me.columnEventSignUps_Profile_View_ProfileAddress_BillingState.ReadOnly = true
            Me.columnEventSignUps_Profile_View_ProfileAddress_BillingState.MaxLength = 50
            Me.columnEventSignUps_Profile_View_ProfileAddress_BillingZip.ReadOnly = true
            Me.columnEventSignUps_Profile_View_ProfileAddress_BillingZip.MaxLength = 50
            Me.columnEventSignUps_Profile_View_ProfileAddress_BillingZipExt.ReadOnly = true
            Me.columnEventSignUps_Profile_View_ProfileAddress_BillingZipExt.MaxLength = 10
            Me.columnEventSignUps_Profile_View_Member_MemberSince.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Member_MemberSource.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Member_MemberSource.MaxLength = 100
            Me.columnEventSignUps_Profile_View_MemberActivity_LastActivityType.ReadOnly = true
            Me.columnEventSignUps_Profile_View_MemberActivity_LastActivityType.MaxLength = 50
            Me.columnEventSignUps_Profile_View_MemberActivity_LastActivityDate.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Listing_PrimaryListingCategory.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Listing_PrimaryListingCategory.MaxLength = 254
            Me.columnEventSignUps_Profile_View_Listing_PrimaryListingSubCategory.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Listing_PrimaryListingSubCategory.MaxLength = 254
            Me.columnEventSignUps_Profile_View_Listing_PrimaryListingDescr.ReadOnly = true
            Me.columnEventSignUps_Profile_View_Listing_PrimaryListingDescr.MaxLength = 4000
            Me.columnEventSignUps_Profile_View_ProfileNotes_Notes.ReadOnly = true
            Me.columnEventSignUps_Profile_View_ProfileNotes_Notes.MaxLength = 4000
            Me.columnEventList_EventId.ReadOnly = true
            Me.columnEventList_EventTime.ReadOnly = true
            Me.columnEventList_EventTime.MaxLength = 50
            Me.columnEventList_EndTime.ReadOnly = true
            Me.columnEventList_EndTime.MaxLength = 50
            Me.columnEventList_EventDate.ReadOnly = true
            Me.columnEventList_EventEndDate.ReadOnly = true
            Me.columnEventList_EventType.ReadOnly = true
            Me.columnEventList_EventType.MaxLength = 100
            Me.columnEventList_Descr.ReadOnly = true
            Me.columnEventList_Descr.MaxLength = 2147483647
            Me.columnEventList_DateCreated.ReadOnly = true
            Me.columnEventList_DateChanged.ReadOnly = true
            Me.columnEventList_Location.ReadOnly = true
            Me.columnEventList_Location.MaxLength = 1073741823
            Me.columnEventList_Phone.ReadOnly = true
            Me.columnEventList_Phone.MaxLength = 50
            Me.columnEventList_Email.ReadOnly = true
            Me.columnEventList_Email.MaxLength = 254
            Me.columnEventList_RelatedWebsite.ReadOnly = true
            Me.columnEventList_RelatedWebsite.MaxLength = 254
            Me.columnEventList_EventName.ReadOnly = true
            Me.columnEventList_EventName.MaxLength = 254
            Me.columnEventList_MaxAttendees.ReadOnly = true
            Me.columnEventList_Address1.ReadOnly = true
            Me.columnEventList_Address1.MaxLength = 150
            Me.columnEventList_Address2.ReadOnly = true
            Me.columnEventList_Address2.MaxLength = 150
            Me.columnEventList_City.ReadOnly = true
            Me.columnEventList_City.MaxLength = 50
            Me.columnEventList_State.ReadOnly = true
            Me.columnEventList_State.MaxLength = 50
            Me.columnEventList_Zip.ReadOnly = true
            Me.columnEventList_Zip.MaxLength = 50
            Me.columnEventList_ZipExt.ReadOnly = true
            Me.columnEventList_ZipExt.MaxLength = 10
            Me.columnEventList_OrgEvent.ReadOnly = true
            Me.columnEventList_IsPublic.ReadOnly = true
            Me.columnEventList_MembersOnly.ReadOnly = true
            Me.columnEventList_Internal.ReadOnly = true
            Me.columnEventList_ProfileID.ReadOnly = true
            Me.columnEventList_Closed.ReadOnly = true
            Me.columnEventList_AssignedTo.ReadOnly = true
            Me.columnEventList_DisableRegistration.ReadOnly = true
            Me.columnEventList_SendQuestionsToEmail.ReadOnly = true
            Me.columnEventList_SendQuestionsToEmail.MaxLength = 150
            Me.columnEventList_SpecialRegistrationURL.ReadOnly = true
            Me.columnEventList_SpecialRegistrationURL.MaxLength = 1073741823
            Me.columnEventList_ProjectID.ReadOnly = true
            Me.columnEventList_FreeEvent.ReadOnly = true
            Me.columnEventList_AcceptAmex.ReadOnly = true
            Me.columnEventList_AcceptMasterCard.ReadOnly = true
            Me.columnEventList_AcceptVisa.ReadOnly = true
            Me.columnEventList_AcceptDiscover.ReadOnly = true
            Me.columnEventList_AcceptBillSignUp.ReadOnly = true
            Me.columnEventList_AcceptPayAtDoor.ReadOnly = true
            Me.columnEventList_MapLink.ReadOnly = true
            Me.columnEventList_MapLink.MaxLength = 1073741823
            Me.columnEventList_WeatherLink.ReadOnly = true
            Me.columnEventList_WeatherLink.MaxLength = 1073741823
            Me.columnEventList_EntityID.ReadOnly = true
            Me.columnInvoiceLineItem_LineItemID.ReadOnly = true
            Me.columnInvoiceLineItem_InvoiceNum.ReadOnly = true
            Me.columnInvoiceLineItem_Item.ReadOnly = true
            Me.columnInvoiceLineItem_Item.MaxLength = 254
            Me.columnInvoiceLineItem_ItemNum.ReadOnly = true
            Me.columnInvoiceLineItem_UnitPrice.ReadOnly = true
            Me.columnInvoiceLineItem_Quantity.ReadOnly = true
            Me.columnInvoiceLineItem_BasePrice.ReadOnly = true
            Me.columnInvoiceLineItem_FlatFee.ReadOnly = true
            Me.columnInvoiceLineItem_Descr.ReadOnly = true
            Me.columnInvoiceLineItem_Descr.MaxLength = 500
            Me.columnInvoiceLineItem_Amount.ReadOnly = true
            Me.columnInvoiceLineItem_Taxable.ReadOnly = true
            Me.columnInvoiceLineItem_Options.ReadOnly = true
            Me.columnInvoiceLineItem_Options.MaxLength = 500
            Me.columnInvoiceLineItem_DateCreated.ReadOnly = true
            Me.columnInvoiceLineItem_DateChanged.ReadOnly = true
            Me.columnInvoiceLineItem_ChangedBy.ReadOnly = true
            Me.columnInvoiceLineItem_ChangedBy.MaxLength = 254
            Me.columnInvoiceLineItem_SoldBy.ReadOnly = true
            Me.columnInvoiceLineItem_ApplyDate.ReadOnly = true
            Me.columnInvoiceLineItem_ServicePeriod_StartPeriod.ReadOnly = true
            Me.columnInvoiceLineItem_ServicePeriod_EndPeriod.ReadOnly = true
            Me.columnInvoiceLineItem_CommissionPercent.ReadOnly = true
            Me.columnInvoiceLineItem_CommissionAmount.ReadOnly = true
            Me.columnInvoiceLineItem_EventSignUpID.ReadOnly = true
            Me.columnInvoiceLineItem_BillingID.ReadOnly = true
            Me.columnInvoiceLineItem_PledgeID.ReadOnly = true
            Me.columnPaymentAmount.ReadOnly = true
            Me.columnLineItemAdjustmentAmount.ReadOnly = true
            Me.columnPaymentAdjustmentAmount.ReadOnly = true
            Me.columnAdjustedLineItemAmount.ReadOnly = true
            Me.columnAdjustedPaymentAmount.ReadOnly = true
            Me.columnAdjustedAmountDue.ReadOnly = true
            Me.columnInvoice_InvoiceNum.ReadOnly = true
            Me.columnInvoice_InvoiceDate.ReadOnly = true
            Me.columnInvoice_AmountPaid.ReadOnly = true
            Me.columnInvoice_ProfileID.ReadOnly = true
            Me.columnInvoice_BillToName.ReadOnly = true
            Me.columnInvoice_BillToName.MaxLength = 150
            Me.columnInvoice_BillToAddress1.ReadOnly = true
            Me.columnInvoice_BillToAddress1.MaxLength = 150
            Me.columnInvoice_BillToAddress2.ReadOnly = true
            Me.columnInvoice_BillToAddress2.MaxLength = 150
            Me.columnInvoice_BillToCity.ReadOnly = true
            Me.columnInvoice_BillToCity.MaxLength = 100
            Me.columnInvoice_BillToState.ReadOnly = true
            Me.columnInvoice_BillToState.MaxLength = 50
            Me.columnInvoice_BillToZip.ReadOnly = true
            Me.columnInvoice_BillToZip.MaxLength = 50
            Me.columnInvoice_BillToZipExt.ReadOnly = true
            Me.columnInvoice_BillToZipExt.MaxLength = 10
            Me.columnInvoice_ShipToName.ReadOnly = true
            Me.columnInvoice_ShipToName.MaxLength = 150
            Me.columnInvoice_ShipToAddress1.ReadOnly = true
            Me.columnInvoice_ShipToAddress1.MaxLength = 150
            Me.columnInvoice_ShipToAddress2.ReadOnly = true
            Me.columnInvoice_ShipToAddress2.MaxLength = 150
            Me.columnInvoice_ShipToCity.ReadOnly = true
            Me.columnInvoice_ShipToCity.MaxLength = 100
            Me.columnInvoice_ShipToState.ReadOnly = true
            Me.columnInvoice_ShipToState.MaxLength = 50
            Me.columnInvoice_ShipToZip.ReadOnly = true
            Me.columnInvoice_ShipToZip.MaxLength = 50
            Me.columnInvoice_ShipToZipExt.ReadOnly = true
            Me.columnInvoice_ShipToZipExt.MaxLength = 10
            Me.columnInvoice_Attention.ReadOnly = true
            Me.columnInvoice_Attention.MaxLength = 100
            Me.columnInvoice_DateDue.ReadOnly = true
            Me.columnInvoice_Terms.ReadOnly = true
            Me.columnInvoice_Terms.MaxLength = 50
            Me.columnInvoice_PO.ReadOnly = true
            Me.columnInvoice_PO.MaxLength = 50
            Me.columnInvoice_Rep.ReadOnly = true
            Me.columnInvoice_Rep.MaxLength = 50
            Me.columnInvoice_ShipVia.ReadOnly = true
            Me.columnInvoice_ShipVia.MaxLength = 50
            Me.columnInvoice_DiscountType.ReadOnly = true
            Me.columnInvoice_DiscountType.MaxLength = 50
            Me.columnInvoice_DiscountAmount.ReadOnly = true
            Me.columnInvoice_TaxType.ReadOnly = true
            Me.columnInvoice_TaxType.MaxLength = 50
            Me.columnInvoice_TaxAmount.ReadOnly = true
            Me.columnInvoice_ShippingCost.ReadOnly = true
            Me.columnInvoice_TotalCost.ReadOnly = true
            Me.columnInvoice_ReferenceNum.ReadOnly = true
            Me.columnInvoice_ReferenceNum.MaxLength = 50
            Me.columnInvoice_Memo.ReadOnly = true
            Me.columnInvoice_Memo.MaxLength = 2000
            Me.columnInvoice_CustComments.ReadOnly = true
            Me.columnInvoice_CustComments.MaxLength = 2000
            Me.columnInvoice_DateCreated.ReadOnly = true
            Me.columnInvoice_DateChanged.ReadOnly = true
            Me.columnInvoice_ChangedBy.ReadOnly = true
            Me.columnInvoice_ChangedBy.MaxLength = 50
            Me.columnInvoice_Posted.ReadOnly = true
            Me.columnInvoice_DatePosted.ReadOnly = true
            Me.columnInvoice_Batch_Creation.ReadOnly = true
            Me.columnInvoice_Batch_Creation.MaxLength = 50
            Me.columnInvoice_Batch_Posting.ReadOnly = true
            Me.columnInvoice_Batch_Posting.MaxLength = 50
            Me.columnInvoice_InvoiceSent.ReadOnly = true
            Me.columnInvoice_DateSent.ReadOnly = true
            Me.columnInvoice_SentBy.ReadOnly = true
            Me.columnInvoice_SentBy.MaxLength = 50
            Me.columnInvoice_CollectionRep.ReadOnly = true
            Me.columnInvoiceLineItem_RevenueItems_ItemNum.ReadOnly = true
            Me.columnInvoiceLineItem_RevenueItems_ItemName.ReadOnly = true
            Me.columnInvoiceLineItem_RevenueItems_ItemName.MaxLength = 100
            Me.columnInvoiceLineItem_RevenueItems_Descr.ReadOnly = true
            Me.columnInvoiceLineItem_RevenueItems_Descr.MaxLength = 254
            Me.columnInvoiceLineItem_RevenueItems_UnitPrice.ReadOnly = true
            Me.columnInvoiceLineItem_RevenueItems_Taxable.ReadOnly = true
            Me.columnInvoiceLineItem_RevenueItems_BasePrice.ReadOnly = true
            Me.columnInvoiceLineItem_RevenueItems_FlatFee.ReadOnly = true
            Me.columnInvoiceLineItem_RevenueItems_GLAccountNum.ReadOnly = true
            Me.columnInvoiceLineItem_RevenueItems_GLAccountNum.MaxLength = 50
            Me.columnInvoiceLineItem_RevenueItems_NormalBalance.ReadOnly = true
            Me.columnInvoiceLineItem_RevenueItems_NormalBalance.MaxLength = 10
            Me.columnInvoiceLineItem_RevenueItems_DuesType.ReadOnly = true
            Me.columnInvoiceLineItem_RevenueItems_DateCreated.ReadOnly = true
            Me.columnInvoiceLineItem_RevenueItems_DateChanged.ReadOnly = true
            Me.columnInvoiceLineItem_RevenueItems_DeferredRevenue.ReadOnly = true
            Me.columnInvoiceLineItem_RevenueItems_DebitAccount.ReadOnly = true
            Me.columnInvoiceLineItem_RevenueItems_DebitAccount.MaxLength = 50
            Me.columnInvoiceLineItem_RevenueItems_CreditAccount.ReadOnly = true
            Me.columnInvoiceLineItem_RevenueItems_CreditAccount.MaxLength = 50
            Me.columnInvoiceLineItem_RevenueItems_CashBasis.ReadOnly = true
            Me.columnInvoiceLineItem_RevenueItems_TaxType.ReadOnly = true
            Me.columnInvoiceLineItem_RevenueItems_TaxPercent.ReadOnly = true
            Me.columnInvoiceLineItem_RevenueItems_TaxFlatAmount.ReadOnly = true
            Me.columnInvoiceLineItem_RevenueItems_Inactive.ReadOnly = true
            Me.columnInvoiceLineItem_RevenueItems_Pledge.ReadOnly = true
            Me.columnEventPrice_EventPriceID.ReadOnly = true
            Me.columnEventPrice_EventID.ReadOnly = true
            Me.columnEventPrice_DateCreated.ReadOnly = true
            Me.columnEventPrice_DateChanged.ReadOnly = true
            Me.columnEventPrice_ItemNum.ReadOnly = true
            Me.columnEventPrice_UnitPrice.ReadOnly = true
            Me.columnEventPrice_BasePrice.ReadOnly = true
            Me.columnEventPrice_FlatFee.ReadOnly = true
            Me.columnEventPrice_Descr.ReadOnly = true
            Me.columnEventPrice_Descr.MaxLength = 254
            Me.columnEventPrice_AttendeesForItem.ReadOnly = true
            Me.columnEventPrice_Taxable.ReadOnly = true
            Me.columnEventPrice_IsPublic.ReadOnly = true
            Me.columnEventPrice_IsSponsorShip.ReadOnly = true
            Me.columnEventPrice_MaxItemsAvail.ReadOnly = true
            Me.columnEventPrice_InvoiceDateDue.ReadOnly = true
            Me.columnEventPrice_RevenueItem_ItemNum.ReadOnly = true
            Me.columnEventPrice_RevenueItem_ItemName.ReadOnly = true
            Me.columnEventPrice_RevenueItem_ItemName.MaxLength = 100
            Me.columnEventPrice_RevenueItem_Descr.ReadOnly = true
            Me.columnEventPrice_RevenueItem_Descr.MaxLength = 254
            Me.columnEventPrice_RevenueItem_UnitPrice.ReadOnly = true
            Me.columnEventPrice_RevenueItem_Taxable.ReadOnly = true
            Me.columnEventPrice_RevenueItem_BasePrice.ReadOnly = true
            Me.columnEventPrice_RevenueItem_FlatFee.ReadOnly = true
            Me.columnEventPrice_RevenueItem_GLAccountNum.ReadOnly = true
            Me.columnEventPrice_RevenueItem_GLAccountNum.MaxLength = 50
            Me.columnEventPrice_RevenueItem_NormalBalance.ReadOnly = true
            Me.columnEventPrice_RevenueItem_NormalBalance.MaxLength = 10
            Me.columnEventPrice_RevenueItem_DuesType.ReadOnly = true
            Me.columnEventPrice_RevenueItem_DateCreated.ReadOnly = true
            Me.columnEventPrice_RevenueItem_DateChanged.ReadOnly = true
            Me.columnEventPrice_RevenueItem_DeferredRevenue.ReadOnly = true
            Me.columnEventPrice_RevenueItem_DebitAccount.ReadOnly = true
            Me.columnEventPrice_RevenueItem_DebitAccount.MaxLength = 50
            Me.columnEventPrice_RevenueItem_CreditAccount.ReadOnly = true
            Me.columnEventPrice_RevenueItem_CreditAccount.MaxLength = 50
            Me.columnEventPrice_RevenueItem_CashBasis.ReadOnly = true
            Me.columnEventPrice_RevenueItem_TaxType.ReadOnly = true
            Me.columnEventPrice_RevenueItem_TaxPercent.ReadOnly = true
            Me.columnEventPrice_RevenueItem_TaxFlatAmount.ReadOnly = true
            Me.columnEventPrice_RevenueItem_Inactive.ReadOnly = true
            Me.columnEventPrice_RevenueItem_Pledge.ReadOnly = true
            Me.columnEventTypes_EventType.ReadOnly = true
            Me.columnEventTypes_EventType.MaxLength = 50
            Me.columnEventTypes_Descr.ReadOnly = true
            Me.columnEventTypes_Descr.MaxLength = 254
            Me.columnEventTypes_DateCreated.ReadOnly = true
            Me.columnEventTypes_DateChanged.ReadOnly = true
            Me.columnEventTypes_IsPublic.ReadOnly = true
        End Sub
        
    End Class
    
End Class
End Namespace
