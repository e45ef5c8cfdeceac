Partial Class frmProfilesBrowser
    Inherits WC_WindowsForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProfilesBrowser))
        Me.cellColumnManagerRow2UserName.Initialize("UserName")
        Me.cellColumnManagerRow2Password.Initialize("Password")
        Me.cellColumnManagerRow2PreferedContact.Initialize("PreferedContact")
        Me.cellColumnManagerRow2Inactive.Initialize("Inactive")
        Me.cellColumnManagerRow2Customers.Initialize("Customers")
        Me.cellColumnManagerRow2DateInactive.Initialize("DateInactive")
        Me.cellColumnManagerRow2CustStatus.Initialize("CustStatus")
        Me.cellColumnManagerRow2SoldBy.Initialize("SoldBy")
        Me.cellColumnManagerRow2AssignedTo.Initialize("AssignedTo")
        Me.cellColumnManagerRow2BillManually.Initialize("BillManually")
        Me.cellColumnManagerRow2PreferredPaymentMethod.Initialize("PreferredPaymentMethod")
        Me.cellColumnManagerRow2PreferredBillingMethod.Initialize("PreferredBillingMethod")
        Me.cellColumnManagerRow2CreditRating.Initialize("CreditRating")
        Me.cellColumnManagerRow2DBA.Initialize("DBA")
        Me.cellColumnManagerRow2NoEmail.Initialize("NoEmail")
        Me.cellColumnManagerRow2ImageURL.Initialize("ImageURL")
        Me.cellColumnManagerRow2NoFax.Initialize("NoFax")
        Me.cellColumnManagerRow2AssignToUserNum.Initialize("AssignToUserNum")
        Me.cellColumnManagerRow2AssignedToUsername.Initialize("AssignedToUsername")
        Me.cellColumnManagerRow2SoldByUserNum.Initialize("SoldByUserNum")
        Me.cellColumnManagerRow2SoldByUsername.Initialize("SoldByUsername")
        Me.cellColumnManagerRow2ProfileId.Initialize("ProfileId")
        Me.cellColumnManagerRow2Column4.Initialize("MCEmail")
        Me.cellColumnManagerRow2Column5.Initialize("MCHomePhone")
        Me.cellColumnManagerRow2Column7.Initialize("Column7")
        Me.cellColumnManagerRow2Column8.Initialize("Column8")
        Me.cellColumnManagerRow2MainContactName.Initialize("MainContactName")
        Me.cellColumnManagerRow2MainContactWorkPhone.Initialize("MainContactWorkPhone")
        Me.cellColumnManagerRow2MainContactHomePhone.Initialize("MainContactHomePhone")
        Me.cellColumnManagerRow2MainContactEmail.Initialize("MainContactEmail")
        Me.cellColumnManagerRow2NextContactDate.Initialize("NextContactDate")
        Me.cellColumnManagerRow2MainContactPrefix.Initialize("MainContactPrefix")
        Me.cellColumnManagerRow2MainContactFirstName.Initialize("MainContactFirstName")
        Me.cellColumnManagerRow2MainContactMI.Initialize("MainContactMI")
        Me.cellColumnManagerRow2MainContactLastName.Initialize("MainContactLastName")
        Me.cellColumnManagerRow2MainContactSuffix.Initialize("MainContactSuffix")
        Me.cellColumnManagerRow2AnnualDues.Initialize("AnnualDues")
        Me.cellColumnManagerRow2MembershipLevelName.Initialize("MembershipLevelName")
        Me.cellColumnManagerRow2MemberSince.Initialize("MemberSince")
        Me.cellColumnManagerRow2NumberOfUnits.Initialize("NumberOfUnits")
        Me.cellColumnManagerRow2ProfileType.Initialize("ProfileType")
        Me.cellColumnManagerRow2ManagementCompany.Initialize("ManagementCompanyNames")
        Me.cellColumnManagerRow2Owner.Initialize("OwnerNames")
        Me.cellColumnManagerRow2Role.Initialize("Role")
        Me.cellColumnManagerRow2PrimaryCategory.Initialize("PrimaryCategory")
        Me.cellColumnManagerRow2ListingLevel.Initialize("ListingLevel")
        Me.cellColumnManagerRow2DetailListingLevel.Initialize("DetailListingLevel")
        Me.cellColumnManagerRow2ExternalID.Initialize("ExternalId")
        Me.cellColumnManagerRow2RelatedOrganization.Initialize("RelatedOrganization")
        Me.cellColumnManagerRow2ReceivesCommunication.Initialize("ReceivesCommunication")
        Me.cellColumnManagerRow2NonDuesBillings.Initialize("NonDuesBillings")
        Me.cellColumnManagerRow2DuesDatePaid.Initialize("DuesDatePaid")
        Me.cellColumnManagerRow2DuesAnchorMonth.Initialize("DuesAnchorMonth")
        Me.cellColumnManagerRow2SumofAmountDue.Initialize("SumofAmountDue")
        Me.cellColumnManagerRow2LastEventAttended.Initialize("LastEventAttended")
        Me.cellColumnManagerRow2LastEventSignedUpfor.Initialize("LastEventSignedUpFor")
        Me.cellColumnManagerRow2EventsPast12Months.Initialize("EventsPast12Months")
        Me.cellColumnManagerRow2ReferralsPast12Months.Initialize("ReferralsPast12Months")
        Me.cellColumnManagerRow2LastLoginDate.Initialize("LastLoginDate")
        Me.cellColumnManagerRow2LastContactDate.Initialize("LastContactDate")
        Me.cellColumnManagerRow2LastContactType.Initialize("LastContactType")
        Me.cellColumnManagerRow2ContactsPast12Months.Initialize("ContactsPast12Months")
        '
        'cmdClearAllSearchCriteria
        '
        Me.cmdClearAllSearchCriteria.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClearAllSearchCriteria.CausesValidation = False
        Me.cmdClearAllSearchCriteria.Location = New System.Drawing.Point(541, 284)
        Me.cmdClearAllSearchCriteria.Name = "cmdClearAllSearchCriteria"
        Me.cmdClearAllSearchCriteria.Size = New System.Drawing.Size(193, 23)
        Me.cmdClearAllSearchCriteria.TabIndex = 2
        Me.cmdClearAllSearchCriteria.Text = "Clear All Search Criteria"
        '
        'cmdExcelExport
        '
        Me.cmdExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExport.Image = CType(resources.GetObject("cmdExcelExport.Image"), System.Drawing.Image)
        Me.cmdExcelExport.Location = New System.Drawing.Point(734, 284)
        Me.cmdExcelExport.Name = "cmdExcelExport"
        Me.cmdExcelExport.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExport.TabIndex = 32
        '
        'txtSQL
        '
        Me.txtSQL.CausesValidation = False
        Me.txtSQL.Location = New System.Drawing.Point(457, 4)
        Me.txtSQL.Multiline = True
        Me.txtSQL.Name = "txtSQL"
        Me.txtSQL.Size = New System.Drawing.Size(264, 18)
        Me.txtSQL.TabIndex = 30
        Me.txtSQL.Visible = False
        '
        'daListingCategory
        '
        Me.daListingCategory.DeleteCommand = Me.SqlCommand2
        Me.daListingCategory.InsertCommand = Me.SqlCommand3
        Me.daListingCategory.SelectCommand = Me.SqlCommand4
        Me.daListingCategory.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ListingCategory", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("CategoryID", "CategoryID"), New System.Data.Common.DataColumnMapping("Category", "Category"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("Keywords", "Keywords"), New System.Data.Common.DataColumnMapping("SICCode", "SICCode"), New System.Data.Common.DataColumnMapping("NAICSCode", "NAICSCode"), New System.Data.Common.DataColumnMapping("OtherCode1", "OtherCode1"), New System.Data.Common.DataColumnMapping("OtherCode2", "OtherCode2"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy")})})
        Me.daListingCategory.UpdateCommand = Me.SqlCommand5
        '
        'SqlCommand2
        '
        Me.SqlCommand2.Connection = Me.SqlConnection1
        Me.SqlCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_CategoryID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CategoryID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Category", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Category", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_NAICSCode", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NAICSCode", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_OtherCode1", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OtherCode1", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_OtherCode2", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OtherCode2", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_SICCode", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SICCode", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlCommand3
        '
        Me.SqlCommand3.Connection = Me.SqlConnection1
        Me.SqlCommand3.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Category", System.Data.SqlDbType.NVarChar, 254, "Category"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@Keywords", System.Data.SqlDbType.NVarChar, 1073741823, "Keywords"), New System.Data.SqlClient.SqlParameter("@SICCode", System.Data.SqlDbType.NVarChar, 50, "SICCode"), New System.Data.SqlClient.SqlParameter("@NAICSCode", System.Data.SqlDbType.NVarChar, 50, "NAICSCode"), New System.Data.SqlClient.SqlParameter("@OtherCode1", System.Data.SqlDbType.NVarChar, 50, "OtherCode1"), New System.Data.SqlClient.SqlParameter("@OtherCode2", System.Data.SqlDbType.NVarChar, 50, "OtherCode2"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 50, "ChangedBy")})
        '
        'SqlCommand4
        '
        Me.SqlCommand4.CommandText = "SELECT CategoryID, Category, Descr, Keywords, SICCode, NAICSCode, OtherCode1, Oth" & _
            "erCode2, DateCreated, DateChanged, ChangedBy FROM ListingCategory"
        Me.SqlCommand4.Connection = Me.SqlConnection1
        '
        'SqlCommand5
        '
        Me.SqlCommand5.Connection = Me.SqlConnection1
        Me.SqlCommand5.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Category", System.Data.SqlDbType.NVarChar, 254, "Category"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@Keywords", System.Data.SqlDbType.NVarChar, 1073741823, "Keywords"), New System.Data.SqlClient.SqlParameter("@SICCode", System.Data.SqlDbType.NVarChar, 50, "SICCode"), New System.Data.SqlClient.SqlParameter("@NAICSCode", System.Data.SqlDbType.NVarChar, 50, "NAICSCode"), New System.Data.SqlClient.SqlParameter("@OtherCode1", System.Data.SqlDbType.NVarChar, 50, "OtherCode1"), New System.Data.SqlClient.SqlParameter("@OtherCode2", System.Data.SqlDbType.NVarChar, 50, "OtherCode2"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 50, "ChangedBy"), New System.Data.SqlClient.SqlParameter("@Original_CategoryID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CategoryID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Category", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Category", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_NAICSCode", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NAICSCode", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_OtherCode1", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OtherCode1", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_OtherCode2", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OtherCode2", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_SICCode", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SICCode", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@CategoryID", System.Data.SqlDbType.Int, 4, "CategoryID")})
        '
        'daListingSubCategory
        '
        Me.daListingSubCategory.DeleteCommand = Me.SqlDeleteCommand2
        Me.daListingSubCategory.InsertCommand = Me.SqlInsertCommand2
        Me.daListingSubCategory.SelectCommand = Me.SqlSelectCommand2
        Me.daListingSubCategory.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ListingSubCategory", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("SubCategoryID", "SubCategoryID"), New System.Data.Common.DataColumnMapping("CategoryID", "CategoryID"), New System.Data.Common.DataColumnMapping("SubCategory", "SubCategory"), New System.Data.Common.DataColumnMapping("Keywords", "Keywords"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy")})})
        Me.daListingSubCategory.UpdateCommand = Me.SqlUpdateCommand2
        '
        'SqlDeleteCommand2
        '
        Me.SqlDeleteCommand2.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_SubCategoryID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubCategoryID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_CategoryID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CategoryID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_SubCategory", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubCategory", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand2
        '
        Me.SqlInsertCommand2.Connection = Me.SqlConnection1
        Me.SqlInsertCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@CategoryID", System.Data.SqlDbType.Int, 4, "CategoryID"), New System.Data.SqlClient.SqlParameter("@SubCategory", System.Data.SqlDbType.NVarChar, 254, "SubCategory"), New System.Data.SqlClient.SqlParameter("@Keywords", System.Data.SqlDbType.NVarChar, 1073741823, "Keywords"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 50, "ChangedBy")})
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "SELECT SubCategoryID, CategoryID, SubCategory, Keywords, Descr, DateCreated, Dat" & _
            "eChanged, ChangedBy FROM ListingSubCategory"
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand2
        '
        Me.SqlUpdateCommand2.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@CategoryID", System.Data.SqlDbType.Int, 4, "CategoryID"), New System.Data.SqlClient.SqlParameter("@SubCategory", System.Data.SqlDbType.NVarChar, 254, "SubCategory"), New System.Data.SqlClient.SqlParameter("@Keywords", System.Data.SqlDbType.NVarChar, 1073741823, "Keywords"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 50, "ChangedBy"), New System.Data.SqlClient.SqlParameter("@Original_SubCategoryID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubCategoryID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_CategoryID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CategoryID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_SubCategory", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubCategory", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@SubCategoryID", System.Data.SqlDbType.Int, 4, "SubCategoryID")})
        '
        'daRevenueItemPickList
        '
        Me.daRevenueItemPickList.DeleteCommand = Me.SqlCommand6
        Me.daRevenueItemPickList.InsertCommand = Me.SqlCommand7
        Me.daRevenueItemPickList.SelectCommand = Me.SqlCommand8
        Me.daRevenueItemPickList.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "RevenueItems", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum"), New System.Data.Common.DataColumnMapping("ItemName", "ItemName")})})
        Me.daRevenueItemPickList.UpdateCommand = Me.SqlCommand9
        '
        'SqlCommand6
        '
        Me.SqlCommand6.CommandText = "DELETE FROM RevenueItems WHERE (ItemNum = @Original_ItemNum) AND (ItemName = @Ori" & _
            "ginal_ItemName OR @Original_ItemName IS NULL AND ItemName IS NULL)"
        Me.SqlCommand6.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_ItemNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ItemName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemName", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlCommand7
        '
        Me.SqlCommand7.CommandText = "INSERT INTO RevenueItems(ItemName) VALUES (@ItemName); SELECT ItemNum, ItemName " & _
            "FROM RevenueItems WHERE (ItemNum = @@IDENTITY)"
        Me.SqlCommand7.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ItemName", System.Data.SqlDbType.NVarChar, 100, "ItemName")})
        '
        'SqlCommand8
        '
        Me.SqlCommand8.CommandText = "SELECT ItemNum, ItemName FROM RevenueItems"
        Me.SqlCommand8.Connection = Me.SqlConnection1
        '
        'SqlCommand9
        '
        Me.SqlCommand9.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ItemName", System.Data.SqlDbType.NVarChar, 100, "ItemName"), New System.Data.SqlClient.SqlParameter("@Original_ItemNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ItemName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemName", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@ItemNum", System.Data.SqlDbType.Int, 4, "ItemNum")})
        '
        'daUserPickList
        '
        Me.daUserPickList.DeleteCommand = Me.SqlDeleteCommand12
        Me.daUserPickList.InsertCommand = Me.SqlInsertCommand21
        Me.daUserPickList.SelectCommand = Me.SqlSelectCommand25
        Me.daUserPickList.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Users", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Username", "Username"), New System.Data.Common.DataColumnMapping("UserNum", "UserNum")})})
        Me.daUserPickList.UpdateCommand = Me.SqlUpdateCommand12
        '
        'SqlDeleteCommand12
        '
        Me.SqlDeleteCommand12.CommandText = "DELETE FROM Users WHERE (UserNum = @Original_UserNum) AND (UserName = @Original_U" & _
            "serName OR @Original_UserName IS NULL AND UserName IS NULL)"
        Me.SqlDeleteCommand12.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand12.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_UserNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UserName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserName", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand21
        '
        Me.SqlInsertCommand21.CommandText = "INSERT INTO Users(UserName) VALUES (@UserName); SELECT UserName, UserNum FROM Us" & _
            "ers WHERE (UserNum = @@IDENTITY)"
        Me.SqlInsertCommand21.Connection = Me.SqlConnection1
        Me.SqlInsertCommand21.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@UserName", System.Data.SqlDbType.NVarChar, 100, "UserName")})
        '
        'SqlSelectCommand25
        '
        Me.SqlSelectCommand25.CommandText = "SELECT UserName, UserNum FROM Users"
        Me.SqlSelectCommand25.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand12
        '
        Me.SqlUpdateCommand12.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand12.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@UserName", System.Data.SqlDbType.NVarChar, 100, "UserName"), New System.Data.SqlClient.SqlParameter("@Original_UserNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UserName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserName", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@UserNum", System.Data.SqlDbType.Int, 4, "UserNum")})
        '
        'daDataView
        '
        Me.daDataView.DeleteCommand = Me.SqlDeleteCommand3
        Me.daDataView.InsertCommand = Me.SqlInsertCommand3
        Me.daDataView.SelectCommand = Me.SqlSelectCommand3
        Me.daDataView.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "DataView", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("DataViewID", "DataViewID"), New System.Data.Common.DataColumnMapping("SQLText", "SQLText"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("Path", "Path"), New System.Data.Common.DataColumnMapping("UserName", "UserName"), New System.Data.Common.DataColumnMapping("UserNum", "UserNum"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("DefaultView", "DefaultView")})})
        Me.daDataView.UpdateCommand = Me.SqlUpdateCommand3
        '
        'SqlDeleteCommand3
        '
        Me.SqlDeleteCommand3.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand3.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_DataViewID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DataViewID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DefaultView", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultView", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UserName", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserName", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UserNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserNum", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand3
        '
        Me.SqlInsertCommand3.Connection = Me.SqlConnection1
        Me.SqlInsertCommand3.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@SQLText", System.Data.SqlDbType.NVarChar, 1073741823, "SQLText"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@Path", System.Data.SqlDbType.NVarChar, 1073741823, "Path"), New System.Data.SqlClient.SqlParameter("@UserName", System.Data.SqlDbType.NVarChar, 254, "UserName"), New System.Data.SqlClient.SqlParameter("@UserNum", System.Data.SqlDbType.Int, 4, "UserNum"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@DefaultView", System.Data.SqlDbType.Bit, 1, "DefaultView")})
        '
        'SqlSelectCommand3
        '
        Me.SqlSelectCommand3.CommandText = "SELECT DataViewID, SQLText, Descr, Path, UserName, UserNum, DateCreated, DateChan" & _
            "ged, DefaultView FROM DataView WHERE ISNULL(Version, 1) = 1"
        Me.SqlSelectCommand3.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand3
        '
        Me.SqlUpdateCommand3.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand3.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@SQLText", System.Data.SqlDbType.NVarChar, 1073741823, "SQLText"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@Path", System.Data.SqlDbType.NVarChar, 1073741823, "Path"), New System.Data.SqlClient.SqlParameter("@UserName", System.Data.SqlDbType.NVarChar, 254, "UserName"), New System.Data.SqlClient.SqlParameter("@UserNum", System.Data.SqlDbType.Int, 4, "UserNum"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@DefaultView", System.Data.SqlDbType.Bit, 1, "DefaultView"), New System.Data.SqlClient.SqlParameter("@Original_DataViewID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DataViewID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DefaultView", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultView", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UserName", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserName", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UserNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@DataViewID", System.Data.SqlDbType.Int, 4, "DataViewID")})
        '
        'chkUseExistingWindow
        '
        Me.chkUseExistingWindow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkUseExistingWindow.AutoSize = True
        Me.chkUseExistingWindow.CausesValidation = False
        Me.chkUseExistingWindow.Checked = True
        Me.chkUseExistingWindow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUseExistingWindow.Location = New System.Drawing.Point(16, 604)
        Me.chkUseExistingWindow.Name = "chkUseExistingWindow"
        Me.chkUseExistingWindow.Size = New System.Drawing.Size(328, 18)
        Me.chkUseExistingWindow.TabIndex = 4
        Me.chkUseExistingWindow.Text = "Use existing Profile Browser Window if available"
        Me.chkUseExistingWindow.UseVisualStyleBackColor = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearSearchCriteriaToolStripMenuItem, Me.GetSQLToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(778, 24)
        Me.MenuStrip1.TabIndex = 31
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        '
        'ClearSearchCriteriaToolStripMenuItem
        '
        Me.ClearSearchCriteriaToolStripMenuItem.Name = "ClearSearchCriteriaToolStripMenuItem"
        Me.ClearSearchCriteriaToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.ClearSearchCriteriaToolStripMenuItem.Size = New System.Drawing.Size(125, 20)
        Me.ClearSearchCriteriaToolStripMenuItem.Text = "Clear Search Criteria"
        '
        'GetSQLToolStripMenuItem
        '
        Me.GetSQLToolStripMenuItem.Name = "GetSQLToolStripMenuItem"
        Me.GetSQLToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.GetSQLToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.GetSQLToolStripMenuItem.Text = "Get SQL"
        '
        'lnkViewSQL
        '
        Me.lnkViewSQL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkViewSQL.AutoSize = True
        Me.lnkViewSQL.Location = New System.Drawing.Point(699, 604)
        Me.lnkViewSQL.Name = "lnkViewSQL"
        Me.lnkViewSQL.Size = New System.Drawing.Size(70, 14)
        Me.lnkViewSQL.TabIndex = 33
        Me.lnkViewSQL.TabStop = True
        Me.lnkViewSQL.Text = "VIEW SQL"
        '
        'chkARB
        '
        Me.chkARB.AutoSize = True
        Me.chkARB.Location = New System.Drawing.Point(467, 32)
        Me.chkARB.Name = "chkARB"
        Me.chkARB.Size = New System.Drawing.Size(129, 18)
        Me.chkARB.TabIndex = 152
        Me.chkARB.Text = "ARB Billings Only"
        Me.chkARB.UseVisualStyleBackColor = True
        '
        'bwAssignProfilesToUser
        '
        Me.bwAssignProfilesToUser.WorkerReportsProgress = True
        '
        'frmProfilesBrowser
        '
        Me.AcceptButton = Me.cmdAdd
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(778, 622)
        Me.Controls.Add(Me.lnkViewSQL)
        Me.Controls.Add(Me.cmdExcelExport)
        Me.Controls.Add(Me.chkUseExistingWindow)
        Me.Controls.Add(Me.txtSQL)
        Me.Controls.Add(Me.cmdClearAllSearchCriteria)
        Me.Controls.Add(Me.dgProfiles)
        Me.Controls.Add(Me.lblRecordCount)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.cmdPreview)
        Me.Controls.Add(Me.MenuStrip1)
        Me.tpEvents.Controls.Add(Me.Label37)
        Me.tpEvents.Controls.Add(Me.chkEventExcludeOneOf)
        Me.tpEvents.Controls.Add(Me.Label36)
        Me.tpEvents.Controls.Add(Me.Label35)
        Me.tpEvents.Controls.Add(Me.Label32)
        Me.tpEvents.Controls.Add(Me.chkEventExcludeAll)
        Me.tpEvents.Controls.Add(Me.chkEventIncludeOneOf)
        Me.tpEvents.Controls.Add(Me.chkEventIncludeAll)
        Me.tpEvents.Controls.Add(Me.cmdEventIdAdd)
        Me.tpEvents.Controls.Add(Me.rdoEventIdInclude)
        Me.tpEvents.Controls.Add(Me.rdoEventIdExclude)
        Me.tpEvents.Controls.Add(Me.lstEventIdsInclude)
        Me.tpEvents.Controls.Add(Me.lstEventIdsExclude)
        Me.tpEvents.Controls.Add(Me.Label33)
        Me.tpEvents.Controls.Add(Me.Label34)
        Me.tpEvents.Controls.Add(Me.ddEventProfileType)
        Me.tpEvents.Controls.Add(Me.numEventId)
        Me.tpEvents.Location = New System.Drawing.Point(4, 50)
        Me.tpEvents.Name = "tpEvents"
        Me.tpEvents.Size = New System.Drawing.Size(738, 200)
        Me.tpEvents.TabIndex = 11
        Me.tpEvents.Text = "Events"
        Me.tpEvents.UseVisualStyleBackColor = True
        '
        'numEventId
        '
        Me.numEventId.AutoSize = True
        Me.numEventId.Location = New System.Drawing.Point(21, 28)
        Me.numEventId.Name = "numEventId"
        Me.numEventId.Size = New System.Drawing.Size(120, 26)
        Me.numEventId.TabIndex = 0
        Me.numEventId.Minimum = Decimal.Zero
        Me.numEventId.Maximum = New Decimal(2147483647L)
        '
        'ddEventProfileType
        '
        Me.ddEventProfileType.FormattingEnabled = True
        Me.ddEventProfileType.Items.AddRange(New Object() {"Sign Ups Only", "Attendees Only", "Sign Up Or Attendee"})
        Me.ddEventProfileType.Location = New System.Drawing.Point(395, 59)
        Me.ddEventProfileType.Name = "ddEventProfileType"
        Me.ddEventProfileType.Size = New System.Drawing.Size(292, 26)
        Me.ddEventProfileType.TabIndex = 1
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(293, 85)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(30, 18)
        Me.Label32.TabIndex = 36
        Me.Label32.Text = ""
        '
        'chkEventExcludeAll
        '
        Me.chkEventExcludeAll.AutoSize = True
        Me.chkEventExcludeAll.Checked = True
        Me.chkEventExcludeAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEventExcludeAll.Location = New System.Drawing.Point(580, 91)
        Me.chkEventExcludeAll.Name = "chkEventExcludeAll"
        Me.chkEventExcludeAll.Size = New System.Drawing.Size(56, 22)
        Me.chkEventExcludeAll.TabIndex = 35
        Me.chkEventExcludeAll.Text = "ALL"
        Me.chkEventExcludeAll.UseVisualStyleBackColor = True
        '
        'chkEventIncludeOneOf
        '
        Me.chkEventIncludeOneOf.AutoSize = True
        Me.chkEventIncludeOneOf.Location = New System.Drawing.Point(236, 88)
        Me.chkEventIncludeOneOf.Name = "chkEventIncludeOneOf"
        Me.chkEventIncludeOneOf.Size = New System.Drawing.Size(62, 22)
        Me.chkEventIncludeOneOf.TabIndex = 34
        Me.chkEventIncludeOneOf.Text = "ONE of:"
        Me.chkEventIncludeOneOf.UseVisualStyleBackColor = True
        '
        'chkEventIncludeAll
        '
        Me.chkEventIncludeAll.AutoSize = True
        Me.chkEventIncludeAll.Checked = True
        Me.chkEventIncludeAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEventIncludeAll.Location = New System.Drawing.Point(177, 88)
        Me.chkEventIncludeAll.Name = "chkEventIncludeAll"
        Me.chkEventIncludeAll.Size = New System.Drawing.Size(56, 22)
        Me.chkEventIncludeAll.TabIndex = 33
        Me.chkEventIncludeAll.Text = "ALL"
        Me.chkEventIncludeAll.UseVisualStyleBackColor = True
        '
        'cmdEventIdAdd
        '
        Me.cmdEventIdAdd.AutoSize = False
        Me.cmdEventIdAdd.Location = New System.Drawing.Point(145, 26)
        Me.cmdEventIdAdd.Name = "cmdEventIdAdd"
        Me.cmdEventIdAdd.Size = New System.Drawing.Size(56, 25)
        Me.cmdEventIdAdd.TabIndex = 24
        Me.cmdEventIdAdd.Text = ">>"
        '
        'rdoEventIdInclude
        '
        Me.rdoEventIdInclude.AutoSize = True
        Me.rdoEventIdInclude.Checked = True
        Me.rdoEventIdInclude.Location = New System.Drawing.Point(20, 62)
        Me.rdoEventIdInclude.Name = "rdoEventIdInclude"
        Me.rdoEventIdInclude.Size = New System.Drawing.Size(81, 22)
        Me.rdoEventIdInclude.TabIndex = 27
        Me.rdoEventIdInclude.TabStop = True
        Me.rdoEventIdInclude.Text = "Include"
        '
        'rdoEventIdExclude
        '
        Me.rdoEventIdExclude.AutoSize = True
        Me.rdoEventIdExclude.Location = New System.Drawing.Point(107, 62)
        Me.rdoEventIdExclude.Name = "rdoEventIdExclude"
        Me.rdoEventIdExclude.Size = New System.Drawing.Size(85, 22)
        Me.rdoEventIdExclude.TabIndex = 28
        Me.rdoEventIdExclude.Text = "Exclude"
        '
        'lstEventIdsInclude
        '
        Me.lstEventIdsInclude.FormattingEnabled = True
        Me.lstEventIdsInclude.ItemHeight = 18
        Me.lstEventIdsInclude.Location = New System.Drawing.Point(19, 121)
        Me.lstEventIdsInclude.Name = "lstEventIdsInclude"
        Me.lstEventIdsInclude.Size = New System.Drawing.Size(290, 76)
        Me.lstEventIdsInclude.TabIndex = 25
        '
        'lstEventIdsExclude
        '
        Me.lstEventIdsExclude.FormattingEnabled = True
        Me.lstEventIdsExclude.ItemHeight = 18
        Me.lstEventIdsExclude.Location = New System.Drawing.Point(395, 121)
        Me.lstEventIdsExclude.Name = "lstEventIdsExclude"
        Me.lstEventIdsExclude.Size = New System.Drawing.Size(290, 76)
        Me.lstEventIdsExclude.TabIndex = 26
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(392, 91)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(182, 18)
        Me.Label33.TabIndex = 30
        Me.Label33.Text = "Profiles must NOT have"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(16, 88)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(150, 18)
        Me.Label34.TabIndex = 29
        Me.Label34.Text = "Profiles must have "
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(392, 38)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(140, 18)
        Me.Label35.TabIndex = 37
        Me.Label35.Text = "Event Profile Type"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(18, 9)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(69, 18)
        Me.Label36.TabIndex = 38
        Me.Label36.Text = "Event Id"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(696, 91)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(30, 14)
        Me.Label37.TabIndex = 40
        Me.Label37.Text = ""
        '
        'chkEventExcludeOneOf
        '
        Me.chkEventExcludeOneOf.AutoSize = True
        Me.chkEventExcludeOneOf.Location = New System.Drawing.Point(639, 90)
        Me.chkEventExcludeOneOf.Name = "chkEventExcludeOneOf"
        Me.chkEventExcludeOneOf.Size = New System.Drawing.Size(62, 22)
        Me.chkEventExcludeOneOf.TabIndex = 39
        Me.chkEventExcludeOneOf.Text = "ONE of:"
        Me.chkEventExcludeOneOf.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpEvents)
        '
        'frmProfilesBrowser
        '
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmProfilesBrowser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Profile Selector"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.dgProfileCriteria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.grpAffCodeSelection.ResumeLayout(False)
        Me.grpAffCodeSelection.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DsCategoryAndSubCategory1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.DsRevenueItemPickList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsUserPickList1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        CType(Me.dgRelatedProfiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsProfileLookup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.DsDataView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.tpCapWiz.ResumeLayout(False)
        Me.tpCapWiz.PerformLayout()
        CType(Me.dgCapWizCriteria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpAdvanced.ResumeLayout(False)
        Me.tpAdvanced.PerformLayout()
        Me.tpProfileType.ResumeLayout(False)
        Me.tpProfileType.PerformLayout()
        CType(Me.dgProfiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsProfileSelector1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
