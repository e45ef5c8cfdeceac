Partial Public Class ucMainMenu
    Inherits BeltaNo.WC_UserControl

#Region "Profile"
#End Region

#Region "Reports | Mail Merge of Avery 5160 Labels "
#End Region

#Region "Reports | Summary of Discounts Given during a date range "
#End Region

#Region "Reports | Member lists available "
#End Region

End Class
