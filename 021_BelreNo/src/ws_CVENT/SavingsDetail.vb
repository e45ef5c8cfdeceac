' Holds one named savings entry with an optional Decimal amount, read and written as XML
' attributes by XmlSerializer in the 2006-11 schema namespace. The id and name appear whenever
' they are non-null. The amount appears only when AmountSpecified is True.
Imports BelreNo.ws_CVENT
Namespace ws_CVENT
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Partial Public Class SavingsDetail
    
    Private savingsDetailIdField As String
        
    Private savingsNameField As String
        
    Private amountField As Decimal

    Private amountFieldSpecified As Boolean

        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property SavingsDetailId() As String
            Get
                Return Me.savingsDetailIdField
            End Get
            Set
                Me.savingsDetailIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property SavingsName() As String
            Get
                Return Me.savingsNameField
            End Get
            Set
                Me.savingsNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' For example, an Amount of 0 with AmountSpecified True writes Amount="0", while leaving
        ''' the flag False omits the attribute entirely.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Amount() As Decimal
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The serializer sets this when the attribute is present on input, so it tells a recorded
        ''' 0 from a missing amount.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property AmountSpecified() As Boolean
            Get
                Return Me.amountFieldSpecified
            End Get
            Set
                Me.amountFieldSpecified = value
            End Set
        End Property
        
End Class
End Namespace
