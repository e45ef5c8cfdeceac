' Holds the values of a create_allocation XML element so System.Xml.Serialization.XmlSerializer
' can write it out or read it back. Each private field backs one public property. Each property
' becomes a child element with the property's name, written in declaration order and skipped while
' it is Nothing. Nothing here checks or converts values: callers set properties and hand the
' object to the serializer.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace API30

''' <summary>
''' These root settings apply only when this class is the top-level object given to the serializer,
''' which then writes an element named create_allocation with no namespace. Reading XML back needs a
''' public parameterless constructor, here the implicit one, so adding a constructor with parameters
''' also needs an explicit parameterless one.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class create_allocation
    
    ''' <summary>
    ''' Declared first, so written first; reordering the properties changes the order of the child
    ''' elements in the output.
    ''' </summary>
    Private allocationidField As allocationid
    
    Private descriptionField As description
    
    Private statusField As status
    
    Private allocatebyField As allocateby
    
    Private allocatetoField As allocateto
    
    Private docnumberField As docnumber
    
    Private supdocidField As supdocid
    
    ''' <summary>
    ''' Last child element, and a single object rather than an array, so it maps to one
    ''' allocationentry element.
    ''' </summary>
    Private allocationentryField As allocationentry
    
    Public Property allocationid() As allocationid
        Get
            Return Me.allocationidField
        End Get
        Set
            Me.allocationidField = value
        End Set
    End Property
    
    Public Property description() As description
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
    
    Public Property status() As status
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    Public Property allocateby() As allocateby
        Get
            Return Me.allocatebyField
        End Get
        Set
            Me.allocatebyField = value
        End Set
    End Property
    
    Public Property allocateto() As allocateto
        Get
            Return Me.allocatetoField
        End Get
        Set
            Me.allocatetoField = value
        End Set
    End Property
    
    Public Property docnumber() As docnumber
        Get
            Return Me.docnumberField
        End Get
        Set
            Me.docnumberField = value
        End Set
    End Property
    
    Public Property supdocid() As supdocid
        Get
            Return Me.supdocidField
        End Get
        Set
            Me.supdocidField = value
        End Set
    End Property
    
    Public Property allocationentry() As allocationentry
        Get
            Return Me.allocationentryField
        End Get
        Set
            Me.allocationentryField = value
        End Set
    End Property
End Class

End Namespace
