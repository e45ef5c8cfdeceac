' Holds one bank transaction so XmlSerializer can write it to, or read it from, a banktxn element.
' Each property becomes a child element. reconcile_bank carries a list of these in its banktxns
' property. Every value except the posting date is plain text, so the caller does any parsing or
' formatting. A property left Nothing is left out of the output instead of being written empty.
Imports System.Xml.Serialization

Namespace API21


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Partial Public Class banktxn
    
    ''' <summary>
    ''' Nested date object that is written as a postingdate element with its own year, month and day
    ''' children. If it is Nothing, no postingdate element appears.
    ''' </summary>
    Private postingdateField As postingdate
    
    Private txntypeField As String
    
    Private doctypeField As String
    
    Private documentField As String
    
    Private payeeField As String
    
    ''' <summary>
    ''' Kept as a string, so nothing here parses or rounds it. A value such as 12.50 is sent exactly
    ''' as the caller formatted it.
    ''' </summary>
    Private amountField As String
    
    Private descriptionField As String
    
    Public Property postingdate() As postingdate
        Get
            Return Me.postingdateField
        End Get
        Set
            Me.postingdateField = value
        End Set
    End Property
    
    Public Property txntype() As String
        Get
            Return Me.txntypeField
        End Get
        Set
            Me.txntypeField = value
        End Set
    End Property
    
    Public Property doctype() As String
        Get
            Return Me.doctypeField
        End Get
        Set
            Me.doctypeField = value
        End Set
    End Property
    
    Public Property document() As String
        Get
            Return Me.documentField
        End Get
        Set
            Me.documentField = value
        End Set
    End Property
    
    Public Property payee() As String
        Get
            Return Me.payeeField
        End Get
        Set
            Me.payeeField = value
        End Set
    End Property
    
    Public Property amount() As String
        Get
            Return Me.amountField
        End Get
        Set
            Me.amountField = value
        End Set
    End Property
    
    Public Property description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
End Class

End Namespace
