''' <summary>
''' Represents a conversion setting for a given conversion class
''' These are used by the conversion framework
''' </summary>
Public Class WC_ConversionSetting
    Inherits WC_DataStructureBase

#Region " New "
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Each overload assigns through the public property setters rather than the backing fields, so
    ''' every assignment raises its change notification during construction.
    ''' </summary>
    Public Sub New(Name As String)
        MyBase.New()
        Me.Name = Name
    End Sub

    ''' <summary>
    ''' Value can be any object, and DataType stays at its String default unless a later overload
    ''' supplies one.
    ''' </summary>
    Public Sub New(Name As String, Value As Object)
        MyBase.New()
        Me.Name = Name
        Me.Value = Value
    End Sub

    Public Sub New(Name As String, Value As Object, Description As String)
        MyBase.New()
        Me.Name = Name
        Me.Value = Value
        Me.Description = Description
    End Sub

    ''' <summary>
    ''' Passing GetType(Boolean) here fills ValuesPicklist with the two Boolean entries through the
    ''' DataType setter. Value is assigned first and is not checked against the type.
    ''' </summary>
    Public Sub New(Name As String, Value As Object, DataType As Type)
        MyBase.New()
        Me.Name = Name
        Me.Value = Value
        Me.DataType = DataType
    End Sub

    Public Sub New(Name As String, Value As Object, Description As String, DataType As Type)
        MyBase.New()
        Me.Name = Name
        Me.Value = Value
        Me.Description = Description
        Me.DataType = DataType
    End Sub

    ''' <summary>
    ''' The AdditionalData argument is stored in the AdditonalData property, whose name is spelled
    ''' differently.
    ''' </summary>
    Public Sub New(Name As String, Value As Object, Description As String, DataType As Type, AdditionalData As String)
        MyBase.New()
        Me.Name = Name
        Me.Value = Value
        Me.Description = Description
        Me.DataType = DataType
        Me.AdditonalData = AdditionalData
    End Sub

#End Region

