' Holds report parameter definitions and their chosen values in a form that views can bind to.
' WC_ReportParameter stores a parameter's name, owning report or subreport, value type, the values
' it offers and the values already chosen. Each setter raises change notifications through the
' inherited OnPropertyChanged for its own name and for the computed flags that read it, so bound
' views refresh those flags. Proposed discrete and range inputs are filled with a type default the
' first time they are read, and the CanAdd flags check them by parsing their text.
' WC_ReportParameterSetter is a smaller record that pairs a parameter name and subreport with one
' value and a pick list.
Imports System.ComponentModel

''' <summary>
''' Its values must be changed through the property setters rather than the fields, because only the
''' setters raise the notifications that the derived flags depend on.
''' </summary>
Public Class WC_ReportParameter
    Inherits WC_DataStructureBase


    ''' <summary>
    ''' Starts as an empty string rather than Nothing because ParameterName_CrystalNameSyntax calls
    ''' StartsWith on it.
    ''' </summary>
    Private mstr_ParameterName As String = ""
    Private mstr_ReportName As String = ""
    Private mstr_SubReportName As String = ""

    ''' <summary>
    ''' Stays Nothing until something is assigned, but the ParameterType getter replaces Nothing
    ''' with String on first read.
    ''' </summary>
    Private mobj_ParameterType As Type

    Private mobj_ParameterTypeDisplayName As String = ""


    Private mbol_IsSubreportParameter As Boolean = False


    Private mstr_Description As String = ""

    ''' <summary>
    ''' The number of items here decides CanAddCurrentValue_Discrete, CanAddCurrentValue_Range and
    ''' CanRemoveCurrentValue.
    ''' </summary>
    Private mobj_ParameterCurrentValues As New WC_ObservableCollection(Of WC_ReportParameterValue)

    ''' <summary>
    ''' HasDefaultValues reads the count of this collection and of the RangeStart collection, but
    ''' not of the RangeEnd collection.
    ''' </summary>
    Private mobj_ParameterAvailableValues_Discrete As New WC_ObservableCollection(Of Object)


    Private mobj_ParameterAvailableValues_RangeStart As New WC_ObservableCollection(Of Object)

    Private mobj_ParameterAvailableValues_RangeEnd As New WC_ObservableCollection(Of Object)

    ''' <summary>
    ''' New parameters start as discrete only, so AllowDiscreteValues is True and AllowRangeValues
    ''' is False until this changes.
    ''' </summary>
    Private mobj_DiscreteOrRangeType As DiscreteOrRangeTypeEnum = DiscreteOrRangeTypeEnum.Discrete


    ''' <summary>
    ''' These hold input that has not been added yet. Nothing means "not yet filled", and the
    ''' matching getter replaces it with a default for ParameterType.
    ''' </summary>
    Private mobj_ProposedCurrentValue_Discrete As Object = Nothing
    Private mobj_ProposedCurrentValue_RangeStart As Object = Nothing
    Private mobj_ProposedCurrentValue_RangeEnd As Object = Nothing

    Private mbol_AllowMultipleValues As Boolean = False
    Private mbol_AllowCustomValues As Boolean = False


    ''' <summary>
    ''' AllowDiscreteValues is True for Discrete and DiscreteOrRange, and AllowRangeValues is True
    ''' for Range and DiscreteOrRange, so DiscreteOrRange turns both on.
    ''' </summary>
    Public Enum DiscreteOrRangeTypeEnum
        Discrete = 0
        Range = 1
        DiscreteOrRange = 2
    End Enum


    Public Property ParameterName As String
        Get
            Return mstr_ParameterName
        End Get
        Set(value As String)
            mstr_ParameterName = value
            ' ParameterDisplayName and ParameterName_CrystalNameSyntax are computed from the same
            ' field, so their notifications are raised here as well.
            OnPropertyChanged(New PropertyChangedEventArgs("ParameterName"))
            OnPropertyChanged(New PropertyChangedEventArgs("ParameterDisplayName"))
            OnPropertyChanged(New PropertyChangedEventArgs("ParameterName_CrystalNameSyntax"))
        End Set
    End Property

    Public ReadOnly Property ParameterDisplayName As String
        Get
            Return mstr_ParameterName
        End Get
    End Property


    ''' <summary>
    ''' Adds the "{?" prefix only when it is missing. For example, "Region" gives "{?Region", while
    ''' "{?Region" is returned unchanged. ParameterName must not be set to Nothing, because
    ''' StartsWith is called on the field.
    ''' </summary>
    Public ReadOnly Property ParameterName_CrystalNameSyntax As String
        Get
            If Me.mstr_ParameterName.StartsWith("{?") = False Then
                Return "{?" & Me.mstr_ParameterName
            Else
                Return Me.mstr_ParameterName
            End If
        End Get
    End Property

    Public Property ReportName As String
        Get
            Return Me.mstr_ReportName
        End Get
        Set
            Me.mstr_ReportName = Value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ReportName"))
        End Set
    End Property

    Public Property SubReportName As String
        Get
            Return Me.mstr_SubReportName
        End Get
        Set
            Me.mstr_SubReportName = Value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("SubReportName"))
        End Set
    End Property

    Public Property IsSubreportParameter As Boolean
        Get
            Return Me.mbol_IsSubreportParameter
        End Get
        Set
            Me.mbol_IsSubreportParameter = Value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("IsSubreportParameter"))
        End Set
    End Property

    Public Property Description As String
        Get
            Return Me.mstr_Description
        End Get
        Set(value As String)
            Me.mstr_Description = value
            Me.OnPropertyChanged("Description")
        End Set
    End Property

    Public Property ParameterType As Type
        Get
            ' The default is assigned through the setter, so the first read also raises every type
            ' notification. As a result, this getter never returns Nothing.
            If Me.mobj_ParameterType Is Nothing Then Me.ParameterType = GetType(String)
            Return Me.mobj_ParameterType
        End Get
        Set(value As Type)
            Me.mobj_ParameterType = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ParameterType"))
            ' Each ParameterTypeIs flag and each matching AndHasDefaultValues flag is computed
            ' from the type, so bound views must be told that they changed too.
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ParameterTypeIsString"))
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ParameterTypeIsDate"))
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ParameterTypeIsBoolean"))
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ParameterTypeIsNumber"))

            Me.OnPropertyChanged(New PropertyChangedEventArgs("ParameterTypeIsStringAndHasDefaultValues"))
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ParameterTypeIsDateAndHasDefaultValues"))
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ParameterTypeIsBooleanAndHasDefaultValues"))
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ParameterTypeIsNumberAndHasDefaultValues"))
        End Set
    End Property

    ''' <summary>
    ''' The check compares Type objects by identity, so only the exact String type matches.
    ''' </summary>
    Public ReadOnly Property ParameterTypeIsString As Boolean
        Get
            If Me.ParameterType Is Nothing Then
                Return False
            ElseIf Me.ParameterType Is GetType(String) Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property ParameterTypeIsStringAndHasDefaultValues As Boolean
        Get
            ' And does not short-circuit, so both flags are evaluated. For example, a String type
            ' with three available discrete values gives True, and a String type with no available
            ' values gives False.
            If ParameterTypeIsString And HasDefaultValues = True Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property ParameterTypeIsStringAndHasNoDefaultValues As Boolean
        Get
            If ParameterTypeIsString And HasNoDefaultValues = True Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Only the exact Date type matches. A type that wraps Date counts as neither Date nor any
    ''' other known kind.
    ''' </summary>
    Public ReadOnly Property ParameterTypeIsDate As Boolean
        Get
            If Me.ParameterType Is Nothing Then
                Return False
            ElseIf Me.ParameterType Is GetType(Date) Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property ParameterTypeIsDateAndHasDefaultValues As Boolean
        Get
            ' HasDefaultValues returns False for Date types, so this flag is always False, and the
            ' AndHasNoDefaultValues flag below equals ParameterTypeIsDate.
            If ParameterTypeIsDate And HasDefaultValues Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property ParameterTypeIsDateAndHasNoDefaultValues As Boolean
        Get
            If ParameterTypeIsDate And HasNoDefaultValues Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property ParameterTypeIsBoolean As Boolean
        Get
            If Me.ParameterType Is Nothing Then
                Return False
            ElseIf Me.ParameterType Is GetType(Boolean) Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property ParameterTypeIsBooleanAndHasDefaultValues As Boolean
        Get
            If ParameterTypeIsBoolean And HasDefaultValues Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property ParameterTypeIsBooleanAndHasNoDefaultValues As Boolean
        Get
            If ParameterTypeIsBoolean And HasNoDefaultValues Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Double, Integer, Int64 and Single are the only types counted as numbers. Decimal, Short and
    ''' the other numeric types all give False.
    ''' </summary>
    Public ReadOnly Property ParameterTypeIsNumber As Boolean
        Get
            If Me.ParameterType Is Nothing Then
                Return False
            ElseIf Me.ParameterType Is GetType(Double) Then
                Return True
            ElseIf Me.ParameterType Is GetType(Integer) Then
                Return True
            ElseIf Me.ParameterType Is GetType(Int64) Then
                Return True
            ElseIf Me.ParameterType Is GetType(Single) Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property ParameterTypeIsNumberAndHasDefaultValues As Boolean
        Get
            If ParameterTypeIsNumber And HasDefaultValues Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property ParameterTypeIsNumberAndHasNoDefaultValues As Boolean
        Get
            If ParameterTypeIsNumber And HasNoDefaultValues Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    ''' <summary>
    ''' The three Allow flags are computed from this value, so they are notified together with it.
    ''' </summary>
    Public Property DiscreteOrRangeType As DiscreteOrRangeTypeEnum
        Get
            Return Me.mobj_DiscreteOrRangeType
        End Get
        Set(value As DiscreteOrRangeTypeEnum)
            mobj_DiscreteOrRangeType = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("DiscreteOrRangeType"))
            Me.OnPropertyChanged(New PropertyChangedEventArgs("AllowRangeValues"))
            Me.OnPropertyChanged(New PropertyChangedEventArgs("AllowDiscreteValues"))
            Me.OnPropertyChanged(New PropertyChangedEventArgs("AllowDiscreteOrRangeValues"))
        End Set
    End Property

    ''' <summary>
    ''' The property is read-only, so callers add and remove items on this same collection instead
    ''' of replacing it.
    ''' </summary>
    Public ReadOnly Property ParameterCurrentValues As WC_ObservableCollection(Of WC_ReportParameterValue)
        Get
            Return Me.mobj_ParameterCurrentValues
        End Get
    End Property

    Public ReadOnly Property ParameterAvailableValues_Discrete As WC_ObservableCollection(Of Object)
        Get
            Return Me.mobj_ParameterAvailableValues_Discrete
        End Get
    End Property

    Public ReadOnly Property ParameterAvailableValues_RangeStart As WC_ObservableCollection(Of Object)
        Get
            Return Me.mobj_ParameterAvailableValues_RangeStart
        End Get
    End Property

    Public ReadOnly Property ParameterAvailableValues_RangeEnd As WC_ObservableCollection(Of Object)
        Get
            Return Me.mobj_ParameterAvailableValues_RangeEnd
        End Get
    End Property


    ''' <summary>
    ''' The first read fills the field through the setter with GetObjectDefaultValue(ParameterType,
    ''' True), which also raises the CanAdd and CanRemove notifications. If Nothing is assigned
    ''' later, the next read restores the default, unless that default is itself Nothing.
    ''' </summary>
    Public Property ProposedCurrentValue_Discrete As Object
        Get
            If mobj_ProposedCurrentValue_Discrete Is Nothing Then
                Me.ProposedCurrentValue_Discrete = WC_DataStructureBase.GetObjectDefaultValue(Me.ParameterType, True)
            End If
            Return mobj_ProposedCurrentValue_Discrete
        End Get
        Set(value As Object)

            mobj_ProposedCurrentValue_Discrete = value

            ' Each CanAdd flag and CanRemoveCurrentValue reads the proposed values, so views must
            ' re-check them after any proposed input changes.
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ProposedCurrentValue_Discrete"))
            Me.OnPropertyChanged(New PropertyChangedEventArgs("CanAddCurrentValue_Discrete"))
            Me.OnPropertyChanged(New PropertyChangedEventArgs("CanAddCurrentValue_Range"))
            Me.OnPropertyChanged(New PropertyChangedEventArgs("CanRemoveCurrentValue"))
        End Set
    End Property

    Public Property ProposedCurrentValue_RangeStart As Object
        Get
            If mobj_ProposedCurrentValue_RangeStart Is Nothing Then
                ' The range start works the same way as the discrete value: it is filled with a
                ' default for ParameterType when read while still Nothing.
                Me.ProposedCurrentValue_RangeStart = WC_DataStructureBase.GetObjectDefaultValue(Me.ParameterType, True)
            End If
            Return mobj_ProposedCurrentValue_RangeStart
        End Get
        Set(value As Object)
            mobj_ProposedCurrentValue_RangeStart = value

            Me.OnPropertyChanged(New PropertyChangedEventArgs("ProposedCurrentValue_RangeStart"))
            Me.OnPropertyChanged(New PropertyChangedEventArgs("CanAddCurrentValue_Discrete"))
            Me.OnPropertyChanged(New PropertyChangedEventArgs("CanAddCurrentValue_Range"))
            Me.OnPropertyChanged(New PropertyChangedEventArgs("CanRemoveCurrentValue"))
        End Set
    End Property

    Public Property ProposedCurrentValue_RangeEnd As Object
        Get
            If mobj_ProposedCurrentValue_RangeEnd Is Nothing Then
                ' The range end is also filled with a default when read while still Nothing, so
                ' CanAddCurrentValue_Range normally sees two non-null values.
                Me.ProposedCurrentValue_RangeEnd = WC_DataStructureBase.GetObjectDefaultValue(Me.ParameterType, True)
            End If
            Return mobj_ProposedCurrentValue_RangeEnd
        End Get
        Set(value As Object)
            mobj_ProposedCurrentValue_RangeEnd = value

            Me.OnPropertyChanged(New PropertyChangedEventArgs("ProposedCurrentValue_RangeEnd"))
            Me.OnPropertyChanged(New PropertyChangedEventArgs("CanAddCurrentValue_Discrete"))
            Me.OnPropertyChanged(New PropertyChangedEventArgs("CanAddCurrentValue_Range"))
            Me.OnPropertyChanged(New PropertyChangedEventArgs("CanRemoveCurrentValue"))
        End Set
    End Property


    ''' <summary>
    ''' This setting decides whether a value can be added once ParameterCurrentValues already holds
    ''' at least one item.
    ''' </summary>
    Public Property AllowMultipleValues As Boolean
        Get
            Return Me.mbol_AllowMultipleValues
        End Get
        Set(value As Boolean)
            Me.mbol_AllowMultipleValues = value
            Me.OnPropertyChanged("AllowMultipleValues")
        End Set
    End Property

    Public Property AllowCustomValues As Boolean
        Get
            Return Me.mbol_AllowCustomValues
        End Get
        Set(value As Boolean)
            Me.mbol_AllowCustomValues = value
            Me.OnPropertyChanged("AllowCustomValues")
        End Set
    End Property

    Public ReadOnly Property AllowDiscreteValues As Boolean
        Get
            ' Or evaluates both comparisons. The result is True when the type is Discrete (0) or
            ' DiscreteOrRange (2).
            If Me.DiscreteOrRangeType = DiscreteOrRangeTypeEnum.Discrete Or Me.DiscreteOrRangeType = DiscreteOrRangeTypeEnum.DiscreteOrRange Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' The result is True when the type is Range (1) or DiscreteOrRange (2).
    ''' </summary>
    Public ReadOnly Property AllowRangeValues As Boolean
        Get
            If Me.DiscreteOrRangeType = DiscreteOrRangeTypeEnum.Range Or Me.DiscreteOrRangeType = DiscreteOrRangeTypeEnum.DiscreteOrRange Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property AllowDiscreteOrRangeValues As Boolean
        Get
            If Me.DiscreteOrRangeType = DiscreteOrRangeTypeEnum.DiscreteOrRange Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' The result is True when either the discrete list or the range-start list has items, except
    ''' for Date types, which always give False. For example, two discrete values with an Integer
    ''' type give True, while the same values with a Date type give False.
    ''' </summary>
    Public ReadOnly Property HasDefaultValues As Boolean
        Get
            If Me.ParameterAvailableValues_Discrete.Count > 0 Or Me.ParameterAvailableValues_RangeStart.Count > 0 Then
                If ParameterTypeIsDate Then
                    Return False
                Else
                    Return True
                End If
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' This is the exact opposite of HasDefaultValues, so the same Date rule applies here in
    ''' reverse.
    ''' </summary>
    Public ReadOnly Property HasNoDefaultValues As Boolean
        Get
            Return Not Me.HasDefaultValues
        End Get
    End Property

    ''' <summary>
    ''' Reading the proposed value here can trigger its lazy default. The value's text must then
    ''' parse as the parameter type. Finally, an empty current list always allows adding, while a
    ''' non-empty list allows it only when AllowMultipleValues is True.
    ''' </summary>
    Public ReadOnly Property CanAddCurrentValue_Discrete As Boolean
        Get
            If Me.ProposedCurrentValue_Discrete IsNot Nothing Then

                If Me.ParameterTypeIsBoolean = True Then
                    Dim b As Boolean
                    ' Only text that Boolean.TryParse accepts passes, such as "True" or "false".
                    ' Text like "yes" makes this flag False.
                    If Boolean.TryParse(Me.ProposedCurrentValue_Discrete.ToString, b) = False Then
                        Return False
                    End If
                End If


                If Me.ParameterTypeIsDate = True Then
                    Dim b As Date
                    ' Date.TryParse uses the current culture, so the same text can pass on one
                    ' machine and fail on another.
                    If Date.TryParse(Me.ProposedCurrentValue_Discrete.ToString, b) = False Then
                        Return False
                    End If
                End If

                ' Every numeric type is checked with Double.TryParse. For example, "12.5" passes
                ' for an Integer parameter, while "abc" fails and makes this flag False.
                If Me.ParameterTypeIsNumber = True Then
                    Dim d As Double = 0
                    If Double.TryParse(Me.ProposedCurrentValue_Discrete.ToString, d) = False Then
                        Return False
                    End If
                End If


                ' For example, with one value already added, this gives True only if
                ' AllowMultipleValues is True. With no values added, it gives True whatever that
                ' setting is.
                If Me.ParameterCurrentValues.Count > 0 Then
                    If Me.AllowMultipleValues = True Then
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return True
                End If

            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property CanAddCurrentValue_Range As Boolean
        Get
            ' And evaluates both getters, so checking this flag fills both range ends with
            ' defaults if they were still Nothing.
            If Me.ProposedCurrentValue_RangeStart IsNot Nothing And Me.ProposedCurrentValue_RangeEnd IsNot Nothing Then

                If Me.ParameterTypeIsBoolean = True Then
                    Dim b As Boolean
                    ' Both ends must pass the Boolean parse on their own. If either one fails, the
                    ' range cannot be added.
                    If Boolean.TryParse(Me.ProposedCurrentValue_RangeStart.ToString, b) = False Then
                        Return False
                    End If
                    If Boolean.TryParse(Me.ProposedCurrentValue_RangeEnd.ToString, b) = False Then
                        Return False
                    End If
                End If


                ' Both range ends are checked with Date.TryParse, which depends on the current
                ' culture in the same way as the discrete check.
                If Me.ParameterTypeIsDate = True Then
                    Dim d As Date
                    If Date.TryParse(Me.ProposedCurrentValue_RangeStart.ToString, d) = False Then
                        Return False
                    End If
                    If Date.TryParse(Me.ProposedCurrentValue_RangeEnd.ToString, d) = False Then
                        Return False
                    End If
                End If

                ' Both ends are parsed as Double for every numeric type. The code does not compare
                ' the two ends with each other.
                If Me.ParameterTypeIsNumber = True Then
                    Dim d As Double = 0
                    If Double.TryParse(Me.ProposedCurrentValue_RangeStart.ToString, d) = False Then
                        Return False
                    End If
                    If Double.TryParse(Me.ProposedCurrentValue_RangeEnd.ToString, d) = False Then
                        Return False
                    End If
                End If


                ' The range uses the same single-or-multiple rule as the discrete check, so a
                ' range counts as one more current value.
                If Me.ParameterCurrentValues.Count > 0 Then
                    If Me.AllowMultipleValues = True Then
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return True
                End If
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' The result depends only on whether ParameterCurrentValues has any items. Nothing is checked
    ''' about which item would be removed.
    ''' </summary>
    Public ReadOnly Property CanRemoveCurrentValue As Boolean
        Get
            If Me.ParameterCurrentValues.Count > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


End Class

''' <summary>
''' Holds one value for a named parameter, with an optional subreport name and a list of pick-list
''' values. It keeps no type information and does not validate anything.
''' </summary>
Public Class WC_ReportParameterSetter
    Inherits WC_DataStructureBase

    Private mstr_ParameterName As String = ""
    Private mstr_SubReportName As String = ""

    Private mobj_ParameterValue As Object = Nothing

    ''' <summary>
    ''' The list starts empty. Replacing it through the setter raises a notification, but changing
    ''' the items inside a List(Of Object) does not.
    ''' </summary>
    Private mlst_ParameterPickListValues As New List(Of Object)

    Public Property ParameterName As String
        Get
            Return mstr_ParameterName
        End Get
        Set(value As String)
            mstr_ParameterName = value
            OnPropertyChanged(New PropertyChangedEventArgs("ParameterName"))
            ' ParameterName_CrystalNameSyntax is computed from this same field, so its
            ' notification is raised here as well.
            OnPropertyChanged(New PropertyChangedEventArgs("ParameterName_CrystalNameSyntax"))
        End Set
    End Property

    ''' <summary>
    ''' This follows the same rule as WC_ReportParameter: "{?" is added only when missing, and the
    ''' name must not be Nothing.
    ''' </summary>
    Public ReadOnly Property ParameterName_CrystalNameSyntax As String
        Get
            If Me.mstr_ParameterName.StartsWith("{?") = False Then
                Return "{?" & Me.mstr_ParameterName
            Else
                Return Me.mstr_ParameterName
            End If
        End Get
    End Property

    Public Property SubReportName As String
        Get
            Return Me.mstr_SubReportName
        End Get
        Set
            Me.mstr_SubReportName = Value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("SubReportName"))
        End Set
    End Property

    ''' <summary>
    ''' The value is stored as given, with no parsing or type check, so any conversion has to happen
    ''' before it is assigned here.
    ''' </summary>
    Public Property ParameterValue As Object
        Get
            Return Me.mobj_ParameterValue
        End Get
        Set
            Me.mobj_ParameterValue = Value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ParameterValue"))
        End Set
    End Property

    ''' <summary>
    ''' Assigning a new list replaces the reference, so anyone still holding the old list no longer
    ''' sees the setter's contents.
    ''' </summary>
    Public Property ParameterPickListValues As List(Of Object)
        Get
            Return Me.mlst_ParameterPickListValues
        End Get
        Set(value As List(Of Object))
            Me.mlst_ParameterPickListValues = value
            Me.OnPropertyChanged(New PropertyChangedEventArgs("ParameterPickListValues"))
        End Set
    End Property

End Class
