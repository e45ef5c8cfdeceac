' Defines XML-serializable classes for a project resource and two kinds of ending. XmlSerializer
' maps each public property to a child element. Each ending class holds one of two alternative
' elements in a single Object property.
Imports System.Xml.Serialization

Namespace API30

  <Serializable()>
  <System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>
  <DebuggerStepThrough()>
  <System.ComponentModel.DesignerCategory("code")>
  <XmlType(AnonymousType:=True)>
  <XmlRoot(Namespace:="", IsNullable:=False)>
  Public Class projectresource

    Public Property employeeid As employeeid
    Public Property itemid As itemid
    Public Property resourcedescription As resourcedescription
    Public Property billingrate As billingrate

  End Class

  <Serializable()>
  <System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>
  <DebuggerStepThrough()>
  <System.ComponentModel.DesignerCategory("code")>
  <XmlType(AnonymousType:=True)>
  <XmlRoot(Namespace:="", IsNullable:=False)>
  Public Class ending
    ''' <summary>
    ''' XmlSerializer chooses the element name from Item's runtime type. An enddate instance is
    ''' written as &lt;enddate&gt;, and an occur instance as &lt;occur&gt;.
    ''' </summary>
    <XmlElement("enddate", GetType(enddate))>
    <XmlElement("occur", GetType(occur))>
    Public Property Item As Object
  End Class

  <Serializable()>
  <System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>
  <DebuggerStepThrough()>
  <System.ComponentModel.DesignerCategory("code")>
  <XmlType(AnonymousType:=True)>
  <XmlRoot(Namespace:="", IsNullable:=False)>
  Public Class revending
    ''' <summary>
    ''' Uses the same two-way choice as ending. On deserialization, Item receives whichever of the
    ''' two elements appears.
    ''' </summary>
    <XmlElement("enddate", GetType(enddate))>
    <XmlElement("occur", GetType(occur))>
    Public Property Item As Object
  End Class

End Namespace
