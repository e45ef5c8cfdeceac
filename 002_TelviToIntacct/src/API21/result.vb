' Holds the outcome of one call in a reply: a status text, the function involved, a control id,
' one optional key or listtype, the returned records and any errors. XmlSerializer fills each
' member from the child element of the same name, and members left as Nothing are omitted when
' writing. Callers typically read status first, then data on success or errormessage on failure,
' though the class itself does not enforce that choice.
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
Public Class result
    
    ''' <summary>
    ''' Plain text, not an enum, so comparisons must match the exact spelling and case the reply
    ''' uses.
    ''' </summary>
    Private statusField As String
    
    Private functionField As [function]
    
    Private controlidField As String
    
    Private itemField As Object
    
    Private dataField As data
    
    Private errormessageField As errormessage
    
    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    Public Property [function]() As [function]
        Get
            Return Me.functionField
        End Get
        Set
            Me.functionField = value
        End Set
    End Property
    
    Public Property controlid() As String
        Get
            Return Me.controlidField
        End Get
        Set
            Me.controlidField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Item holds at most one of two elements. A String is written as a key element and a listtype
    ''' object as a listtype element. On reading, the element name decides which type is created.
    ''' Assigning any other type makes serialization fail.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("key", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("listtype", GetType(listtype))>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The returned records, in the mixed Items form that the data class defines. Nothing when the
    ''' reply has no data element.
    ''' </summary>
    Public Property data() As data
        Get
            Return Me.dataField
        End Get
        Set
            Me.dataField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Errors for this result. It is independent of data, so both, one or neither may be present.
    ''' </summary>
    Public Property errormessage() As errormessage
        Get
            Return Me.errormessageField
        End Get
        Set
            Me.errormessageField = value
        End Set
    End Property
End Class
End Namespace
