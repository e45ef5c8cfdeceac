' Assembles a bank reconciliation request: the account id, a cutoff date, a statement ending date
' and balance, a reconmode, and the bank transactions to match. Both dates are nested objects with
' year, month and day parts, and each transaction is a banktxn. The balance and mode are text
' passed through unchanged.
Imports System.Xml.Serialization

Namespace API21


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Partial Public Class reconcile_bank
    
    Private bankaccountidField As String
    
    Private cutoffdateField As cutoffdate
    
    Private statementendingdateField As statementendingdate
    
    ''' <summary>
    ''' reconmode is free text, and this class enforces no set of allowed values.
    ''' </summary>
    Private reconmodeField As String
    
    ''' <summary>
    ''' Kept as a string so the balance is sent exactly as formatted. For example, 1500.00 stays
    ''' 1500.00, with no rounding or culture conversion.
    ''' </summary>
    Private statementendingbalanceField As String
    
    Private banktxnsField() As banktxn
    
    Public Property bankaccountid() As String
        Get
            Return Me.bankaccountidField
        End Get
        Set
            Me.bankaccountidField = value
        End Set
    End Property
    
    Public Property cutoffdate() As cutoffdate
        Get
            Return Me.cutoffdateField
        End Get
        Set
            Me.cutoffdateField = value
        End Set
    End Property
    
    Public Property statementendingdate() As statementendingdate
        Get
            Return Me.statementendingdateField
        End Get
        Set
            Me.statementendingdateField = value
        End Set
    End Property
    
    Public Property reconmode() As String
        Get
            Return Me.reconmodeField
        End Get
        Set
            Me.reconmodeField = value
        End Set
    End Property
    
    Public Property statementendingbalance() As String
        Get
            Return Me.statementendingbalanceField
        End Get
        Set
            Me.statementendingbalanceField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlArrayItem wraps the array in a banktxns element with one banktxn child per entry. If the
    ''' array is Nothing, the wrapper is left out; an empty array writes an empty banktxns element.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("banktxn", IsNullable:=false)>  _
    Public Property banktxns() As banktxn()
        Get
            Return Me.banktxnsField
        End Get
        Set
            Me.banktxnsField = value
        End Set
    End Property
End Class

End Namespace
