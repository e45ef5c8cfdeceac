' Holds one timesheet line as a tree of element objects so that XmlSerializer can write it as a
' timesheetitem element or read it back from one. Each public property wraps a private field of a
' matching element type, and the serializer reaches the data only through these properties. The
' class keeps no state beyond those fields and needs no particular order of calls. The
' customfields array is the only repeated part; every other member holds at most one child
' element.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace API30
    
    ''' <summary>
    ''' The root attribute gives no element name, so the element takes the class name and sits in no
    ''' namespace. Because IsNullable is false, a Nothing root is not written as an xsi:nil element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
    Public Class timesheetitem
        
        ''' <summary>
        ''' Each field below stays Nothing until it is set. XmlSerializer leaves out the child
        ''' element of any member that is still Nothing, so unset parts simply do not appear in the
        ''' output.
        ''' </summary>
        Private customeridField As customerid
        
        Private itemidField As itemid
        
        Private projectidField As projectid
        
        Private tasknameField As taskname
        
        Private timetypeField As timetype
        
        Private locationidField As locationid
        
        Private departmentidField As departmentid
        
        Private entrydateField As entrydate
        
        Private qtyField As qty
        
        Private timesheetentrydescriptionField As timesheetentrydescription
        
        Private notesField As notes
        
        Private vendoridField As vendorid
        
        Private classidField As classid
        
        ''' <summary>
        ''' A Nothing array writes no customfields element at all, while an empty array writes an
        ''' empty customfields wrapper with no children.
        ''' </summary>
        Private customfieldsField() As customfield
        
        '''<remarks/>
        Public Property customerid() As customerid
            Get
                Return Me.customeridField
            End Get
            Set
                ' The setter stores the reference as given and does no validation, so any check
                ' that required parts are present has to happen before serialization.
                Me.customeridField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property itemid() As itemid
            Get
                Return Me.itemidField
            End Get
            Set
                Me.itemidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property projectid() As projectid
            Get
                Return Me.projectidField
            End Get
            Set
                Me.projectidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taskname() As taskname
            Get
                Return Me.tasknameField
            End Get
            Set
                Me.tasknameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property timetype() As timetype
            Get
                Return Me.timetypeField
            End Get
            Set
                Me.timetypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property locationid() As locationid
            Get
                Return Me.locationidField
            End Get
            Set
                Me.locationidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property departmentid() As departmentid
            Get
                Return Me.departmentidField
            End Get
            Set
                ' Replacing a value here swaps the whole element object, not just its contents, so
                ' another item that shares the old object is not affected.
                Me.departmentidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property entrydate() As entrydate
            Get
                Return Me.entrydateField
            End Get
            Set
                Me.entrydateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property qty() As qty
            Get
                Return Me.qtyField
            End Get
            Set
                Me.qtyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property timesheetentrydescription() As timesheetentrydescription
            Get
                Return Me.timesheetentrydescriptionField
            End Get
            Set
                Me.timesheetentrydescriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property notes() As notes
            Get
                Return Me.notesField
            End Get
            Set
                Me.notesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property vendorid() As vendorid
            Get
                Return Me.vendoridField
            End Get
            Set
                Me.vendoridField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property classid() As classid
            Get
                Return Me.classidField
            End Get
            Set
                Me.classidField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
        Public Property customfields() As customfield()
            Get
                ' Items serialize as customfield children inside the customfields wrapper. Because
                ' IsNullable is false, Nothing entries inside the array are left out rather than
                ' written as nil elements.
                Return Me.customfieldsField
            End Get
            Set
                ' The array is kept by reference, so changes the caller makes to it after setting
                ' still show up when the item is later serialized.
                Me.customfieldsField = value
            End Set
        End Property
    End Class

End Namespace
