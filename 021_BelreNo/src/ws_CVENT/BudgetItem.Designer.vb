Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_CVENT
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class BudgetItem
        Inherits CvObject
        
        Private costDetailField() As CostDetail
        
        Private savingsDetailField() As SavingsDetail
        
        Private budgetPaymentDetailField() As BudgetPaymentDetail
        
        Private allocationCategoryDetailField() As AllocationCategoryDetail
        
        Private itemNameField As String
        
        Private itemCodeField As String
        
        Private itemTypeField As String
        
        Private eventIdField As String
        
        Private eventCodeField As String
        
        Private rFPIdField As String
        
        Private rFPCodeField As String
        
        Private categoryNameField As String
        
        Private subCategoryIdField As String
        
        Private subCategoryNameField As String
        
        Private statusField As String
        
        Private productIdField As String
        
        Private productNameField As String
        
        Private vendorTypeField As String
        
        Private vendorIdField As String
        
        Private vendorNameField As String
        
        Private gLNameField As String
        
        Private gLCodeField As String
        
        Private currencyField As String
        
        Private currencyCodeField As String
        
        Private conversionRateField As Decimal
        
        Private conversionRateFieldSpecified As Boolean
        
        Private taxOnGratuityField As Boolean
        
        Private taxOnGratuityFieldSpecified As Boolean
        
        Private costAvoidanceField As Decimal
        
        Private costAvoidanceFieldSpecified As Boolean
        
        Private costIncludesTaxField As Boolean
        
        Private costIncludesTaxFieldSpecified As Boolean
        
        Private avoidanceDescriptionField As String
        
        Private internalNoteField As String
        
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        Private itemDateField As Date
        
        Private itemDateFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute("CostDetail")>  _
        Public Property CostDetail() As CostDetail()
            Get
                Return Me.costDetailField
            End Get
            Set
                Me.costDetailField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("SavingsDetail")>  _
        Public Property SavingsDetail() As SavingsDetail()
            Get
                Return Me.savingsDetailField
            End Get
            Set
                Me.savingsDetailField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("BudgetPaymentDetail")>  _
        Public Property BudgetPaymentDetail() As BudgetPaymentDetail()
            Get
                Return Me.budgetPaymentDetailField
            End Get
            Set
                Me.budgetPaymentDetailField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("AllocationCategoryDetail")>  _
        Public Property AllocationCategoryDetail() As AllocationCategoryDetail()
            Get
                Return Me.allocationCategoryDetailField
            End Get
            Set
                Me.allocationCategoryDetailField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ItemName() As String
            Get
                Return Me.itemNameField
            End Get
            Set
                Me.itemNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ItemCode() As String
            Get
                Return Me.itemCodeField
            End Get
            Set
                Me.itemCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ItemType() As String
            Get
                Return Me.itemTypeField
            End Get
            Set
                Me.itemTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventId() As String
            Get
                Return Me.eventIdField
            End Get
            Set
                Me.eventIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventCode() As String
            Get
                Return Me.eventCodeField
            End Get
            Set
                Me.eventCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RFPId() As String
            Get
                Return Me.rFPIdField
            End Get
            Set
                Me.rFPIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RFPCode() As String
            Get
                Return Me.rFPCodeField
            End Get
            Set
                Me.rFPCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CategoryName() As String
            Get
                Return Me.categoryNameField
            End Get
            Set
                Me.categoryNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SubCategoryId() As String
            Get
                Return Me.subCategoryIdField
            End Get
            Set
                Me.subCategoryIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SubCategoryName() As String
            Get
                Return Me.subCategoryNameField
            End Get
            Set
                Me.subCategoryNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ProductId() As String
            Get
                Return Me.productIdField
            End Get
            Set
                Me.productIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ProductName() As String
            Get
                Return Me.productNameField
            End Get
            Set
                Me.productNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property VendorType() As String
            Get
                Return Me.vendorTypeField
            End Get
            Set
                Me.vendorTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property VendorId() As String
            Get
                Return Me.vendorIdField
            End Get
            Set
                Me.vendorIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property VendorName() As String
            Get
                Return Me.vendorNameField
            End Get
            Set
                Me.vendorNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property GLName() As String
            Get
                Return Me.gLNameField
            End Get
            Set
                Me.gLNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property GLCode() As String
            Get
                Return Me.gLCodeField
            End Get
            Set
                Me.gLCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CurrencyCode() As String
            Get
                Return Me.currencyCodeField
            End Get
            Set
                Me.currencyCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ConversionRate() As Decimal
            Get
                Return Me.conversionRateField
            End Get
            Set
                Me.conversionRateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ConversionRateSpecified() As Boolean
            Get
                Return Me.conversionRateFieldSpecified
            End Get
            Set
                Me.conversionRateFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property TaxOnGratuity() As Boolean
            Get
                Return Me.taxOnGratuityField
            End Get
            Set
                Me.taxOnGratuityField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TaxOnGratuitySpecified() As Boolean
            Get
                Return Me.taxOnGratuityFieldSpecified
            End Get
            Set
                Me.taxOnGratuityFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CostAvoidance() As Decimal
            Get
                Return Me.costAvoidanceField
            End Get
            Set
                Me.costAvoidanceField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CostAvoidanceSpecified() As Boolean
            Get
                Return Me.costAvoidanceFieldSpecified
            End Get
            Set
                Me.costAvoidanceFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CostIncludesTax() As Boolean
            Get
                Return Me.costIncludesTaxField
            End Get
            Set
                Me.costIncludesTaxField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CostIncludesTaxSpecified() As Boolean
            Get
                Return Me.costIncludesTaxFieldSpecified
            End Get
            Set
                Me.costIncludesTaxFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AvoidanceDescription() As String
            Get
                Return Me.avoidanceDescriptionField
            End Get
            Set
                Me.avoidanceDescriptionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property InternalNote() As String
            Get
                Return Me.internalNoteField
            End Get
            Set
                Me.internalNoteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property LastModifiedDate() As Date
            Get
                Return Me.lastModifiedDateField
            End Get
            Set
                Me.lastModifiedDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LastModifiedDateSpecified() As Boolean
            Get
                Return Me.lastModifiedDateFieldSpecified
            End Get
            Set
                Me.lastModifiedDateFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ItemDate() As Date
            Get
                Return Me.itemDateField
            End Get
            Set
                Me.itemDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ItemDateSpecified() As Boolean
            Get
                Return Me.itemDateFieldSpecified
            End Get
            Set
                Me.itemDateFieldSpecified = value
            End Set
        End Property
    End Class
End Namespace
