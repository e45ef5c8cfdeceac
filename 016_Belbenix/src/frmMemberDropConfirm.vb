' Shows a confirmation dialog that asks whether a member drop should run drop actions or be done
' manually, and which drop activity type to record when actions are used. On load it reads the
' last used activity type from the membership config settings. It fills the dropdown with
' drop-code activity types sorted by name, under a placeholder entry with ID 0. The radio buttons
' and dropdown are data-bound to a small view model. Validation reruns on each choice change and
' on Continue, and callers read DropManually and DropActivityTypeID after the dialog closes.
Imports BelreNo
Imports WelviNo

Public Class frmMemberDropConfirm

    ''' <summary>
    ''' Holds a single flag, and UseDropActions is its computed inverse, so the Yes and No radio
    ''' bindings both write the same DropManually field and cannot disagree. The default of False
    ''' starts the dialog on Yes.
    ''' </summary>
    Public Class DropFormViewModel
        Public Property DropManually As Boolean = False

        Public Property UseDropActions As Boolean
            Get
                Return Not DropManually
            End Get
            Set(value As Boolean)
                DropManually = Not value
            End Set
        End Property

        Public Property ActivityTypeID As Integer = 0
    End Class

    Private ReadOnly _formViewModel As New DropFormViewModel

    Public ReadOnly Property DropManually As Boolean
        Get
            Return _formViewModel.DropManually
        End Get
    End Property

    Public ReadOnly Property DropActivityTypeID As Integer
        Get
            Return _formViewModel.ActivityTypeID
        End Get
    End Property

    Private _memberActivityTypes As List(Of WC_MemberActivityType) = New List(Of WC_MemberActivityType)

#Region "Initialization"
    Private Sub frmMemberDropConfirm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetupForm()
    End Sub

    Private Sub SetupForm()
        ' Stays 0 if the config lookup or CInt conversion throws, and 0 is the placeholder's ID,
        ' so no real type is preselected.
        Dim iLastActivityTypeIDUsed As Int32 = 0

        ''Get the last created activity so we can default the activity type
        Try
            Dim configman As New BelreNo.WC_ConfigSettingManager
            Dim objConfig As WelviNo.WC_ConfigSetting = configman.GetConfigSetting(WelviNo.WC_ConfigSetting.SettingGroupEnum.Membership, "", "", WelviNo.WC_ConfigSetting.MembershipSettings.LastMemberActivityTypeIDUsed)
            iLastActivityTypeIDUsed = CInt(objConfig.SettingValue)
        Catch
            ''Do nothing so no default activity type is selected
        End Try

        ''Load activity types that are marked as the drop code
        Dim oMAMan As New WC_MemberActivityTypeManager
        _memberActivityTypes = oMAMan.GetMemberActivityTypesThatAreDropCodesList

        ''Sort list by activity type
        If _memberActivityTypes Is Nothing Then _memberActivityTypes = New List(Of WC_MemberActivityType)
        _memberActivityTypes = _memberActivityTypes.OrderBy(Function(x) x.ActivityType).ToList 'ACTIVITY TYPE
        ' The placeholder is inserted after sorting so it stays first. Its ID of 0 is what
        ' ValidateForm treats as no selection (<= 0).
        _memberActivityTypes.Insert(0, New WC_MemberActivityType)
        _memberActivityTypes(0).ActivityTypeID = 0
        _memberActivityTypes(0).ActivityType = "-- Select One --"
        ddMemberActivityType.DataSource = _memberActivityTypes
        ddMemberActivityType.ValueMember = "ActivityTypeID"
        ddMemberActivityType.DisplayMember = "ActivityType"

        ''Setup view model
        If _memberActivityTypes.Select(Function(x) x.ActivityTypeID).Contains(iLastActivityTypeIDUsed) Then
            ''Set Default active activity type 
            _formViewModel.ActivityTypeID = iLastActivityTypeIDUsed
        End If

        ''Setup form data binding
        rdoYes.DataBindings.Clear()
        ' The bindings are cleared before they are added because WinForms throws when a second
        ' binding targets the same control property.
        rdoNo.DataBindings.Clear()
        ddMemberActivityType.DataBindings.Clear()

        ' OnPropertyChanged pushes each control change into the view model as it happens, not only
        ' when focus leaves the control.
        rdoYes.DataBindings.Add("Checked", _formViewModel, "UseDropActions", False, DataSourceUpdateMode.OnPropertyChanged)
        rdoNo.DataBindings.Add("Checked", _formViewModel, "DropManually", False, DataSourceUpdateMode.OnPropertyChanged)
        ' The dropdown's Enabled follows rdoYes.Checked, so the dropdown is greyed out whenever No
        ' (drop manually) is chosen.
        ddMemberActivityType.DataBindings.Add("Enabled", rdoYes, "Checked", False, DataSourceUpdateMode.OnPropertyChanged)
        ddMemberActivityType.DataBindings.Add("SelectedValue", _formViewModel, "ActivityTypeID", False, DataSourceUpdateMode.OnPropertyChanged)

        ''Setup form error providers
        SetupFormErrorProviders()
    End Sub

    Private Sub SetupFormErrorProviders()
        mobj_ErrorProvider.SetIconAlignment(ddMemberActivityType, ErrorIconAlignment.MiddleRight)
        mobj_ErrorProvider.SetIconPadding(ddMemberActivityType, 2)

        mobj_ErrorProvider.BlinkRate = 1000
        mobj_ErrorProvider.BlinkStyle = ErrorBlinkStyle.NeverBlink
    End Sub

    Private Function ValidateForm() As Boolean
        ' For example, Yes with "-- Select One --" (ID 0) is invalid and shows the icon, while No
        ' is valid whatever the dropdown holds.
        Dim bIsValid As Boolean = True

        ' Show error 
        If _formViewModel.UseDropActions AndAlso _formViewModel.ActivityTypeID <= 0 Then
            mobj_ErrorProvider.SetError(ddMemberActivityType, "Drop Activity Type is required")
            bIsValid = False
        Else
            ' Setting an empty message removes the error icon.
            mobj_ErrorProvider.SetError(ddMemberActivityType, "")
        End If

        Return bIsValid
    End Function
#End Region

#Region "Button Events"
    Private Sub btnContinue_Click(sender As Object, e As EventArgs) Handles btnContinue.Click
        ' When validation fails, DialogResult is left unset, so the dialog stays open with the
        ' error icon shown.
        If ValidateForm() Then DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
    End Sub
#End Region

    ''' <summary>
    ''' The field initializer creates this before the Load event, so SetupFormErrorProviders can use
    ''' it.
    ''' </summary>
    Private mobj_ErrorProvider As New ErrorProvider

#Region "Form Field Events"

    ''' <summary>
    ''' Despite the name, this runs on CheckedChanged, so the error icon updates as soon as the
    ''' choice changes.
    ''' </summary>
    Private Sub rdoYes_Validating(sender As Object, e As EventArgs) Handles rdoYes.CheckedChanged
        ValidateForm()
    End Sub

    Private Sub rdoNo_Validating(sender As Object, e As EventArgs) Handles rdoNo.CheckedChanged
        ValidateForm()
    End Sub

    ''' <summary>
    ''' Runs on SelectedIndexChanged, so picking a real type clears the required-field error right
    ''' away.
    ''' </summary>
    Private Sub ddMemberActivityType_Validating(sender As Object, e As EventArgs) Handles ddMemberActivityType.SelectedIndexChanged
        ValidateForm()
    End Sub

#End Region

End Class
