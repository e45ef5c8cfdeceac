' Holds the values of a create_recurringstatgltrans element for XmlSerializer. Children follow
' declaration order: four identifying values, the schedule set from startdate to
' errnotifyemailids, the matching rev-prefixed set, customfields, and statgltransactionentries.
' Entries are a plain array of glentry written under a statgltransactionentries wrapper, not a
' single container object. Unassigned members are omitted, and nothing checks dates or entry
' counts.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace API30

''' <summary>
''' The root element create_recurringstatgltrans, with no namespace, is produced only when this
''' class is serialized as the top-level object.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class create_recurringstatgltrans
    
    Private journalidField As journalid
    
    Private datecreatedField As datecreated
    
    Private descriptionField As description
    
    Private referencenoField As referenceno
    
    ''' <summary>
    ''' Each schedule member is an independent element, written only when assigned; the serializer
    ''' does not require ending, interval or any other member to accompany startdate.
    ''' </summary>
    Private startdateField As startdate
    
    Private endingField As ending
    
    Private modenewField As modenew
    
    Private intervalField As interval
    
    Private eomField As eom
    
    Private errnotifyemailidsField As errnotifyemailids
    
    ''' <summary>
    ''' These rev-prefixed members use their own element types and names, so they never overwrite or
    ''' stand in for the unprefixed schedule members.
    ''' </summary>
    Private revstartdateField As revstartdate
    
    Private revendingField As revending
    
    Private revmodenewField As revmodenew
    
    Private revintervalField As revinterval
    
    Private reveomField As reveom
    
    Private reverrnotifyemailidsField As reverrnotifyemailids
    
    ''' <summary>
    ''' While this is Nothing, the customfields wrapper is left out; otherwise it holds one
    ''' customfield element per entry.
    ''' </summary>
    Private customfieldsField() As customfield
    
    ''' <summary>
    ''' Each glentry in this array becomes its own glentry element inside the
    ''' statgltransactionentries wrapper; leaving the field Nothing drops the wrapper entirely.
    ''' </summary>
    Private statgltransactionentriesField() As glentry
    
    Public Property journalid() As journalid
        Get
            Return Me.journalidField
        End Get
        Set
            Me.journalidField = value
        End Set
    End Property
    
    Public Property datecreated() As datecreated
        Get
            Return Me.datecreatedField
        End Get
        Set
            Me.datecreatedField = value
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
    
    Public Property referenceno() As referenceno
        Get
            Return Me.referencenoField
        End Get
        Set
            Me.referencenoField = value
        End Set
    End Property
    
    Public Property startdate() As startdate
        Get
            Return Me.startdateField
        End Get
        Set
            Me.startdateField = value
        End Set
    End Property
    
    Public Property ending() As ending
        Get
            Return Me.endingField
        End Get
        Set
            Me.endingField = value
        End Set
    End Property
    
    Public Property modenew() As modenew
        Get
            Return Me.modenewField
        End Get
        Set
            Me.modenewField = value
        End Set
    End Property
    
    Public Property interval() As interval
        Get
            Return Me.intervalField
        End Get
        Set
            Me.intervalField = value
        End Set
    End Property
    
    Public Property eom() As eom
        Get
            Return Me.eomField
        End Get
        Set
            Me.eomField = value
        End Set
    End Property
    
    Public Property errnotifyemailids() As errnotifyemailids
        Get
            Return Me.errnotifyemailidsField
        End Get
        Set
            Me.errnotifyemailidsField = value
        End Set
    End Property
    
    Public Property revstartdate() As revstartdate
        Get
            Return Me.revstartdateField
        End Get
        Set
            Me.revstartdateField = value
        End Set
    End Property
    
    Public Property revending() As revending
        Get
            Return Me.revendingField
        End Get
        Set
            Me.revendingField = value
        End Set
    End Property
    
    Public Property revmodenew() As revmodenew
        Get
            Return Me.revmodenewField
        End Get
        Set
            Me.revmodenewField = value
        End Set
    End Property
    
    Public Property revinterval() As revinterval
        Get
            Return Me.revintervalField
        End Get
        Set
            Me.revintervalField = value
        End Set
    End Property
    
    Public Property reveom() As reveom
        Get
            Return Me.reveomField
        End Get
        Set
            Me.reveomField = value
        End Set
    End Property
    
    Public Property reverrnotifyemailids() As reverrnotifyemailids
        Get
            Return Me.reverrnotifyemailidsField
        End Get
        Set
            Me.reverrnotifyemailidsField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set
            Me.customfieldsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' For example, three glentry objects write a &lt;statgltransactionentries&gt; element with
    ''' three &lt;glentry&gt; children in array order. An empty array writes the wrapper with no
    ''' children, and Nothing slots are skipped.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("glentry", IsNullable:=false)>  _
    Public Property statgltransactionentries() As glentry()
        Get
            Return Me.statgltransactionentriesField
        End Get
        Set
            Me.statgltransactionentriesField = value
        End Set
    End Property
End Class

End Namespace
