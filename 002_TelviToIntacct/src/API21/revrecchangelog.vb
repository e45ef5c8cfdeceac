' Carries one change-log entry for a revenue recognition schedule as seven text fields, mapped by
' XmlSerializer to child elements of revrecchangelog in declaration order. Keys, user details,
' time and notes are all Strings, so no value is converted or validated while reading or writing.
' Records are linked only through key text; no object references are made here.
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
Public Class revrecchangelog
    
    Private recordnoField As String
    
    ''' <summary>
    ''' Key of the related schedule, kept as text. Matching it to a schedule record is up to the
    ''' caller, since no lookup happens in this class.
    ''' </summary>
    Private revrecschedulekeyField As String
    
    Private modifieduserkeyField As String
    
    Private modifiedbyField As String
    
    ''' <summary>
    ''' Timestamp kept as a String in whatever format the XML carries. Because it is not converted
    ''' to DateTime, an odd or empty value never makes deserialization fail, but it must be parsed
    ''' before date arithmetic.
    ''' </summary>
    Private whenmodifiedField As String
    
    ''' <summary>
    ''' Summary and memo are free text. Either may be Nothing when the reply leaves it out.
    ''' </summary>
    Private summaryField As String
    
    Private memoField As String
    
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
    
    Public Property modifieduserkey() As String
        Get
            Return Me.modifieduserkeyField
        End Get
        Set
            Me.modifieduserkeyField = value
        End Set
    End Property
    
    Public Property modifiedby() As String
        Get
            Return Me.modifiedbyField
        End Get
        Set
            Me.modifiedbyField = value
        End Set
    End Property
    
    Public Property whenmodified() As String
        Get
            Return Me.whenmodifiedField
        End Get
        Set
            Me.whenmodifiedField = value
        End Set
    End Property
    
    Public Property summary() As String
        Get
            Return Me.summaryField
        End Get
        Set
            Me.summaryField = value
        End Set
    End Property
    
    Public Property memo() As String
        Get
            Return Me.memoField
        End Get
        Set
            Me.memoField = value
        End Set
    End Property
End Class
End Namespace
