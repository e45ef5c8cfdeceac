' Runs a dialog that adds or edits one continuing-education credit record against a working copy,
' never binding the controls to the caller's object. The caller fills the credit-type and
' activity-source lists and calls SetCEUCertificationActivityItemToEdit. The Load event then binds
' the dropdowns, date, credits box and labels to the copy as it stands at that moment. The
' selection handlers keep the copy's nested credit-type and source objects in step with the
' dropdown rows, and the expiration labels follow the copy's CanExpire and CannotExpire flags.
' Save closes with OK only when validation passes, and the caller reads the result through
' CEUCertificationActivity.
Imports TeltaTia
Imports BelreNo

Public Class frmProfileCEUCertificationActivity
    ''' <summary>
    ''' Once set, row 0 holds a blank placeholder, so each dropdown index matches a list index.
    ''' </summary>
    Private mlst_CertificationActivitySources As New List(Of WC_CertificationActivitySource)
    Private WithEvents bsCertificationActivitySources As New BindingSource

    Private mlst_CECreditTypes As New List(Of WC_CE_CreditType)
    Private bsCE_CreditTypes As New BindingSource

    ''' <summary>
    ''' Shown by lblEventName through a binding on the property of the same name.
    ''' </summary>
    Private mstr_EventNameWhereCEUEarned As String = ""

    ''' <summary>
    ''' The caller's record, or a new one when none is given. Besides getting null nested objects
    ''' filled in, it serves only as the source of the copied field values.
    ''' </summary>
    Private mobj_OriginalCertificationActivityBeingEdited As WC_CertificationActivity
    ''' <summary>
    ''' The working copy that every control binding targets. CEUCertificationActivity returns this
    ''' same instance.
    ''' </summary>
    Private mobj_CertificationActivityBeingEdited As New WC_CertificationActivity

    Private mobj_ErrorProvider As New ErrorProvider
    Private mbol_IsEdit As Boolean = False
    ''' <summary>
    ''' Stays True until InitializeWindow finishes. This stops the SelectedIndexChanged handlers
    ''' from reacting to index changes that the binding setup itself causes.
    ''' </summary>
    Private mbol_Loading As Boolean = True

    ''' <summary>
    ''' The setter also sets the window title, so the constructor's IsEdit = False gives "Add CEU"
    ''' by default.
    ''' </summary>
    Public Property IsEdit As Boolean
        Get
            Return mbol_IsEdit
        End Get
        Set(ByVal value As Boolean)
            mbol_IsEdit = value

            If mbol_IsEdit Then
                Me.Text = "Edit CEU"
            Else
                Me.Text = "Add CEU"
            End If
        End Set
    End Property

    Public ReadOnly Property IsAdd As Boolean
        Get
            Return Not IsEdit
        End Get
    End Property


    Public Property CECreditTypes As List(Of WC_CE_CreditType)
        Get
            Return mlst_CECreditTypes
        End Get
        Set(value As List(Of WC_CE_CreditType))
            ' The setter clears and refills the same list instance rather than replacing it, so
            ' bsCE_CreditTypes, which points at this list, still sees the new rows. A null value
            ' leaves the list empty, with no placeholder row.
            mlst_CECreditTypes.Clear()
            If value IsNot Nothing Then
                mlst_CECreditTypes.AddRange(value)
                ' The blank entry at index 0 is the "nothing chosen" row.
                ' ddCECreditType_SelectedIndexChanged treats index 0 as no selection.
                mlst_CECreditTypes.Insert(0, New WC_CE_CreditType)
                bsCE_CreditTypes.ResetBindings(False)
            End If
        End Set
    End Property

    Public Property CertificationActivitySources As List(Of WC_CertificationActivitySource)
        Get
            Return mlst_CertificationActivitySources
        End Get
        Set(value As List(Of WC_CertificationActivitySource))
            ' Works like CECreditTypes: it refills the same instance, a null value leaves the list
            ' empty, and otherwise a blank placeholder goes first.
            mlst_CertificationActivitySources.Clear()
            If value IsNot Nothing Then
                mlst_CertificationActivitySources.AddRange(value)
                mlst_CertificationActivitySources.Insert(0, New WC_CertificationActivitySource)
                bsCertificationActivitySources.ResetBindings(False)
            End If
        End Set
    End Property

    Public Property EventNameWhereCEUEarned As String
        Get
            Return mstr_EventNameWhereCEUEarned
        End Get
        Set(value As String)
            mstr_EventNameWhereCEUEarned = value
        End Set
    End Property

    Public ReadOnly Property CEUCertificationActivity As WC_CertificationActivity
        Get
            Return mobj_CertificationActivityBeingEdited
        End Get
    End Property

    Public Sub New()
        InitializeComponent()

        IsEdit = False
    End Sub

    ''' <summary>
    ''' With no argument, a new record is used, which gives add mode. Scalar fields are copied one
    ''' by one. The nested CE_CreditType and CertificationActivitySource references are given to the
    ''' copy as the same instances, after being created on the original when they were missing.
    ''' </summary>
    Public Sub SetCEUCertificationActivityItemToEdit(Optional CEUCertificationActivity As WC_CertificationActivity = Nothing)
        mobj_OriginalCertificationActivityBeingEdited = CEUCertificationActivity
        If CEUCertificationActivity Is Nothing Then
            mobj_OriginalCertificationActivityBeingEdited = New WC_CertificationActivity
        End If

        If mobj_OriginalCertificationActivityBeingEdited.CertificationActivitySource Is Nothing Then
            mobj_OriginalCertificationActivityBeingEdited.CertificationActivitySource = New WC_CertificationActivitySource
        End If

        If mobj_OriginalCertificationActivityBeingEdited.CE_CreditType Is Nothing Then
            mobj_OriginalCertificationActivityBeingEdited.CE_CreditType = New WC_CE_CreditType
        End If

        mobj_CertificationActivityBeingEdited.CertificationActivityID = mobj_OriginalCertificationActivityBeingEdited.CertificationActivityID
        mobj_CertificationActivityBeingEdited.ProfileId = mobj_OriginalCertificationActivityBeingEdited.ProfileId
        mobj_CertificationActivityBeingEdited.ActivityType = mobj_OriginalCertificationActivityBeingEdited.ActivityType
        mobj_CertificationActivityBeingEdited.ActivityDate = mobj_OriginalCertificationActivityBeingEdited.ActivityDate
        mobj_CertificationActivityBeingEdited.ProfileCertificationTypeID = mobj_OriginalCertificationActivityBeingEdited.ProfileCertificationTypeID
        mobj_CertificationActivityBeingEdited.CECreditTypeID = mobj_OriginalCertificationActivityBeingEdited.CECreditTypeID
        mobj_CertificationActivityBeingEdited.CertificationActivitySourceID = mobj_OriginalCertificationActivityBeingEdited.CertificationActivitySourceID
        mobj_CertificationActivityBeingEdited.EventAttendeeID = mobj_OriginalCertificationActivityBeingEdited.EventAttendeeID
        mobj_CertificationActivityBeingEdited.CEUs = mobj_OriginalCertificationActivityBeingEdited.CEUs
        mobj_CertificationActivityBeingEdited.CE_CreditType = mobj_OriginalCertificationActivityBeingEdited.CE_CreditType
        mobj_CertificationActivityBeingEdited.CertificationActivitySource = mobj_OriginalCertificationActivityBeingEdited.CertificationActivitySource

        ' The event name is looked up only for a positive attendee ID. Otherwise both event labels
        ' are hidden.
        If mobj_OriginalCertificationActivityBeingEdited.EventAttendeeID > 0 Then
            Dim mgrEventAttendee As New WC_EventAttendeeManager()
            mgrEventAttendee.IncludeEventInDataMapping = True

            Try
                ' IncludeEventInDataMapping, set just above, is what lets .Event be read here.
                Dim EvtTtndee As WelviNo.WC_EventAttendee = mgrEventAttendee.GetEventAttendee(mobj_OriginalCertificationActivityBeingEdited.EventAttendeeID)

                If (EvtTtndee IsNot Nothing AndAlso
                    EvtTtndee.Event IsNot Nothing) Then

                    EventNameWhereCEUEarned = EvtTtndee.Event.EventName
                End If

                ' The labels are shown even when no event was found. If the lookup throws, the
                ' labels keep whatever visibility they had, and only an information message
                ' appears.
                lblEvent.Visible = True
                lblEventName.Visible = True

            Catch ex As Exception
                MessageBox.Show("Couldn't load name of the event at which this credit was earned.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        Else
            lblEvent.Visible = False
            lblEventName.Visible = False
        End If
    End Sub

    Private Sub InitializeWindow()
        mbol_Loading = True

        InitializeFormSourceBindings()

        InitializeFormDataBindings()
        InitializeFormErrorProviders()

        ' In edit mode, the expiration labels are set once from the loaded record.
        If IsEdit Then ShowOrHideExpirationDate()

        mbol_Loading = False
    End Sub

    Private Sub InitializeFormSourceBindings()
        bsCE_CreditTypes.DataSource = mlst_CECreditTypes
        ddCECreditType.DataSource = bsCE_CreditTypes
        ddCECreditType.DisplayMember = "CECreditType"
        ddCECreditType.ValueMember = "CECreditTypeID"

        bsCertificationActivitySources.DataSource = mlst_CertificationActivitySources
        ddCEUActivitySources.DisplayMember = "Name"
        ddCEUActivitySources.ValueMember = "CertificationActivitySourceID"
        ddCEUActivitySources.DataSource = bsCertificationActivitySources
    End Sub

    Private Sub InitializeFormDataBindings()
        ddCEUActivitySources.DataBindings.Clear()
        dteCEUActivityDate.DataBindings.Clear()
        ddCECreditType.DataBindings.Clear()
        txtCreditsEarned.DataBindings.Clear()
        lblExpirationDate.DataBindings.Clear()
        lblEventName.DataBindings.Clear()

        ' OnPropertyChanged writes each control change into the working copy at once, so the copy
        ' is always current without an explicit save step.
        ddCEUActivitySources.DataBindings.Add("SelectedValue", mobj_CertificationActivityBeingEdited, "CertificationActivitySourceID", True, DataSourceUpdateMode.OnPropertyChanged)
        dteCEUActivityDate.DataBindings.Add("Text", mobj_CertificationActivityBeingEdited, "ActivityDate", True, DataSourceUpdateMode.OnPropertyChanged)
        ddCECreditType.DataBindings.Add("SelectedValue", mobj_CertificationActivityBeingEdited, "CECreditTypeID", True, DataSourceUpdateMode.OnPropertyChanged)
        txtCreditsEarned.DataBindings.Add("Value", mobj_CertificationActivityBeingEdited, "CEUs", True, DataSourceUpdateMode.OnPropertyChanged)
        ' Formatting is on, so a null date shows as an empty string and other values use the short
        ' date pattern "d".
        lblExpirationDate.DataBindings.Add("Text", mobj_CertificationActivityBeingEdited, "ExpirationDate", True, DataSourceUpdateMode.OnPropertyChanged, "", "d")

        lblEventName.DataBindings.Add("Text", Me, "EventNameWhereCEUEarned", True, DataSourceUpdateMode.OnPropertyChanged)
    End Sub

    Private Sub InitializeFormErrorProviders()
        mobj_ErrorProvider.SetIconAlignment(ddCECreditType, ErrorIconAlignment.MiddleRight)
        mobj_ErrorProvider.SetIconPadding(ddCECreditType, 2)

        mobj_ErrorProvider.SetIconAlignment(txtCreditsEarned, ErrorIconAlignment.MiddleRight)
        mobj_ErrorProvider.SetIconPadding(txtCreditsEarned, 2)

        mobj_ErrorProvider.BlinkRate = 1000
        mobj_ErrorProvider.BlinkStyle = ErrorBlinkStyle.NeverBlink
    End Sub

    Private Function ValidateForm() As Boolean
        Dim isValid = True

        ' Both errors are cleared first so that a field fixed since the last attempt loses its
        ' icon. Both checks always run, so every failing field is flagged in the same attempt.
        mobj_ErrorProvider.SetError(ddCECreditType, "")
        mobj_ErrorProvider.SetError(txtCreditsEarned, "")

        If ddCECreditType.SelectedValue <= 0 Then
            mobj_ErrorProvider.SetError(ddCECreditType, "Required")
            isValid = False
        End If

        If txtCreditsEarned.Value <= 0 Then
            mobj_ErrorProvider.SetError(txtCreditsEarned, "Required")
            isValid = False
        End If

        Return isValid
    End Function

    Private Sub Save()
        If ValidateForm() Then
            ' Setting DialogResult on a modal form closes it. When validation fails, the dialog
            ' stays open with the error icons showing.
            DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub Cancel()
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub frmProfileCEUCertificationActivity_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitializeWindow()
    End Sub

    Private Sub ddCECreditType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddCECreditType.SelectedIndexChanged
        If mbol_Loading Then
            Return
        End If

        ' Index 0 is the placeholder, and the upper bound guards against an index past the list.
        ' For example, picking the third row gives index 2, which is mlst_CECreditTypes(2), the
        ' second real credit type.
        If (ddCECreditType.SelectedIndex > 0 AndAlso
            ddCECreditType.SelectedIndex < mlst_CECreditTypes.Count) Then

            mobj_CertificationActivityBeingEdited.CE_CreditType = mlst_CECreditTypes(ddCECreditType.SelectedIndex)
            ' The expiration labels are refreshed only when a real credit type is picked. Choosing
            ' the placeholder nulls the nested object and leaves the labels as they were.
            ShowOrHideExpirationDate()
        Else
            mobj_CertificationActivityBeingEdited.CE_CreditType = Nothing
        End If
    End Sub

    Private Sub ddCEUActivitySources_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddCEUActivitySources.SelectedIndexChanged
        If mbol_Loading Then
            Return
        End If

        ' Uses the same placeholder rule as the credit-type handler, so index 0 or an out-of-range
        ' index clears the nested source object.
        If (ddCEUActivitySources.SelectedIndex > 0 AndAlso
            ddCEUActivitySources.SelectedIndex < mlst_CertificationActivitySources.Count) Then

            mobj_CertificationActivityBeingEdited.CertificationActivitySource = mlst_CertificationActivitySources(ddCEUActivitySources.SelectedIndex)
        Else
            mobj_CertificationActivityBeingEdited.CertificationActivitySource = Nothing
        End If
    End Sub

    Private Sub BtnCEUSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Save()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Cancel()
    End Sub

    ''' <summary>
    ''' Fires whenever the binding rewrites the expiration text, so the labels follow changes to the
    ''' bound record after load as well.
    ''' </summary>
    Private Sub lblExpirationDate_TextChanged(sender As Object, e As EventArgs) Handles lblExpirationDate.TextChanged
        ShowOrHideExpirationDate()
    End Sub

    Private Sub ShowOrHideExpirationDate()
        ' Two separate flags drive the two labels, so whether they show together or apart depends
        ' entirely on CanExpire and CannotExpire.
        lblExpirationDate.Visible = mobj_CertificationActivityBeingEdited.CanExpire
        lblNoExpire.Visible = mobj_CertificationActivityBeingEdited.CannotExpire
    End Sub
End Class
