' Holds one create_locationgroup request, with id, name and members written by XmlSerializer as
' child elements. ignoreduplicates is written as an attribute on the root element.
Imports System.Xml.Serialization

Namespace API21
<Serializable()>
<System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>
<System.Diagnostics.DebuggerStepThrough()>
<System.ComponentModel.DesignerCategory("code")>
<XmlType(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1")>
<XmlRoot([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Public Class create_locationgroup

    Private idField As String

    Private nameField As String

    ''' <summary>
    ''' members is one string, not an array. Any list of members must be packed into this text by
    ''' the caller, because the class neither splits nor checks it.
    ''' </summary>
    Private membersField As String

    ''' <summary>
    ''' Starts equal to its DefaultValue, so the ignoreduplicates attribute is left out of the XML
    ''' unless changed.
    ''' </summary>
    Private ignoreduplicatesField As create_locationgroupIgnoreduplicates = create_locationgroupIgnoreduplicates.false

    '''<remarks/>
    Public Property id As String
        Get
            Return Me.idField
        End Get
        Set(value As String)
            Me.idField = value
        End Set
    End Property

    '''<remarks/>
    Public Property name As String
        Get
            Return Me.nameField
        End Get
        Set(value As String)
            Me.nameField = value
        End Set
    End Property

    '''<remarks/>
    Public Property members As String
        Get
            Return Me.membersField
        End Get
        Set(value As String)
            Me.membersField = value
        End Set
    End Property

    '''<remarks/>
    <XmlAttribute()>
    <System.ComponentModel.DefaultValueAttribute(create_locationgroupIgnoreduplicates.false)>
    Public Property ignoreduplicates As create_locationgroupIgnoreduplicates
        Get
            Return Me.ignoreduplicatesField
        End Get
        Set(value As create_locationgroupIgnoreduplicates)
            Me.ignoreduplicatesField = value
        End Set
    End Property
End Class
End Namespace
