' Carries one line of a revenue recognition schedule: its parent key, posting state, position,
' posting date, accounts, journal, amounts in several forms, currency and exchange-rate details.
' XmlSerializer maps each property to a child element of revrecscheduleentry with the same name,
' in declaration order. Only postingdate and exchratedate are nested objects; all other values,
' amounts included, are Strings. Nothing is parsed, totalled or validated, so whether amount,
' trx_amount and posted_amount agree is left to the caller. Fields left as Nothing are omitted
' when writing, and missing elements leave their fields as Nothing when reading.
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class revrecscheduleentry
    
    Private recordnoField As String
    
    ''' <summary>
    ''' Key of the parent schedule, kept as text. No object link to a revrecschedule is made.
    ''' </summary>
    Private revrecschedulekeyField As String
    
    ''' <summary>
    ''' Posting flag held as text, not Boolean. Compare it with the exact value the reply sends.
    ''' </summary>
    Private postedField As String
    
    Private positionField As String
    
    ''' <summary>
    ''' Stored in nextField because Next is a VB keyword. The property is bracketed for the same
    ''' reason, and the XML element is still named next.
    ''' </summary>
    Private nextField As String
    
    ''' <summary>
    ''' Nested date object, written as its own element structure. It may be Nothing.
    ''' </summary>
    Private postingdateField As postingdate
    
    ''' <summary>
    ''' Account details come as a key, a number and a title. They are three separate strings that
    ''' are not checked against each other.
    ''' </summary>
    Private revacctkeyField As String
    
    Private accountnoField As String
    
    Private accounttitleField As String
    
    Private journalkeyField As String
    
    Private gljournalField As String
    
    Private deferredrevacctkeyField As String
    
    ''' <summary>
    ''' Amount text such as "250.00" is returned exactly as received. Summing entries requires
    ''' parsing first, and a malformed value does not make deserialization fail.
    ''' </summary>
    Private amountField As String
    
    Private glbatchkeyField As String
    
    Private schopkeyField As String
    
    Private tr_typeField As String
    
    ''' <summary>
    ''' The transaction amount and posted amount sit beside amount as further independent strings.
    ''' Their relation, and how currency and exchrate convert between them, is not computed here.
    ''' </summary>
    Private trx_amountField As String
    
    Private currencyField As String
    
    Private posted_amountField As String
    
    ''' <summary>
    ''' Nested date object for the exchange rate date. It is independent of postingdate, and either
    ''' may be Nothing.
    ''' </summary>
    Private exchratedateField As exchratedate
    
    Private exchratetypeidField As String
    
    ''' <summary>
    ''' Rate text such as "1.25" is kept unparsed. Converting an amount with it is the caller's job,
    ''' including the choice of number format.
    ''' </summary>
    Private exchrateField As String
    
    Private descriptionField As String
    
    Public Property recordno() As String
        Get
            Return Me.recordnoField
        End Get
        Set
            Me.recordnoField = value
        End Set
    End Property
    
    Public Property revrecschedulekey() As String
        Get
            Return Me.revrecschedulekeyField
        End Get
        Set
            Me.revrecschedulekeyField = value
        End Set
    End Property
    
    Public Property posted() As String
        Get
            Return Me.postedField
        End Get
        Set
            Me.postedField = value
        End Set
    End Property
    
    Public Property position() As String
        Get
            Return Me.positionField
        End Get
        Set
            Me.positionField = value
        End Set
    End Property
    
    Public Property [next]() As String
        Get
            Return Me.nextField
        End Get
        Set
            Me.nextField = value
        End Set
    End Property
    
    Public Property postingdate() As postingdate
        Get
            Return Me.postingdateField
        End Get
        Set
            Me.postingdateField = value
        End Set
    End Property
    
    Public Property revacctkey() As String
        Get
            Return Me.revacctkeyField
        End Get
        Set
            Me.revacctkeyField = value
        End Set
    End Property
    
    Public Property accountno() As String
        Get
            Return Me.accountnoField
        End Get
        Set
            Me.accountnoField = value
        End Set
    End Property
    
    Public Property accounttitle() As String
        Get
            Return Me.accounttitleField
        End Get
        Set
            Me.accounttitleField = value
        End Set
    End Property
    
    Public Property journalkey() As String
        Get
            Return Me.journalkeyField
        End Get
        Set
            Me.journalkeyField = value
        End Set
    End Property
    
    Public Property gljournal() As String
        Get
            Return Me.gljournalField
        End Get
        Set
            Me.gljournalField = value
        End Set
    End Property
    
    Public Property deferredrevacctkey() As String
        Get
            Return Me.deferredrevacctkeyField
        End Get
        Set
            Me.deferredrevacctkeyField = value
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
    
    Public Property glbatchkey() As String
        Get
            Return Me.glbatchkeyField
        End Get
        Set
            Me.glbatchkeyField = value
        End Set
    End Property
    
    Public Property schopkey() As String
        Get
            Return Me.schopkeyField
        End Get
        Set
            Me.schopkeyField = value
        End Set
    End Property
    
    Public Property tr_type() As String
        Get
            Return Me.tr_typeField
        End Get
        Set
            Me.tr_typeField = value
        End Set
    End Property
    
    Public Property trx_amount() As String
        Get
            Return Me.trx_amountField
        End Get
        Set
            Me.trx_amountField = value
        End Set
    End Property
    
    Public Property currency() As String
        Get
            Return Me.currencyField
        End Get
        Set
            Me.currencyField = value
        End Set
    End Property
    
    Public Property posted_amount() As String
        Get
            Return Me.posted_amountField
        End Get
        Set
            Me.posted_amountField = value
        End Set
    End Property
    
    Public Property exchratedate() As exchratedate
        Get
            Return Me.exchratedateField
        End Get
        Set
            Me.exchratedateField = value
        End Set
    End Property
    
    Public Property exchratetypeid() As String
        Get
            Return Me.exchratetypeidField
        End Get
        Set
            Me.exchratetypeidField = value
        End Set
    End Property
    
    Public Property exchrate() As String
        Get
            Return Me.exchrateField
        End Get
        Set
            Me.exchrateField = value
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
