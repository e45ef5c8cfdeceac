' Describes request elements that XmlSerializer turns into XML and back: readReport, readView and
' filterExpression. Each class is marked as an anonymous type with a non-nullable root in the
' empty namespace, so an instance serializes as an element named after its class, and each public
' property becomes a child element of the same name. returnDef is the one property written as an
' attribute instead. Every property only stores and returns its backing field with no checks, so
' any checking of values rests with the code that fills them. A readView nests a filters object,
' and a filterExpression nests field, operator and value objects, each written under its own
' property name.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace API30


    ''' <summary>
    ''' Names a report to read and how its output should be formatted; all values are plain strings
    ''' except arguments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class readReport

        Private reportField As String

        Private returnFormatField As String

        ''' <summary>
        ''' Holds a caller-built XML node rather than a typed object, so the arguments can differ
        ''' from report to report without any change to this class.
        ''' </summary>
        Private argumentsField As System.Xml.XmlElement

        Private listSeparatorField As String

        Private returnDefField As String

        Public Property report() As String
            Get
                Return Me.reportField
            End Get
            Set(ByVal value As String)
                Me.reportField = value
            End Set
        End Property

        Public Property returnFormat() As String
            Get
                Return Me.returnFormatField
            End Get
            Set(ByVal value As String)
                Me.returnFormatField = value
            End Set
        End Property

        Public Property arguments() As System.Xml.XmlElement
            Get
                Return Me.argumentsField
            End Get
            Set(ByVal value As System.Xml.XmlElement)
                Me.argumentsField = value
            End Set
        End Property

        Public Property listSeparator() As String
            Get
                Return Me.listSeparatorField
            End Get
            Set(ByVal value As String)
                Me.listSeparatorField = value
            End Set
        End Property

        ''' <summary>
        ''' Serialized as an attribute on the readReport element instead of as a child element; when
        ''' it is Nothing the attribute is left out.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property returnDef() As String
            Get
                Return Me.returnDefField
            End Get
            Set(ByVal value As String)
                Me.returnDefField = value
            End Set
        End Property


    End Class

    ''' <summary>
    ''' Asks for the rows of a named view, with optional filters and a requested output format.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class readView

        Private viewField As String

        ''' <summary>
        ''' Kept as a string, so no numeric range is enforced here and the text is written out
        ''' exactly as given.
        ''' </summary>
        Private pagesizeField As String

        Private returnFormatField As String

        ''' <summary>
        ''' The field has the same type name as the property; the getter returns the very instance
        ''' that was set, so changes the caller makes to it later still appear when the object is
        ''' serialized.
        ''' </summary>
        Private filtersField As filters

        Public Property view() As String
            Get
                Return Me.viewField
            End Get
            Set(ByVal value As String)
                Me.viewField = value
            End Set
        End Property

        Public Property pagesize() As String
            Get
                Return Me.pagesizeField
            End Get
            Set(ByVal value As String)
                Me.pagesizeField = value
            End Set
        End Property

        Public Property returnFormat() As String
            Get
                Return Me.returnFormatField
            End Get
            Set(ByVal value As String)
                Me.returnFormatField = value
            End Set
        End Property

        Public Property filters() As filters
            Get
                Return Me.filtersField
            End Get
            Set(ByVal value As filters)
                Me.filtersField = value
            End Set
        End Property


    End Class

    ''' <summary>
    ''' Holds one filter condition made of three parts: the field to test, the comparison operator
    ''' and the value to compare against.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class filterExpression

        Private fieldField As [field]

        Private operatorField As [operator]

        Private valueField As value

        Public Property field As [field]
            Get
                Return Me.fieldField
            End Get
            Set(ByVal value As [field])
                Me.fieldField = value
            End Set
        End Property

        ''' <summary>
        ''' The brackets let the Visual Basic keyword Operator serve as a property name;
        ''' XmlSerializer still names the child element operator.
        ''' </summary>
        Public Property [operator] As [operator]
            Get
                Return Me.operatorField
            End Get
            Set(ByVal value As [operator])
                Me.operatorField = value
            End Set
        End Property

        Public Property value As value
            Get
                Return Me.valueField
            End Get
            Set(ByVal value As value)
                ' The setter parameter is named value, the same as the type, which is allowed;
                ' inside this setter the name refers to the incoming argument.
                Me.valueField = value
            End Set
        End Property


    End Class



End Namespace
