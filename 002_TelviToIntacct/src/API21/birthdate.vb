' Carries a date as three separate text parts, year, month and day. Each part is written as its
' own child element of a birthdate node instead of as one formatted date string.
Imports System.Xml.Serialization

Namespace API21


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Partial Public Class birthdate
    
    ''' <summary>
    ''' No range or format check exists, so each part is written exactly as given. The caller
    ''' decides, for example, whether month two is sent as 2 or 02.
    ''' </summary>
    Private yearField As String
    
    Private monthField As String
    
    Private dayField As String
    
    Public Property year() As String
        Get
            Return Me.yearField
        End Get
        Set
            Me.yearField = value
        End Set
    End Property
    
    Public Property month() As String
        Get
            Return Me.monthField
        End Get
        Set
            Me.monthField = value
        End Set
    End Property
    
    Public Property day() As String
        Get
            Return Me.dayField
        End Get
        Set
            Me.dayField = value
        End Set
    End Property
End Class

End Namespace
