Imports WelviNo

''' <summary>
''' The data set of billings queued for invoice generation: table "Billing", one row per billing,
''' keyed by BillingID. Each column takes the type of the WC_Billing property it is filled from
''' (ItemName from RevenueItem, ASF from ProfileASF, the others from the property of the same name).
''' </summary>
<Serializable()>
Public Class dsBillingsAndProfiles
    Inherits DataSet

    Private Shared ReadOnly mstr_BillingColumns() As String = {
        "ItemName", "ASF", "BillingID", "ProfileID", "AnchorDay", "AnchorMonth", "StartingYear", "RevenueItem", "ItemNum",
        "Quantity", "UnitPrice", "BasePrice", "FlatFee", "BillingCycle", "AmountPerCycle", "YearlyAmount", "Notes",
        "DateChanged", "DateCreated", "ChangedBy", "SoldBy", "Taxable", "Descr", "Options", "Attention", "InvoiceSeparately",
        "BillManually", "ServicePeriod_EndPeriodDay", "ServicePeriod_StartPeriodDay", "ApplyDateDay", "Inactive",
        "DateInactive", "BillingExpires", "BillingExpireDate", "Contract", "FairShare", "PledgeID",
        "BTName", "BTAddress1", "BTAddress2", "BTCity", "BTState", "BTZip", "BTZipExt",
        "STName", "STAddress1", "STAddress2", "STCity", "STState", "STZip", "STZipExt"}

    Public Sub New()
        MyBase.New("dsBillingsAndProfiles")

        Dim lobj_Billing As New DataTable("Billing")
        For Each lstr_Column As String In mstr_BillingColumns
            Dim lstr_Property As String = lstr_Column
            If lstr_Column = "ItemName" Then lstr_Property = "RevenueItem"
            If lstr_Column = "ASF" Then lstr_Property = "ProfileASF"
            Dim lobj_Type As Type = GetType(String)
            Dim lobj_Property As Reflection.PropertyInfo = GetType(WC_Billing).GetProperty(lstr_Property)
            If lobj_Property IsNot Nothing Then
                lobj_Type = If(Nullable.GetUnderlyingType(lobj_Property.PropertyType), lobj_Property.PropertyType)
            End If
            lobj_Billing.Columns.Add(lstr_Column, lobj_Type)
        Next
        lobj_Billing.PrimaryKey = {lobj_Billing.Columns("BillingID")}
        Tables.Add(lobj_Billing)
    End Sub

End Class
