''' <summary>
''' Holds the value a user gives for one report parameter, either a single value or a start and end
''' pair, together with the type that decides how it is shown and edited. DisplayValue formats the
''' stored values as text, using short-date form when ParameterType is Date. UIControlType,
''' DataTypeAsString and DisplayDataType derive from one another lazily: the control type comes from
''' the display-type text or, failing that, from the data type name, and the result is cached in its
''' field. Because of this caching, the order in which these properties are set and read changes
''' what they return.
''' </summary>
Public Class WC_ReportParameterValue
Inherits WC_DataStructureBase
    Private mstr_ParameterName As String = ""
    ''' <summary>
    ''' This field is Nothing until set through ParameterType or the DataTypeAsString setter.
    ''' DataTypeAsString's getter calls ToString on it when the name string is blank, so it must be
    ''' set before that getter runs in that state.
    ''' </summary>
    Private mobj_ParameterType As Type
    Private mobj_DiscreteOrRangeType As WC_ReportParameter.DiscreteOrRangeTypeEnum = WC_ReportParameter.DiscreteOrRangeTypeEnum.Discrete
    ''' <summary>
    ''' These fields start as plain New Object instances, not Nothing. A fresh instance in Discrete
    ''' mode with no ParameterType therefore shows "System.Object" from DisplayValue, and the
    ''' empty-string branches are reached only once a value is set to Nothing.
    ''' </summary>
    Private mobj_ParameterValueDiscrete As New Object
    Private mobj_ParameterValueRangeStart As New Object
    Private mobj_ParameterValueRangeEnd As New Object
    ''' <summary>
    ''' Undefined means "not yet decided". The UIControlType getter replaces it on first read, and
    ''' the DataTypeAsString setter may replace it earlier.
    ''' </summary>
    Private mobj_UIControlType As WC_CustomField.UIControlTypeEnum = WC_CustomField.UIControlTypeEnum.Undefined
    Private mstr_DataTypeAsString As String = ""
    Private mstr_DisplayDataType As String = ""
    ''' <summary>
    ''' Date.Today is evaluated when the instance is built, giving that day at midnight.
    ''' </summary>
    Private mdte_AnchorDate As DateTime = Date.Today
    Private mbol_UseRelativeDates As Boolean = False




    Public Property ParameterName() As String
        Get
            Return mstr_ParameterName
        End Get
        Set(ByVal value As String)
            mstr_ParameterName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ParameterName"))
        End Set
    End Property

    Public Property ParameterType() As Type
        Get
            Return mobj_ParameterType
        End Get
        Set(ByVal value As Type)
            mobj_ParameterType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ParameterType"))
        End Set
    End Property

    Public ReadOnly Property DisplayValue() As String
        Get
            If Me.DiscreteOrRangeType = WC_ReportParameter.DiscreteOrRangeTypeEnum.Discrete Then
                If Me.ParameterValueDiscrete Is Nothing Then
                    Return ""
                Else
                    ' "Is" compares Type identity, so only an exact Date type takes the date
                    ' branch. CDate throws InvalidCastException if the stored object cannot be
                    ' converted to a date.
                    If Me.ParameterType Is GetType(Date) Then
                        Return CDate(Me.ParameterValueDiscrete).ToShortDateString()
                    Else
                        Return Me.ParameterValueDiscrete.ToString()
                    End If
                End If
            Else
                ' Or evaluates both sides, which does no harm here because both sides are only
                ' Nothing checks. For example, with Integer type, a start of 5 and an end of 10
                ' gives "5 - 10"; with Date type, each end is formatted in the current culture's
                ' short date pattern and joined the same way.
                If Me.ParameterValueRangeStart Is Nothing Or Me.ParameterValueRangeEnd Is Nothing Then
                    Return ""
                Else
                    If Me.ParameterType Is GetType(Date) Then
                        Return CDate(Me.ParameterValueRangeStart).ToShortDateString() & " - " & CDate(Me.ParameterValueRangeEnd).ToShortDateString()
                    Else
                        Return Me.ParameterValueRangeStart.ToString() & " - " & Me.ParameterValueRangeEnd.ToString()
                    End If
                End If
            End If
        End Get
    End Property

    Public Property DiscreteOrRangeType() As WC_ReportParameter.DiscreteOrRangeTypeEnum
        Get
            Return mobj_DiscreteOrRangeType
        End Get
        Set(ByVal value As WC_ReportParameter.DiscreteOrRangeTypeEnum)
            ' Unlike most setters here, this one raises no change notification.
            mobj_DiscreteOrRangeType = value
        End Set
    End Property

    Public Property ParameterValueDiscrete() As Object
        Get
            Return mobj_ParameterValueDiscrete
        End Get
        Set(ByVal value As Object)
            mobj_ParameterValueDiscrete = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ParameterValueDiscrete"))
        End Set
    End Property

    Public Property ParameterValueRangeStart() As Object
        Get
            Return mobj_ParameterValueRangeStart
        End Get
        Set(ByVal value As Object)
            mobj_ParameterValueRangeStart = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ParameterValueRangeStart"))
        End Set
    End Property
    Public Property ParameterValueRangeEnd() As Object
        Get
            Return mobj_ParameterValueRangeEnd
        End Get
        Set(ByVal value As Object)
            mobj_ParameterValueRangeEnd = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ParameterValueRangeEnd"))
        End Set
    End Property

    Public Property AnchorDate() As DateTime
        Get
            Return mdte_AnchorDate
        End Get
        Set(ByVal value As DateTime)
            mdte_AnchorDate = value
            OnPropertyChanged("AnchorDate")
        End Set
    End Property
    Public Property UseRelativeDates() As Boolean
        Get
            Return mbol_UseRelativeDates
        End Get
        Set(ByVal value As Boolean)
            mbol_UseRelativeDates = value
            OnPropertyChanged("UseRelativeDates")
        End Set
    End Property

    Public Property UIControlType() As WC_CustomField.UIControlTypeEnum
        Get
            ' The control type is derived only while it is still Undefined, and the result is
            ' stored back into the field.
            If Me.mobj_UIControlType = WC_CustomField.UIControlTypeEnum.Undefined Then
                ' The display text is trimmed and lowercased before matching. For example, "
                ' Number (Decimal) " becomes "number (decimal)" and gives NumberInputDecimal.
                Select Case mstr_DisplayDataType.Trim.ToLower.Trim
                    Case "text"
                        mobj_UIControlType = WC_CustomField.UIControlTypeEnum.TextboxSingleLine
                    Case "text (multi-line)"
                        mobj_UIControlType = WC_CustomField.UIControlTypeEnum.TextboxMultiLine
                    Case "number (decimal)"
                        mobj_UIControlType = WC_CustomField.UIControlTypeEnum.NumberInputDecimal
                    Case "number (no decimal)"
                        mobj_UIControlType = WC_CustomField.UIControlTypeEnum.NumberInputNoDecimal
                    Case "yes-no"
                        mobj_UIControlType = WC_CustomField.UIControlTypeEnum.Checkbox
                    Case "dropdownList"
                        mobj_UIControlType = WC_CustomField.UIControlTypeEnum.DropdownList
                    ' When the display text is blank or unrecognised, the data type name decides.
                    ' For example, a blank display text with "System.Int32" gives
                    ' NumberInputNoDecimal, and any other name, such as "System.DateTime", gives
                    ' TextboxSingleLine.
                    Case Else
                        Select Case Me.DataTypeAsString
                            Case "System.String"
                                mobj_UIControlType = WC_CustomField.UIControlTypeEnum.TextboxSingleLine
                            Case "System.Double"
                                mobj_UIControlType = WC_CustomField.UIControlTypeEnum.NumberInputDecimal
                            Case "System.Int32"
                                mobj_UIControlType = WC_CustomField.UIControlTypeEnum.NumberInputNoDecimal
                            Case "System.Boolean"
                                mobj_UIControlType = WC_CustomField.UIControlTypeEnum.Checkbox
                            Case Else
                                mobj_UIControlType = WC_CustomField.UIControlTypeEnum.TextboxSingleLine
                        End Select
                End Select
            End If
            ' Once decided, the control type is cached, so later changes to DisplayDataType or
            ' DataTypeAsString have no effect until it is set back to Undefined.
            Return mobj_UIControlType
        End Get
        Set(ByVal value As WC_CustomField.UIControlTypeEnum)
            mobj_UIControlType = value
        End Set
    End Property

    Public Property DataTypeAsString() As String
        Get
            If Me.mstr_DataTypeAsString.Trim = "" Then
                ' This fills the name lazily from the type; for example, GetType(Integer) yields
                ' "System.Int32". The cached name is not refreshed if ParameterType is changed
                ' afterwards, so the two can then disagree.
                Me.mstr_DataTypeAsString = mobj_ParameterType.ToString
            End If
            Return mstr_DataTypeAsString
        End Get
        Set(ByVal value As String)
            Me.mstr_DataTypeAsString = value
            ' Type.GetType resolves a name such as "System.Int32". A name it cannot resolve gives
            ' Nothing, which leaves ParameterType as Nothing while the string is kept.
            Me.mobj_ParameterType = Type.GetType(mstr_DataTypeAsString)
            'this use case should never occur.  DisplayDataType Property is specifically provided for external sources
            If Me.mobj_UIControlType = WC_CustomField.UIControlTypeEnum.Undefined Then
                Select Case Me.mstr_DataTypeAsString
                    Case "System.String"
                        mobj_UIControlType = WC_CustomField.UIControlTypeEnum.TextboxSingleLine
                    Case "System.Double"
                        mobj_UIControlType = WC_CustomField.UIControlTypeEnum.NumberInputDecimal
                    Case "System.Int32"
                        mobj_UIControlType = WC_CustomField.UIControlTypeEnum.NumberInputNoDecimal
                    Case "System.Boolean"
                        mobj_UIControlType = WC_CustomField.UIControlTypeEnum.Checkbox
                    Case Else
                        mobj_UIControlType = WC_CustomField.UIControlTypeEnum.TextboxSingleLine
                End Select
            End If
            OnPropertyChanged("DataTypeAsString")
        End Set
    End Property
    Public Property DisplayDataType() As String
        Get
            ' This switches on the raw field, not the property, so it does not trigger derivation.
            ' While the control type is Undefined, it computes the text from the data type and
            ' overwrites any value previously set. DisplayDataType must therefore be set, and
            ' UIControlType read, before this getter is used.
            Select Case Me.mobj_UIControlType
                Case WC_CustomField.UIControlTypeEnum.TextboxSingleLine
                    mstr_DisplayDataType = "Text"
                Case WC_CustomField.UIControlTypeEnum.TextboxMultiLine
                    mstr_DisplayDataType = "Text (Multi-Line)"
                Case WC_CustomField.UIControlTypeEnum.NumberInputDecimal
                    mstr_DisplayDataType = "Number (Decimal)"
                Case WC_CustomField.UIControlTypeEnum.NumberInputNoDecimal
                    mstr_DisplayDataType = "Number (No Decimal)"
                Case WC_CustomField.UIControlTypeEnum.Checkbox
                    mstr_DisplayDataType = "Yes-No"
                Case WC_CustomField.UIControlTypeEnum.DropdownList
                    mstr_DisplayDataType = "Drop Down List"
                Case Else
                    ' Both sides are lowercased, so "System.Double" becomes "system.double" and
                    ' matches however the stored name was cased.
                    Select Case Me.DataTypeAsString.ToLower.Trim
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
            Return mstr_DisplayDataType
        End Get
        Set(ByVal value As String)
            ' The stored text is read only by the UIControlType getter, and only while the control
            ' type is still Undefined.
            mstr_DisplayDataType = value
            OnPropertyChanged("DisplayDataType")
        End Set
    End Property
    Public Property UIControlTypeAsString() As String
        Get
            ' Reading goes through the UIControlType property, so asking for the name also
            ' triggers derivation; for example, it can return "NumberInputDecimal".
            Return System.Enum.GetName(GetType(WC_CustomField.UIControlTypeEnum), Me.UIControlType)
        End Get
        Set(ByVal value As String)
            ' Enum.Parse here is case-sensitive and throws ArgumentException for an unknown name.
            ' A numeric string such as "2" is accepted as that underlying value. This setter
            ' raises no change notification.
            Dim obj As Object = System.Enum.Parse(GetType(WC_CustomField.UIControlTypeEnum), value)
            mobj_UIControlType = CType(obj, WC_CustomField.UIControlTypeEnum)
        End Set
    End Property
    Public ReadOnly Property IsDropDownList() As Boolean
        Get
            ' Uses the property rather than the field, so an Undefined control type is derived
            ' before the comparison.
            If Me.UIControlType = WC_CustomField.UIControlTypeEnum.DropdownList Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

End Class