#Region " Fields "


    ''' <summary>
    ''' Name and mstr_DisplayName together produce DisplayName. An empty or whitespace-only display
    ''' name means "derive it from Name".
    ''' </summary>
    Private mstr_Name As String = ""

    ''' <summary>
    ''' Is used by the UI to override the Name variable, so long as the user enters some text in here
    ''' </summary>
    Private mstr_DisplayName As String = ""
    ''' <summary>
    ''' Value starts as a fresh non-null Object rather than Nothing. Code that checks for a missing
    ''' value cannot rely on Nothing until a value is assigned.
    ''' </summary>
    Private mobj_Value As New Object
    Private mobj_Values As New WC_ObservableCollection(Of WC_StringValue)
    Private mstr_Description As String = ""
    ''' <summary>
    ''' Defaults to String, so a new setting reports ValueIsString as True and ValueNeedsTextBox as
    ''' True while its picklist is empty.
    ''' </summary>
    Private mobj_DataType As Type = GetType(String)
    Private mbol_ValueIsListOfObjects As Boolean = False
    Private mlst_ValuesPicklist As New WC_ObservableCollection(Of WC_NameValue)
    Private mbol_ValueIsFileOrFolderLookUp As Boolean = False
    Private mbol_ValueIsFileLookUp As Boolean = False
    Private mbol_ValueIsFolderLookUp As Boolean = False
    Private mbol_ValueIsEditable As Boolean = True
    Private mbol_DynamicSetting As Boolean = False
    Private mlst_ChildSettingNames As New List(Of String)
    ''' <summary>
    ''' Starts as a new Object, which is equal by reference only to itself, so it matches no real
    ''' value until it is assigned.
    ''' </summary>
    Private mobj_HideChildSettingsWhenValueIs As New Object
    Private mstr_ConversionType As String = ""
    Private mobj_AdditonalData As String = ""
    Private mbol_ValueIsCustomerLookUp As Boolean = False
    Private mbol_ValueIsCommandButton As Boolean = False
    Private mstr_CommandText As String = ""
    Private mobj_CommandFunction As Func(Of Object, Object)
    Private mobj_OnChangeFunction As Func(Of Object, Object)


#End Region

#Region " Properites "
    Public Property Name As String
        Get
            Return mstr_Name
        End Get
        Set(value As String)
            mstr_Name = value
            ' DisplayName is also raised because its getter falls back to Name whenever no
            ' display-name override is set.
            Me.OnPropertyChanged("Name")
            Me.OnPropertyChanged("DisplayName")
        End Set
    End Property

    ''' <summary>
    ''' This represents the name of the control on the property sheet
    ''' </summary>
    Public Property DisplayName As String
        Get
            ' The override is used only when it has non-blank text. For example, "  " is treated
            ' as unset, and the name "Source_System" is then shown as "Source System".
            If mstr_DisplayName.Trim() <> "" Then
                Return mstr_DisplayName
            End If

            Return Name.Replace("_", " ")
        End Get
        Set(value As String)
            mstr_DisplayName = value
            Me.OnPropertyChanged("DisplayName")
        End Set
    End Property

    Public Property Value As Object
        Get
            Return mobj_Value
        End Get
        Set(value As Object)
            mobj_Value = value
            Me.OnPropertyChanged("Value")
        End Set
    End Property

    Public Property Values As WC_ObservableCollection(Of WC_StringValue)
        Get
            Return mobj_Values
        End Get
        Set(value As WC_ObservableCollection(Of WC_StringValue))
            mobj_Values = value
            Me.OnPropertyChanged("Values")
        End Set
    End Property

    Public Property Description As String
        Get
            Return mstr_Description
        End Get
        Set(value As String)
            mstr_Description = value
            Me.OnPropertyChanged("Description")
        End Set
    End Property

    ''' <summary>
    ''' System.Type cannot be written by the XML serializer, so DataType is excluded. The read-only
    ''' DataTypeAsString getter exposes the type's full name, such as "System.String", for display.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()>
    Public Property DataType As Type
        Get
            Return mobj_DataType
        End Get
        Set(value As Type)
            mobj_DataType = value
            ' Only a Boolean type rebuilds the picklist, as the entries "False" and "True" with
            ' their Boolean values. Clear runs first, so setting Boolean twice still leaves
            ' exactly two entries. Setting any other type leaves whatever entries the picklist
            ' already holds.
            If Me.mobj_DataType Is GetType(Boolean) Then
                Me.mlst_ValuesPicklist.Clear()
                Me.mlst_ValuesPicklist.Add(New WC_NameValue(CStr(False), False))
                Me.mlst_ValuesPicklist.Add(New WC_NameValue(CStr(True), True))
                Me.OnPropertyChanged("ValuesPicklist")
            End If
            ' The ValueIs* flags all derive from DataType, so each one is re-raised so that bound
            ' controls re-evaluate which editor to show.
            Me.OnPropertyChanged("DataType")
            Me.OnPropertyChanged("DataTypeAsString")
            Me.OnPropertyChanged("ValueIsString")
            Me.OnPropertyChanged("ValueIsDate")
            Me.OnPropertyChanged("ValueIsBoolean")
            Me.OnPropertyChanged("ValueIsNumber")
        End Set
    End Property

    Public ReadOnly Property DataTypeAsString As String
        Get
            Return Me.DataType.ToString()
        End Get
    End Property

    ''' <summary>
    ''' This is the catch-all case: any non-null type that is not Boolean, DateTime, or one of the
    ''' four number types counts as a string. For example, GetType(Decimal) or GetType(Short) yields
    ''' True here and False in ValueIsNumber.
    ''' </summary>
    Public ReadOnly Property ValueIsString As Boolean
        Get
            If Me.DataType Is Nothing Then Return False
            If Me.ValueIsBoolean = True Then Return False
            If Me.ValueIsDate = True Then Return False
            If Me.ValueIsNumber = True Then Return False

            Return True
        End Get
    End Property

    ''' <summary>
    ''' Only an exact DateTime type matches, and a Nullable(Of DateTime) falls through to
    ''' ValueIsString.
    ''' </summary>
    Public ReadOnly Property ValueIsDate As Boolean
        Get
            If Me.DataType Is Nothing Then Return False
            If Me.DataType Is GetType(System.DateTime) Then Return True

            Return False
        End Get
    End Property

    Public ReadOnly Property ValueIsBoolean As Boolean
        Get
            If Me.DataType Is Nothing Then Return False
            If Me.DataType Is GetType(Boolean) Then Return True

            Return False
        End Get
    End Property

    ''' <summary>
    ''' Matching is by exact type identity against Double, Integer, Long and Single. Subclasses or
    ''' nullable forms of these do not match.
    ''' </summary>
    Public ReadOnly Property ValueIsNumber As Boolean
        Get
            If Me.DataType Is Nothing Then Return False
            If Me.DataType Is GetType(Double) Then Return True
            If Me.DataType Is GetType(Integer) Then Return True
            If Me.DataType Is GetType(Long) Then Return True
            If Me.DataType Is GetType(Single) Then Return True

            Return False
        End Get
    End Property

    Public Property ValueIsListOfObjects As Boolean
        Get
            Return mbol_ValueIsListOfObjects
        End Get
        Set(value As Boolean)
            mbol_ValueIsListOfObjects = value
            Me.OnPropertyChanged("ValueIsListOfObjects")
        End Set
    End Property

    ''' <summary>
    ''' A value that has a list of items will only have the value from within this list, even if the values within are complex object whose code is acquired elsewhere
    ''' </summary>
    Public Property ValuesPicklist As WC_ObservableCollection(Of WC_NameValue)
        Get
            Return mlst_ValuesPicklist
        End Get
        Set(value As WC_ObservableCollection(Of WC_NameValue))
            ' Replacing the whole collection re-raises every flag that depends on the picklist
            ' count, because the editor choice moves between picklist and text box.
            mlst_ValuesPicklist = value
            Me.OnPropertyChanged("ValuesPicklist")
            Me.OnPropertyChanged("ValueHasPickList")
            Me.OnPropertyChanged("ValueIsString")
            Me.OnPropertyChanged("ValueIsNumber")
            Me.OnPropertyChanged("ValueIsBoolean")
            Me.OnPropertyChanged("ValueIsDate")
            Me.OnPropertyChanged("ValueNeedsTextBox")
        End Set
    End Property

    Public ReadOnly Property ValueHasPickList As Boolean
        Get
            ' Any entry at all counts as a picklist, including the two entries that the DataType
            ' setter adds for Boolean.
            If mlst_ValuesPicklist.Count > 0 Then Return True

            Return False
        End Get
    End Property

    ''' <summary>
    ''' A picklist takes precedence over the type. A String setting with picklist entries returns
    ''' False here, so a dropdown is expected instead of free text.
    ''' </summary>
    Public ReadOnly Property ValueNeedsTextBox As Boolean
        Get
            If mlst_ValuesPicklist.Count > 0 Then Return False

            If Me.ValueIsString = True Then Return True
            Return False
        End Get
    End Property

    Public ReadOnly Property ValueIsFileOrFolderLookUp As Boolean
        Get
            Dim tmp As Boolean = False
            ' Derived from the two separate flags and has no setter. The file and folder setters
            ' each raise this property's change notification so the binding stays current.
            If Me.ValueIsFileLookUp = True Or Me.ValueIsFolderLookUp = True Then tmp = True
            Return tmp
        End Get
    End Property

    Public Property ValueIsFileLookUp As Boolean
        Get
            Return mbol_ValueIsFileLookUp
        End Get
        Set(value As Boolean)
            mbol_ValueIsFileLookUp = value
            Me.OnPropertyChanged("ValueIsFileLookUp")
            Me.OnPropertyChanged("ValueIsFileOrFolderLookUp")
        End Set
    End Property

    Public Property ValueIsFolderLookUp As Boolean
        Get
            Return mbol_ValueIsFolderLookUp
        End Get
        Set(value As Boolean)
            mbol_ValueIsFolderLookUp = value
            Me.OnPropertyChanged("ValueIsFolderLookUp")
            Me.OnPropertyChanged("ValueIsFileOrFolderLookUp")
        End Set
    End Property

    Public Property ValueIsEditable As Boolean
        Get
            Return mbol_ValueIsEditable
        End Get
        Set(value As Boolean)
            mbol_ValueIsEditable = value
            Me.OnPropertyChanged("ValueIsEditable")
        End Set
    End Property

    ''' <summary>
    ''' If this setting should change the parent settings, then this should be true
    ''' For example, the Source dropdown, whenever a new Source is set, the existing selected settings should have their values replaced using this new values tree
    ''' </summary>
    Public Property DynamicSetting As Boolean
        Get
            Return mbol_DynamicSetting
        End Get
        Set(value As Boolean)
            mbol_DynamicSetting = value
            Me.OnPropertyChanged("DynamicSetting")
        End Set
    End Property

    ''' <summary>
    ''' A list of names that correspond to other ConversionSetting objects
    ''' Will add these objects automatically as child settings to this current setting
    ''' </summary>
    Public Property ChildSettingNames As List(Of String)
        Get
            Return mlst_ChildSettingNames
        End Get
        Set(value As List(Of String))
            mlst_ChildSettingNames = value
            Me.OnPropertyChanged("ChildSettingNames")
            Me.OnPropertyChanged("HasChildSettings")
        End Set
    End Property

    Public ReadOnly Property HasChildSettings As Boolean
        Get
            ' True when at least one child name is listed. An empty list, which is the default,
            ' means no children.
            If ChildSettingNames.Count > 0 Then Return True

            Return False
        End Get
    End Property

    ''' <summary>
    ''' Holds the value that, when the setting's Value matches it, should cause the child settings
    ''' to be hidden. This class only stores it and does no comparison itself.
    ''' </summary>
    Public Property HideChildSettingsWhenValueIs As Object
        Get
            Return mobj_HideChildSettingsWhenValueIs
        End Get
        Set(value As Object)
            mobj_HideChildSettingsWhenValueIs = value
            Me.OnPropertyChanged("HideChildSettingsWhenValueIs")
        End Set
    End Property

    Public Property ConversionType As String
        Get
            Return mstr_ConversionType
        End Get
        Set(value As String)
            mstr_ConversionType = value
            Me.OnPropertyChanged("ConversionType")
        End Set
    End Property

    Public Property AdditonalData As String
        Get
            Return mobj_AdditonalData
        End Get
        Set(ByVal value As String)
            mobj_AdditonalData = value
            Me.OnPropertyChanged("AdditonalData")
        End Set
    End Property

    Public Property ValueIsCustomerLookUp As Boolean
        Get
            Return mbol_ValueIsCustomerLookUp
        End Get
        Set(value As Boolean)
            mbol_ValueIsCustomerLookUp = value
            Me.OnPropertyChanged("ValueIsCustomerLookUp")
        End Set
    End Property


    ''' <summary>
    ''' A property that will show its value as a command button, that contains a delegate that can be called for performing certain conversion functionality
    ''' For example, a roles grouping dropdown which if clicked will assign roles to a group based on their names
    ''' </summary>
    Public Property ValueIsCommandButton As Boolean
        Get
            Return mbol_ValueIsCommandButton
        End Get
        Set(value As Boolean)
            mbol_ValueIsCommandButton = value
            Me.OnPropertyChanged("ValueIsCommandButton")
        End Set
    End Property

    ''' <summary>
    ''' The text shown on a command button
    ''' </summary>
    Public Property CommandText As String
        Get
            Return mstr_CommandText
        End Get
        Set(value As String)
            mstr_CommandText = value
            Me.OnPropertyChanged("CommandText")
        End Set
    End Property

    ''' <summary>
    ''' A function delegate that can change this and other properties
    ''' </summary>
    <Xml.Serialization.XmlIgnore()>
    Public Property CommandFunction As Func(Of Object, Object)
        Get
            Return mobj_CommandFunction
        End Get
        Set(value As Func(Of Object, Object))
            mobj_CommandFunction = value
        End Set
    End Property


    ''' <summary>
    ''' A function that can be assigned to a setting to be evoked whenever the value of this setting changes
    ''' </summary>
    <Xml.Serialization.XmlIgnore()>
    Public Property OnChangeFunction As Func(Of Object, Object)
        Get
            Return mobj_OnChangeFunction
        End Get
        Set(value As Func(Of Object, Object))
            mobj_OnChangeFunction = value
        End Set
    End Property
