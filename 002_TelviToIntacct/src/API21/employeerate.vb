' Carries one employee rate record whose rates are held as text and whose start and end dates are
' nested objects. XmlSerializer reads and writes the properties as child elements of employeerate
' in the order they are declared. Nothing here checks that the end date follows the start date or
' that the rates are numbers. Members left as Nothing are skipped when writing.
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
Public Class employeerate
    
    Private recordnoField As String
    
    Private employeeidField As String
    
    ''' <summary>
    ''' Stored as an object of its own type, so it is written as a nested element whose content is
    ''' defined by that class, not as flat text.
    ''' </summary>
    Private ratestartdateField As ratestartdate
    
    ''' <summary>
    ''' Like the start date, this is a nested object. It may be Nothing when the XML has no end date
    ''' element, so callers should test it before use.
    ''' </summary>
    Private rateenddateField As rateenddate
    
    ''' <summary>
    ''' Rate text such as "85.00" is kept byte for byte. Decimal separators and rounding are left to
    ''' whoever parses it, and malformed text does not make deserialization fail.
    ''' </summary>
    Private salaryrateField As String
    
    Private billingrateField As String
    
    Public Property recordno() As String
        Get
            Return Me.recordnoField
        End Get
        Set
            Me.recordnoField = value
        End Set
    End Property
    
    Public Property employeeid() As String
        Get
            Return Me.employeeidField
        End Get
        Set
            Me.employeeidField = value
        End Set
    End Property
    
    Public Property ratestartdate() As ratestartdate
        Get
            Return Me.ratestartdateField
        End Get
        Set
            Me.ratestartdateField = value
        End Set
    End Property
    
    Public Property rateenddate() As rateenddate
        Get
            Return Me.rateenddateField
        End Get
        Set
            Me.rateenddateField = value
        End Set
    End Property
    
    Public Property salaryrate() As String
        Get
            Return Me.salaryrateField
        End Get
        Set
            Me.salaryrateField = value
        End Set
    End Property
    
    Public Property billingrate() As String
        Get
            Return Me.billingrateField
        End Get
        Set
            Me.billingrateField = value
        End Set
    End Property
End Class
End Namespace
