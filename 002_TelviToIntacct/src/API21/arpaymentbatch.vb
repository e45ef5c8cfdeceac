' Groups receivables payments under one batch element for XmlSerializer, with a header that also
' names a bank account and an array of arpayment objects. The accessors only store values, so
' totalamount is not summed from the payments. bankaccountid is a plain string, not a link to a
' bankaccount object.
Imports System.Xml.Serialization

Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class arpaymentbatch
    
    Private keyField As String
    
    Private batchtitleField As String
    
    Private datecreatedField As datecreated
    
    ''' <summary>
    ''' bankaccountid is only text; no lookup or existence check is made here.
    ''' </summary>
    Private bankaccountidField As String
    
    ''' <summary>
    ''' open and status are free text, and no values are enforced.
    ''' </summary>
    Private openField As String
    
    Private statusField As String
    
    Private totalamountField As String
    
    ''' <summary>
    ''' If this is Nothing, the batch is serialized with header elements only.
    ''' </summary>
    Private arpaymentField() As arpayment
    
    Public Property key() As String
        Get
            Return Me.keyField
        End Get
        Set
            Me.keyField = value
        End Set
    End Property
    
    Public Property batchtitle() As String
        Get
            Return Me.batchtitleField
        End Get
        Set
            Me.batchtitleField = value
        End Set
    End Property
    
    Public Property datecreated() As datecreated
        Get
            Return Me.datecreatedField
        End Get
        Set
            Me.datecreatedField = value
        End Set
    End Property
    
    Public Property bankaccountid() As String
        Get
            Return Me.bankaccountidField
        End Get
        Set
            Me.bankaccountidField = value
        End Set
    End Property
    
    Public Property open() As String
        Get
            Return Me.openField
        End Get
        Set
            Me.openField = value
        End Set
    End Property
    
    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    Public Property totalamount() As String
        Get
            Return Me.totalamountField
        End Get
        Set
            Me.totalamountField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlElement flattens the array, so each payment is an arpayment element directly under the
    ''' batch; four payments give four sibling elements with no wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("arpayment")>  _
    Public Property arpayment() As arpayment()
        Get
            Return Me.arpaymentField
        End Get
        Set
            Me.arpaymentField = value
        End Set
    End Property
End Class
End Namespace
