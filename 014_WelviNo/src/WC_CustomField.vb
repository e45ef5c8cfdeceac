''' <summary>
''' Describes one custom field's value type and the input control used to edit it, keeping three
''' views in step: a System.Type, that type's name as a string, and a control type with a matching
''' display label. The control type starts Undefined and is worked out on first read, first from a
''' stored label and then from the type name. Once worked out it is cached in the field, so later
''' reads no longer fall back. DataTypeAsString is the text form of the type, and its setter and the
''' DataType setter both fill in or replace the control type, so the order in which properties are
''' set decides the result.
''' </summary>
Public Class WC_CustomField
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' Undefined is the marker that the getters and the DataTypeAsString setter test to decide
    ''' whether the control type still has to be worked out.
    ''' </summary>
    Private mobj_UIControlType As UIControlTypeEnum = UIControlTypeEnum.Undefined
    ''' <summary>
    ''' Defaults to String, so a new instance with no label reports System.String and a single-line
    ''' textbox.
    ''' </summary>
    Private mobj_DataType As System.Type = GetType(String)
    ''' <summary>
    ''' Blank means not yet known; the DataTypeAsString getter then fills it from mobj_DataType.
    ''' </summary>
    Private mstr_DataTypeAsString As String = ""
    ''' <summary>
    ''' Holds a label given through the DisplayDataType setter, until the DisplayDataType getter
    ''' overwrites it with the label of the current control type.
    ''' </summary>
    Private mstr_DisplayDataType As String = ""

    Public Property UIControlType As UIControlTypeEnum
        Get
            ' Only runs while Undefined, and it stores its result, so the first read fixes the
            ' value. A value set explicitly is returned as it is until DataType or
            ' UIControlTypeAsString replaces it.
            If mobj_UIControlType = UIControlTypeEnum.Undefined Then
                ' Reads the label field directly, not the DisplayDataType property, whose getter
                ' would replace the label while the type is Undefined. Matching ignores case: a
                ' label of " Text (Multi-Line) " trims and lowercases to "text (multi-line)" and
                ' gives TextboxMultiLine.
                Select Case mstr_DisplayDataType.Trim.ToLower.Trim
                    Case "text"
                        mobj_UIControlType = UIControlTypeEnum.TextboxSingleLine
                    Case "text (multi-line)"
                        mobj_UIControlType = UIControlTypeEnum.TextboxMultiLine
                    Case "number (decimal)"
                        mobj_UIControlType = UIControlTypeEnum.NumberInputDecimal
                    Case "number (no decimal)"
                        mobj_UIControlType = UIControlTypeEnum.NumberInputNoDecimal
                    Case "yes-no"
                        mobj_UIControlType = UIControlTypeEnum.Checkbox
                    Case "dropdownList"
                        mobj_UIControlType = UIControlTypeEnum.DropdownList
                    Case Else
                        ' With no recognised label, falls back to the type name. A blank name is
                        ' rebuilt from mobj_DataType, which is String by default, and an unlisted
                        ' type such as System.DateTime also gives a single-line textbox.
                        Select Case DataTypeAsString
                            Case "System.String"
                                mobj_UIControlType = UIControlTypeEnum.TextboxSingleLine
                            Case "System.Double"
                                mobj_UIControlType = UIControlTypeEnum.NumberInputDecimal
                            Case "System.Int32"
                                mobj_UIControlType = UIControlTypeEnum.NumberInputNoDecimal
                            Case "System.Boolean"
                                mobj_UIControlType = UIControlTypeEnum.Checkbox
                            Case Else
                                mobj_UIControlType = UIControlTypeEnum.TextboxSingleLine
                        End Select
                End Select
            End If
            Return mobj_UIControlType
        End Get
        Set(value As UIControlTypeEnum)
            mobj_UIControlType = value
        End Set
    End Property

    ''' <summary>
    ''' Json.NET skips this property, so the type travels through DataTypeAsString instead.
    ''' </summary>
    <Newtonsoft.Json.JsonIgnore>
    Public Property DataType As System.Type
        Get
            Return mobj_DataType
        End Get
        Set(value As System.Type)
            mobj_DataType = value
            ' Unlike the DataTypeAsString setter, this always replaces the control type.
            ' DisplayDataType is computed from the current control type: Checkbox yields "Yes-No",
            ' which lowercases to "yes-no" and stays Checkbox. The type-name fallback reads
            ' DataTypeAsString, which returns the stored string when one is set, not the new type.
            Select Case DisplayDataType.Trim.ToLower.Trim
                Case "text"
                    mobj_UIControlType = UIControlTypeEnum.TextboxSingleLine
                Case "text (multi-line)"
                    mobj_UIControlType = UIControlTypeEnum.TextboxMultiLine
                Case "number (decimal)"
                    mobj_UIControlType = UIControlTypeEnum.NumberInputDecimal
                Case "number (no decimal)"
                    mobj_UIControlType = UIControlTypeEnum.NumberInputNoDecimal
                Case "yes-no"
                    mobj_UIControlType = UIControlTypeEnum.Checkbox
                Case Else
                    Select Case DataTypeAsString
                        Case "System.String"
                            mobj_UIControlType = UIControlTypeEnum.TextboxSingleLine
                        Case "System.Double"
                            mobj_UIControlType = UIControlTypeEnum.NumberInputDecimal
                        Case "System.Int32"
                            mobj_UIControlType = UIControlTypeEnum.NumberInputNoDecimal
                        Case "System.Boolean"
                            mobj_UIControlType = UIControlTypeEnum.Checkbox
                        Case Else
                            mobj_UIControlType = UIControlTypeEnum.TextboxSingleLine
                    End Select
            End Select
        End Set
    End Property

    Public Property DataTypeAsString As String
        Get
            ' A blank or whitespace-only name is rebuilt from the System.Type and cached; the
            ' default type gives "System.String".
            If mstr_DataTypeAsString.Trim = "" Then
                mstr_DataTypeAsString = mobj_DataType.ToString
            End If
            Return mstr_DataTypeAsString
        End Get
        Set(value As String)
            mstr_DataTypeAsString = value
            ' Type.GetType resolves namespace-qualified names of core types such as "System.Int32"
            ' without an assembly name.
            mobj_DataType = System.Type.GetType(mstr_DataTypeAsString)
            ' Only fills in the control type when none has been chosen, so a control type that is
            ' already set survives a later type change.
            If mobj_UIControlType = UIControlTypeEnum.Undefined Then
                Select Case mstr_DataTypeAsString
                    Case "System.String"
                        mobj_UIControlType = UIControlTypeEnum.TextboxSingleLine
                    Case "System.Double"
                        mobj_UIControlType = UIControlTypeEnum.NumberInputDecimal
                    Case "System.Int32"
                        mobj_UIControlType = UIControlTypeEnum.NumberInputNoDecimal
                    Case "System.Boolean"
                        mobj_UIControlType = UIControlTypeEnum.Checkbox
                    Case Else
                        mobj_UIControlType = UIControlTypeEnum.TextboxSingleLine
                End Select
            End If
            ' Both notifications are raised because the string and the System.Type change
            ' together.
            OnPropertyChanged("DataTypeAsString")
            OnPropertyChanged("DataType")
        End Set
    End Property

    Public Property DisplayDataType As String
        Get
            ' Uses the field, not the UIControlType property, so while the type is Undefined
            ' nothing is worked out here and the label comes from the type name instead.
            Select Case mobj_UIControlType
                Case UIControlTypeEnum.TextboxSingleLine
                    mstr_DisplayDataType = "Text"
                Case UIControlTypeEnum.TextboxMultiLine
                    mstr_DisplayDataType = "Text (Multi-Line)"
                Case UIControlTypeEnum.NumberInputDecimal
                    mstr_DisplayDataType = "Number (Decimal)"
                Case UIControlTypeEnum.NumberInputNoDecimal
                    mstr_DisplayDataType = "Number (No Decimal)"
                Case UIControlTypeEnum.Checkbox
                    mstr_DisplayDataType = "Yes-No"
                Case UIControlTypeEnum.DropdownList
                    mstr_DisplayDataType = "Drop Down List"
                Case Else
                    ' Both sides are lowercased and trimmed, so "System.Double" compares as
                    ' "system.double" and gives "Number (Decimal)".
                    Select Case DataTypeAsString.ToLower.Trim
                        Case "System.String".ToLower.Trim
                            mstr_DisplayDataType = "Text"
                        Case "System.Double".ToLower.Trim
                            mstr_DisplayDataType = "Number (Decimal)"
                        Case "System.Int32".ToLower.Trim
                            mstr_DisplayDataType = "Number (No Decimal)"
                        Case "System.Boolean".ToLower.Trim
                            mstr_DisplayDataType = "Yes-No"
                        Case Else
                            mstr_DisplayDataType = "Text"
                    End Select
            End Select
            ' The computed label is written back to the field. Reading this while the control type
            ' is Undefined therefore replaces any label given through the setter; read
            ' UIControlType first to turn a stored label into a control type.
            Return mstr_DisplayDataType
        End Get
        Set(value As String)
            ' A stored label affects the control type only if the type is still Undefined when
            ' UIControlType is next read.
            mstr_DisplayDataType = value
            OnPropertyChanged("DisplayDataType")
        End Set
    End Property

    Public Property UIControlTypeAsString As String
        Get
            ' Goes through the UIControlType property, so the control type can be worked out
            ' first; Checkbox comes back as "Checkbox".
            Return System.Enum.GetName(GetType(UIControlTypeEnum), UIControlType)
        End Get
        Set(value As String)
            ' Enum.Parse matches member names case-sensitively, also accepts numeric strings such
            ' as "4", and throws for unknown names. The result goes straight into the field, so
            ' nothing is worked out and no notification is raised.
            Dim parsedValue As Object = System.Enum.Parse(GetType(UIControlTypeEnum), value)
            mobj_UIControlType = CType(parsedValue, UIControlTypeEnum)
        End Set
    End Property

    Public ReadOnly Property IsDropDownList As Boolean
        Get
            Dim rVal As Boolean
            ' Reads the property, so a control type not yet worked out is resolved before the
            ' comparison.
            If UIControlType = UIControlTypeEnum.DropdownList Then
                rVal = True
            Else
                rVal = False
            End If
            Return rVal
        End Get
    End Property

    Public Enum UIControlTypeEnum As Integer
        ''' <summary>
        ''' Zero marks a control type not yet chosen; each other value maps to one label in
        ''' DisplayDataType.
        ''' </summary>
        Undefined = 0
        TextboxSingleLine = 1
        TextboxMultiLine = 2
        Checkbox = 3
        DropdownList = 4
        NumberInputDecimal = 5
        NumberInputNoDecimal = 6
    End Enum

End Class
