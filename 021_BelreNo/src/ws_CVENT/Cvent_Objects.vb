' Holds two XML-serializable records whose data is carried entirely as XML attributes: file
' metadata for a document and the identity and default flag of a targeted list. Each public
' property reads and writes one private field, with no validation or conversion in between. Every
' value-type attribute is paired with an XmlIgnore'd Specified flag. The XmlSerializer checks that
' flag before writing the attribute and sets it when reading the attribute back, so callers must
' set both the value and its flag for the value to be sent.
Namespace ws_CVENT

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")> _
Public Class DocumentDetail

    Private fileNameField As String

    Private fileTypeField As String

    Private fileSizeField As Integer

    ''' <summary>
    ''' fileSizeField starts at 0, so an unset size and a real size of 0 look the same in memory;
    ''' only this flag tells them apart.
    ''' </summary>
    Private fileSizeFieldSpecified As Boolean

    Private uploadDateField As Date

    Private uploadDateFieldSpecified As Boolean

    Private fileDisplayField As Boolean

    Private fileDisplayFieldSpecified As Boolean

    Private fileURLField As String

    ''' <summary>
    ''' String attributes need no Specified flag: Nothing leaves the attribute out of the XML, and a
    ''' missing attribute reads back as Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property FileName() As String
        Get
            Return Me.fileNameField
        End Get
        Set
            Me.fileNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property FileType() As String
        Get
            Return Me.fileTypeField
        End Get
        Set
            Me.fileTypeField = value
        End Set
    End Property

    ''' <summary>
    ''' Example: FileSize = 2048 with FileSizeSpecified left False writes no FileSize attribute at
    ''' all; setting FileSizeSpecified = True as well writes FileSize="2048".
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property FileSize() As Integer
        Get
            Return Me.fileSizeField
        End Get
        Set
            Me.fileSizeField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps the flag itself out of the XML. The serializer finds it by the member name
    ''' plus Specified, so renaming either property silently breaks the pairing.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property FileSizeSpecified() As Boolean
        Get
            Return Me.fileSizeFieldSpecified
        End Get
        Set
            Me.fileSizeFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Written in xs:dateTime form. When the attribute is absent on read, UploadDate stays at
    ''' Date.MinValue and UploadDateSpecified stays False.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property UploadDate() As Date
        Get
            Return Me.uploadDateField
        End Get
        Set
            Me.uploadDateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property UploadDateSpecified() As Boolean
        Get
            Return Me.uploadDateFieldSpecified
        End Get
        Set
            Me.uploadDateFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' False is a real value here, but it reaches the XML only if FileDisplaySpecified is True.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property FileDisplay() As Boolean
        Get
            Return Me.fileDisplayField
        End Get
        Set
            Me.fileDisplayField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property FileDisplaySpecified() As Boolean
        Get
            Return Me.fileDisplayFieldSpecified
        End Get
        Set
            Me.fileDisplayFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property FileURL() As String
        Get
            Return Me.fileURLField
        End Get
        Set
            Me.fileURLField = value
        End Set
    End Property

End Class

''' <summary>
''' Uses the same attribute-only mapping as DocumentDetail, applied to a list entry. Nothing here
''' ensures that only one list in a set has TargetedListDefault True; the flag is carried exactly as
''' set or received.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")> _
Public Class TargetListDetail

    Private targetedListIdField As String

    Private targetedListNameField As String

    Private targetedListLanguageField As String

    Private targetedListDefaultField As Boolean

    Private targetedListDefaultFieldSpecified As Boolean

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property TargetedListId() As String
        Get
            Return Me.targetedListIdField
        End Get
        Set
            Me.targetedListIdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property TargetedListName() As String
        Get
            Return Me.targetedListNameField
        End Get
        Set
            Me.targetedListNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property TargetedListLanguage() As String
        Get
            Return Me.targetedListLanguageField
        End Get
        Set
            Me.targetedListLanguageField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property TargetedListDefault() As Boolean
        Get
            Return Me.targetedListDefaultField
        End Get
        Set
            Me.targetedListDefaultField = value
        End Set
    End Property

    ''' <summary>
    ''' Only True here makes TargetedListDefault appear in the XML, so a deliberate False must also
    ''' set this flag.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property TargetedListDefaultSpecified() As Boolean
        Get
            Return Me.targetedListDefaultFieldSpecified
        End Get
        Set
            Me.targetedListDefaultFieldSpecified = value
        End Set
    End Property

End Class

End Namespace
