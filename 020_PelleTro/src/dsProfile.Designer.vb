Option Strict Off
Option Explicit On

Partial Public Class dsProfile
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ProfileDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnProfileId = New Global.System.Data.DataColumn("ProfileId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileId)
            Me.columnOrgInd = New Global.System.Data.DataColumn("OrgInd", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrgInd)
            Me.columnOrgName = New Global.System.Data.DataColumn("OrgName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrgName)
            Me.columnFirstName = New Global.System.Data.DataColumn("FirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstName)
            Me.columnLastName = New Global.System.Data.DataColumn("LastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastName)
            Me.columnMi = New Global.System.Data.DataColumn("Mi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMi)
            Me.columnPrefix = New Global.System.Data.DataColumn("Prefix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrefix)
            Me.columnSuffix = New Global.System.Data.DataColumn("Suffix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuffix)
            Me.columnTitle = New Global.System.Data.DataColumn("Title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTitle)
            Me.columnAddress1 = New Global.System.Data.DataColumn("Address1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress1)
            Me.columnAddress2 = New Global.System.Data.DataColumn("Address2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress2)
            Me.columnCity = New Global.System.Data.DataColumn("City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity)
            Me.columnState = New Global.System.Data.DataColumn("State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState)
            Me.columnZip = New Global.System.Data.DataColumn("Zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZip)
            Me.columnZipExt = New Global.System.Data.DataColumn("ZipExt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZipExt)
            Me.columnCounty = New Global.System.Data.DataColumn("County", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCounty)
            Me.columnCountry = New Global.System.Data.DataColumn("Country", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountry)
            Me.columnWorkPhone = New Global.System.Data.DataColumn("WorkPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWorkPhone)
            Me.columnPhoneDefault = New Global.System.Data.DataColumn("PhoneDefault", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhoneDefault)
            Me.columnHomePhone = New Global.System.Data.DataColumn("HomePhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHomePhone)
            Me.columnCellPhone = New Global.System.Data.DataColumn("CellPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCellPhone)
            Me.columnExt = New Global.System.Data.DataColumn("Ext", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExt)
            Me.columnFax = New Global.System.Data.DataColumn("Fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFax)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnWebsite = New Global.System.Data.DataColumn("Website", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWebsite)
            Me.columnMember = New Global.System.Data.DataColumn("Member", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMember)
            Me.columnProspect = New Global.System.Data.DataColumn("Prospect", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProspect)
            Me.columnEmployee = New Global.System.Data.DataColumn("Employee", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployee)
            Me.columnVendor = New Global.System.Data.DataColumn("Vendor", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVendor)
            Me.columnReportName = New Global.System.Data.DataColumn("ReportName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReportName)
            Me.columnASF = New Global.System.Data.DataColumn("ASF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnASF)
            Me.columnEmployeesFT = New Global.System.Data.DataColumn("EmployeesFT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeesFT)
            Me.columnEmployeesPT = New Global.System.Data.DataColumn("EmployeesPT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeesPT)
            Me.columnNAICSCode = New Global.System.Data.DataColumn("NAICSCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAICSCode)
            Me.columnSicCode = New Global.System.Data.DataColumn("SicCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSicCode)
            Me.columnReferredby = New Global.System.Data.DataColumn("Referredby", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReferredby)
            Me.columnSalFormal = New Global.System.Data.DataColumn("SalFormal", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalFormal)
            Me.columnSalInformal = New Global.System.Data.DataColumn("SalInformal", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalInformal)
            Me.columnSalMailLabel = New Global.System.Data.DataColumn("SalMailLabel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalMailLabel)
            Me.columnSal4 = New Global.System.Data.DataColumn("Sal4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSal4)
            Me.columnSal5 = New Global.System.Data.DataColumn("Sal5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSal5)
            Me.columnSal6 = New Global.System.Data.DataColumn("Sal6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSal6)
            Me.columnGender = New Global.System.Data.DataColumn("Gender", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGender)
            Me.columnSSN = New Global.System.Data.DataColumn("SSN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSSN)
            Me.columnTaxID = New Global.System.Data.DataColumn("TaxID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxID)
            Me.columnBirthDate = New Global.System.Data.DataColumn("BirthDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBirthDate)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnDateChanged = New Global.System.Data.DataColumn("DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateChanged)
            Me.columnUC1 = New Global.System.Data.DataColumn("UC1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUC1)
            Me.columnUC2 = New Global.System.Data.DataColumn("UC2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUC2)
            Me.columnUC3 = New Global.System.Data.DataColumn("UC3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUC3)
            Me.columnUC4 = New Global.System.Data.DataColumn("UC4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUC4)
            Me.columnUC5 = New Global.System.Data.DataColumn("UC5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUC5)
            Me.columnUC6 = New Global.System.Data.DataColumn("UC6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUC6)
            Me.columnUC7 = New Global.System.Data.DataColumn("UC7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUC7)
            Me.columnUC8 = New Global.System.Data.DataColumn("UC8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUC8)
            Me.columnUC9 = New Global.System.Data.DataColumn("UC9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUC9)
            Me.columnUC10 = New Global.System.Data.DataColumn("UC10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUC10)
            Me.columnUserName = New Global.System.Data.DataColumn("UserName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserName)
            Me.columnPassword = New Global.System.Data.DataColumn("Password", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassword)
            Me.columnPreferedContact = New Global.System.Data.DataColumn("PreferedContact", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreferedContact)
            Me.columnInactive = New Global.System.Data.DataColumn("Inactive", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInactive)
            Me.columnDateInactive = New Global.System.Data.DataColumn("DateInactive", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateInactive)
            Me.columnCustStatus = New Global.System.Data.DataColumn("CustStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustStatus)
            Me.columnSoldBy = New Global.System.Data.DataColumn("SoldBy", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSoldBy)
            Me.columnAssignedTo = New Global.System.Data.DataColumn("AssignedTo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAssignedTo)
            Me.columnBillManually = New Global.System.Data.DataColumn("BillManually", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBillManually)
            Me.columnPreferredPaymentMethod = New Global.System.Data.DataColumn("PreferredPaymentMethod", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreferredPaymentMethod)
            Me.columnCreditRating = New Global.System.Data.DataColumn("CreditRating", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreditRating)
            Me.columnDBA = New Global.System.Data.DataColumn("DBA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDBA)
            Me.columnNoEmail = New Global.System.Data.DataColumn("NoEmail", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoEmail)
            Me.columnImageURL = New Global.System.Data.DataColumn("ImageURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImageURL)
            Me.columnNoFax = New Global.System.Data.DataColumn("NoFax", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoFax)
            Me.columnInheritAddressFrom = New Global.System.Data.DataColumn("InheritAddressFrom", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInheritAddressFrom)
            Me.columnPreferredEmailType = New Global.System.Data.DataColumn("PreferredEmailType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreferredEmailType)
            Me.columnInheritPhoneFrom = New Global.System.Data.DataColumn("InheritPhoneFrom", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInheritPhoneFrom)
            Me.columnNextContactDate = New Global.System.Data.DataColumn("NextContactDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNextContactDate)
            Me.columnFD_RotateOrder = New Global.System.Data.DataColumn("FD_RotateOrder", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFD_RotateOrder)
            Me.columnCustomers = New Global.System.Data.DataColumn("Customers", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomers)
            Me.columnEncryptedProfileID = New Global.System.Data.DataColumn("EncryptedProfileID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEncryptedProfileID)
            Me.columnProfileTypeId = New Global.System.Data.DataColumn("ProfileTypeId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileTypeId)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnProfileId}, true))
            Me.columnProfileId.AutoIncrement = true
            Me.columnProfileId.AllowDBNull = false
            Me.columnProfileId.ReadOnly = true
            Me.columnProfileId.Unique = true
            Me.columnOrgInd.DefaultValue = CType(false,Boolean)
            Me.columnOrgName.DefaultValue = ""
            Me.columnOrgName.MaxLength = 150
            Me.columnFirstName.DefaultValue = ""
            Me.columnFirstName.MaxLength = 100
            Me.columnLastName.DefaultValue = ""
            Me.columnLastName.MaxLength = 100
            Me.columnMi.DefaultValue = ""
            Me.columnMi.MaxLength = 10
            Me.columnPrefix.DefaultValue = ""
            Me.columnPrefix.MaxLength = 20
            Me.columnSuffix.DefaultValue = ""
            Me.columnSuffix.MaxLength = 20
            Me.columnTitle.DefaultValue = ""
            Me.columnTitle.MaxLength = 100
            Me.columnAddress1.DefaultValue = ""
            Me.columnAddress1.MaxLength = 150
            Me.columnAddress2.DefaultValue = ""
            Me.columnAddress2.MaxLength = 150
            Me.columnCity.DefaultValue = ""
            Me.columnCity.MaxLength = 100
            Me.columnState.DefaultValue = ""
            Me.columnState.MaxLength = 50
            Me.columnZip.DefaultValue = ""
            Me.columnZip.MaxLength = 50
            Me.columnZipExt.DefaultValue = ""
            Me.columnZipExt.MaxLength = 10
            Me.columnCounty.AllowDBNull = false
            Me.columnCounty.DefaultValue = ""
            Me.columnCounty.MaxLength = 75
            Me.columnCountry.AllowDBNull = false
            Me.columnCountry.DefaultValue = ""
            Me.columnCountry.MaxLength = 75
            Me.columnWorkPhone.DefaultValue = ""
            Me.columnWorkPhone.MaxLength = 50
            Me.columnPhoneDefault.DefaultValue = "Work"
            Me.columnPhoneDefault.MaxLength = 20
            Me.columnHomePhone.DefaultValue = ""
            Me.columnHomePhone.MaxLength = 50
            Me.columnCellPhone.DefaultValue = ""
            Me.columnCellPhone.MaxLength = 50
            Me.columnExt.DefaultValue = ""
            Me.columnExt.MaxLength = 50
            Me.columnFax.DefaultValue = ""
            Me.columnFax.MaxLength = 50
            Me.columnEmail.DefaultValue = ""
            Me.columnEmail.MaxLength = 150
            Me.columnWebsite.DefaultValue = ""
            Me.columnWebsite.MaxLength = 150
            Me.columnMember.DefaultValue = CType(false,Boolean)
            Me.columnProspect.DefaultValue = CType(false,Boolean)
            Me.columnEmployee.DefaultValue = CType(false,Boolean)
            Me.columnVendor.DefaultValue = CType(false,Boolean)
            Me.columnReportName.DefaultValue = ""
            Me.columnReportName.MaxLength = 150
            Me.columnASF.DefaultValue = ""
            Me.columnASF.MaxLength = 150
            Me.columnEmployeesFT.DefaultValue = CType(0,Decimal)
            Me.columnEmployeesPT.DefaultValue = CType(0,Decimal)
            Me.columnNAICSCode.DefaultValue = ""
            Me.columnNAICSCode.MaxLength = 20
            Me.columnSicCode.DefaultValue = ""
            Me.columnSicCode.MaxLength = 20
            Me.columnReferredby.DefaultValue = ""
            Me.columnReferredby.MaxLength = 100
            Me.columnSalFormal.DefaultValue = ""
            Me.columnSalFormal.MaxLength = 100
            Me.columnSalInformal.DefaultValue = ""
            Me.columnSalInformal.MaxLength = 100
            Me.columnSalMailLabel.DefaultValue = ""
            Me.columnSalMailLabel.MaxLength = 100
            Me.columnSal4.DefaultValue = ""
            Me.columnSal4.MaxLength = 100
            Me.columnSal5.DefaultValue = ""
            Me.columnSal5.MaxLength = 100
            Me.columnSal6.DefaultValue = ""
            Me.columnSal6.MaxLength = 100
            Me.columnGender.DefaultValue = ""
            Me.columnGender.MaxLength = 20
            Me.columnSSN.DefaultValue = ""
            Me.columnSSN.MaxLength = 20
            Me.columnTaxID.DefaultValue = ""
            Me.columnTaxID.MaxLength = 20
            Me.columnBirthDate.DefaultValue = Me.columnBirthDate_defaultValue
            Me.columnDateCreated.DefaultValue = Me.columnDateCreated_defaultValue
            Me.columnDateChanged.DefaultValue = Me.columnDateChanged_defaultValue
            Me.columnUC1.DefaultValue = ""
            Me.columnUC1.MaxLength = 20
            Me.columnUC2.DefaultValue = ""
            Me.columnUC2.MaxLength = 20
            Me.columnUC3.MaxLength = 20
            Me.columnUC4.MaxLength = 20
            Me.columnUC5.MaxLength = 20
            Me.columnUC6.MaxLength = 20
            Me.columnUC7.MaxLength = 20
            Me.columnUC8.MaxLength = 20
            Me.columnUC9.MaxLength = 20
            Me.columnUC10.MaxLength = 20
            Me.columnUserName.DefaultValue = ""
            Me.columnUserName.MaxLength = 50
            Me.columnPassword.DefaultValue = ""
            Me.columnPassword.MaxLength = 50
            Me.columnPreferedContact.DefaultValue = "E-Mail"
            Me.columnPreferedContact.MaxLength = 50
            Me.columnInactive.DefaultValue = CType(false,Boolean)
            Me.columnDateInactive.DefaultValue = Me.columnDateInactive_defaultValue
            Me.columnCustStatus.DefaultValue = ""
            Me.columnCustStatus.MaxLength = 50
            Me.columnSoldBy.DefaultValue = CType(0,Integer)
            Me.columnAssignedTo.DefaultValue = CType(0,Integer)
            Me.columnBillManually.DefaultValue = CType(false,Boolean)
            Me.columnPreferredPaymentMethod.DefaultValue = ""
            Me.columnPreferredPaymentMethod.MaxLength = 50
            Me.columnCreditRating.MaxLength = 10
            Me.columnDBA.DefaultValue = ""
            Me.columnDBA.MaxLength = 150
            Me.columnNoEmail.DefaultValue = CType(false,Boolean)
            Me.columnImageURL.DefaultValue = ""
            Me.columnImageURL.MaxLength = 1073741823
            Me.columnNoFax.DefaultValue = CType(false,Boolean)
            Me.columnInheritAddressFrom.DefaultValue = CType(0,Integer)
            Me.columnPreferredEmailType.DefaultValue = ""
            Me.columnPreferredEmailType.MaxLength = 10
            Me.columnInheritPhoneFrom.DefaultValue = CType(0,Integer)
            Me.columnNextContactDate.DefaultValue = Me.columnNextContactDate_defaultValue
            Me.columnFD_RotateOrder.DefaultValue = CType(0,Integer)
            Me.columnCustomers.DefaultValue = CType(0,Integer)
            Me.columnEncryptedProfileID.MaxLength = 150
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewProfileRow() As ProfileRow
            Return CType(Me.NewRow,ProfileRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ProfileRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ProfileRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ProfileRowChangedEvent) Is Nothing) Then
                RaiseEvent ProfileRowChanged(Me, New ProfileRowChangeEvent(CType(e.Row,ProfileRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ProfileRowChangingEvent) Is Nothing) Then
                RaiseEvent ProfileRowChanging(Me, New ProfileRowChangeEvent(CType(e.Row,ProfileRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ProfileRowDeletedEvent) Is Nothing) Then
                RaiseEvent ProfileRowDeleted(Me, New ProfileRowChangeEvent(CType(e.Row,ProfileRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ProfileRowDeletingEvent) Is Nothing) Then
                RaiseEvent ProfileRowDeleting(Me, New ProfileRowChangeEvent(CType(e.Row,ProfileRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveProfileRow(ByVal row As ProfileRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsProfile = New dsProfile
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ProfileDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
        
        Private Sub ProfileDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.OrgNameColumn.ColumnName) Then
            End If
            
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class ProfileRow
        Inherits Global.System.Data.DataRow
        
        Private tableProfile As ProfileDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableProfile = CType(Me.Table,ProfileDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ProfileId() As Integer
            Get
                Return CType(Me(Me.tableProfile.ProfileIdColumn),Integer)
            End Get
            Set
                Me(Me.tableProfile.ProfileIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OrgInd() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableProfile.OrgIndColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrgInd' in table 'Profile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfile.OrgIndColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OrgName() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfile.OrgNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrgName' in table 'Profile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfile.OrgNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FirstName() As String
            Get
                Try 
                    Return CType(Me(Me.tableProfile.FirstNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FirstName' in table 'Profile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProfile.FirstNameColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