#End Region

End Class

''' <summary>
''' Holds one validation check: a description, the SQL text to run, the group it is reported under,
''' and the name/value results that are then formatted for display.
''' </summary>
Public Class WC_ConversionValidation
    Inherits WC_DataStructureBase

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Writes the backing fields directly, so no change notifications are raised while the object
    ''' is built.
    ''' </summary>
    Public Sub New(description As String, sqlText As String, group As ValidationGroup)
        MyBase.New()
        mstr_Description = description
        mstr_SQLText = sqlText
        mobj_Group = group
    End Sub

    ''' <summary>
    ''' Nested enum, so callers outside the class refer to it as
    ''' WC_ConversionValidation.ValidationGroup.
    ''' </summary>
    Enum ValidationGroup

        ''' <summary>
        ''' Overview of the conversion
        ''' </summary>
        Summary

        ''' <summary>
        ''' Any checks on the profiles
        ''' </summary>
        Profiles

        ''' <summary>
        ''' Any checks on revenue and sales (ie donations/invoices)
        ''' </summary>
        Revenue

        ''' <summary>
        ''' Any checks on Events
        ''' </summary>
        Events

        ''' <summary>
        ''' Any checks on Listings - ie trading or classifieds
        ''' </summary>
        Listings

    End Enum

    Private mstr_Description As String = String.Empty
    Private mstr_SQLText As String = String.Empty
    ''' <summary>
    ''' Summary is the group used when the parameterless constructor is called.
    ''' </summary>
    Private mobj_Group As ValidationGroup = ValidationGroup.Summary
    Private mlst_Values As New List(Of WC_NameValue)

    Public Property Description As String
        Get
            Return mstr_Description
        End Get
        Set(ByVal value As String)
            mstr_Description = value
            Me.OnPropertyChanged("Description")
        End Set
    End Property

    Public Property SQLText As String
        Get
            Return mstr_SQLText
        End Get
        Set(ByVal value As String)
            mstr_SQLText = value
            Me.OnPropertyChanged("SQLText")
        End Set
    End Property

    Public Property Values As List(Of WC_NameValue)
        Get
            Return mlst_Values
        End Get
        Set(ByVal value As List(Of WC_NameValue))
            mlst_Values = value
            Me.OnPropertyChanged("Values")
        End Set
    End Property

    ''' <summary>
    ''' Produces HTML-style text with one line per result, each ending in "&lt;br/&gt;".
    ''' </summary>
    Public ReadOnly Property ValuesAsString As String
        Get
            Dim sbf As New Text.StringBuilder

            Dim cnt As Integer = 0

            For Each itm In mlst_Values
                ' Names are added only when there is more than one result. For example,
                ' ("Count",5) and ("Total",10) give "Count: 5<br/>Total: 10<br/>", but a single
                ' ("Count",5) gives just "5<br/>". Entries with an empty name show only their
                ' value. An empty list gives "".
                If itm.Name <> String.Empty And mlst_Values.Count > 1 Then
                    sbf.Append(itm.Name)
                    sbf.Append(": ")
                End If
                sbf.Append(itm.Value.ToString())
                sbf.Append("<br/>")
                cnt += 1
            Next


            Return sbf.ToString()


        End Get
    End Property


    ''' <summary>
    ''' Returns the first result, for checks that produce a single value. It returns Nothing when
    ''' the list is empty, so callers must check before reading Name or Value.
    ''' </summary>
    Public ReadOnly Property Value As WC_NameValue
        Get
            If mlst_Values.Count > 0 Then
                Return mlst_Values(0)
            End If
            Return Nothing
        End Get
    End Property

End Class
