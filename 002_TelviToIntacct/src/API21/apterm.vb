' Describes one payables term for XmlSerializer as a name, description and status, plus nested
' due, discount and penalty elements. The accessors pass values straight through, so this class
' enforces no rule about how the three nested parts relate.
Imports System.Xml.Serialization

Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class apterm
    
    ''' <summary>
    ''' name is a plain string, with no uniqueness or length check in this class.
    ''' </summary>
    Private nameField As String
    
    Private descriptionField As String
    
    Private statusField As String
    
    ''' <summary>
    ''' Each of these nested objects is optional in the output: when one is Nothing, its element is
    ''' omitted rather than written empty.
    ''' </summary>
    Private dueField As due
    
    Private discountField As discount
    
    Private penaltyField As penalty
    
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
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
    
    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    Public Property due() As due
        Get
            Return Me.dueField
        End Get
        Set
            Me.dueField = value
        End Set
    End Property
    
    Public Property discount() As discount
        Get
            Return Me.discountField
        End Get
        Set
            Me.discountField = value
        End Set
    End Property
    
    Public Property penalty() As penalty
        Get
            Return Me.penaltyField
        End Get
        Set
            Me.penaltyField = value
        End Set
    End Property
End Class
End Namespace
