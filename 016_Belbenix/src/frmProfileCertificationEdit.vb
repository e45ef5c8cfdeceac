' A Windows Forms dialog for adding or editing one profile certification: the certification type,
' number, certification date and an optional reinstated date. The caller sets IsEdit,
' AvailableCertificationTypes and SetCertificationItemToEdit before showing it, because the Load
' handler builds the data bindings from those settings. The controls bind two-way to a separate
' working object, so typing updates that object and leaves the one passed in. Save closes with OK
' only after ValidateForm passes, and the caller then reads the result from
' ProfileCertificationType.
Imports TeltaTia

Public Class frmProfileCertificationEdit
    ''' <summary>
    ''' Backs the drop-down through bsAvailableCertificationTypes, so the list's order is the order
    ''' of the drop-down's items.
    ''' </summary>
    Private mlst_AvailableCertificationTypes As List(Of WC_CertificationType) = New List(Of WC_CertificationType)
    Private bsAvailableCertificationTypes As BindingSource = New BindingSource()
    ''' <summary>
    ''' Working object that the controls bind to and that ProfileCertificationType returns.
    ''' </summary>
    Private mobj_ProfileCertificationBeingEdited As WC_ProfileCertificationType = New WC_ProfileCertificationType()
    Private mobj_OriginalProfileCertification As WC_ProfileCertificationType = New WC_ProfileCertificationType()
    Private mbol_IsEdit As Boolean = False
    ''' <summary>
    ''' Starts True so the drop-down's SelectedIndexChanged, raised while its DataSource is being
    ''' assigned, is ignored until HandleFormLoad finishes.
    ''' </summary>
    Private mbol_Loading As Boolean = True
    Private mobj_ErrorProvider As ErrorProvider = New ErrorProvider()

    Property IsEdit() As Boolean
        Get
            Return mbol_IsEdit
        End Get
        Set(ByVal value As Boolean)
            mbol_IsEdit = value
            ' Edit mode shows the type as a read-only label; add mode shows the drop-down instead,
            ' and only the drop-down takes part in validation.
            lblCertificationTypeEdit.Visible = mbol_IsEdit
            ddAddCertificationType.Visible = IsAdd
            ddAddCertificationType.CausesValidation = IsAdd
            If mbol_IsEdit Then
                Text = "Edit Certification"
            Else
                Text = "Add Certification"
            End If
        End Set
    End Property

    ReadOnly Property IsAdd() As Boolean
        Get
            Return Not IsEdit
        End Get
    End Property

    Property AvailableCertificationTypes() As List(Of WC_CertificationType)
        Get
            Return mlst_AvailableCertificationTypes
        End Get
        Set(ByVal value As List(Of WC_CertificationType))
            mlst_AvailableCertificationTypes.Clear()
            If IsNothing(value) = False Then
                mlst_AvailableCertificationTypes.AddRange(value)
                ' A default-constructed entry at index 0 gives the drop-down an empty first
                ' choice. ddAddCertificationType_SelectedIndexChanged treats index 0 as no type,
                ' and ValidateForm rejects a SelectedValue of zero or less.
                mlst_AvailableCertificationTypes.Insert(0, New WC_CertificationType)
                bsAvailableCertificationTypes.ResetBindings(False)
            End If
        End Set
    End Property

    ReadOnly Property ProfileCertificationType() As WC_ProfileCertificationType
        Get
            Return mobj_ProfileCertificationBeingEdited
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent because the IsEdit setter touches the label, the
        ' drop-down and the caption.
        IsEdit = False
    End Sub

    Public Sub SetCertificationItemToEdit(Optional ProfileCertificationBeingEdited As WC_ProfileCertificationType = Nothing)
        mobj_OriginalProfileCertification = ProfileCertificationBeingEdited
        ' With no argument, the form starts from a new, empty certification.
        If IsNothing(ProfileCertificationBeingEdited) Then mobj_OriginalProfileCertification = New WC_ProfileCertificationType
        If IsNothing(mobj_OriginalProfileCertification.CertificationType) Then mobj_OriginalProfileCertification.CertificationType = New WC_CertificationType

        ' Field values move onto the working object one by one, so the controls edit that object
        ' rather than the caller's.
        mobj_ProfileCertificationBeingEdited.ProfileCertificationTypeID = mobj_OriginalProfileCertification.ProfileCertificationTypeID
        mobj_ProfileCertificationBeingEdited.ProfileId = mobj_OriginalProfileCertification.ProfileId
        mobj_ProfileCertificationBeingEdited.CertificationTypeID = mobj_OriginalProfileCertification.CertificationTypeID
        mobj_ProfileCertificationBeingEdited.CertificationNumber = mobj_OriginalProfileCertification.CertificationNumber
        mobj_ProfileCertificationBeingEdited.CertificationDate = mobj_OriginalProfileCertification.CertificationDate
        mobj_ProfileCertificationBeingEdited.ReinstatedDate = mobj_OriginalProfileCertification.ReinstatedDate

        ' A certification with no date starts on the current date and time.
        If Not mobj_ProfileCertificationBeingEdited.CertificationDate.HasValue Then mobj_ProfileCertificationBeingEdited.CertificationDate = Date.Now

        ' The type object is taken over only when the ID is positive, so a new item keeps no type
        ' until one is picked.
        If mobj_OriginalProfileCertification.CertificationTypeID > 0 AndAlso Not IsNothing(mobj_OriginalProfileCertification.CertificationType) Then
            mobj_ProfileCertificationBeingEdited.CertificationType = mobj_OriginalProfileCertification.CertificationType
        End If
        cbReinstated.Checked = mobj_OriginalProfileCertification.ReinstatedDate.HasValue
        UpdateReinstatedDateFieldStates(cbReinstated.Checked)
        ' UpdateReinstatedDateFieldStates has just set ReinstatedDate to the picker's value or to
        ' Nothing, so the original value is put back here.
        mobj_ProfileCertificationBeingEdited.ReinstatedDate = mobj_OriginalProfileCertification.ReinstatedDate
    End Sub

    Private Sub SetupCertificationFormSourceBindings()
        bsAvailableCertificationTypes.DataSource = mlst_AvailableCertificationTypes
        ddAddCertificationType.DataSource = bsAvailableCertificationTypes
        ddAddCertificationType.DisplayMember = "Name"
        ddAddCertificationType.ValueMember = "CertificationTypeID"
    End Sub

    Private Sub SetupCertificationFormInputBindings()
        ddAddCertificationType.DataBindings.Clear()
        lblCertificationTypeEdit.DataBindings.Clear()
        txtCertificationNumber.DataBindings.Clear()
        dteCertification.DataBindings.Clear()
        dteReinstated.DataBindings.Clear()
        lblExpiresDate.DataBindings.Clear()

        ' IsAdd is read once, at load time. Changing IsEdit after the form has loaded does not
        ' rebind these controls.
        If IsAdd Then
            ddAddCertificationType.DataBindings.Add("SelectedValue", mobj_ProfileCertificationBeingEdited, "CertificationTypeID", True, DataSourceUpdateMode.OnPropertyChanged)
        Else
            lblCertificationTypeEdit.DataBindings.Add("Text", mobj_ProfileCertificationBeingEdited, "CertificationType.Name", True, DataSourceUpdateMode.OnPropertyChanged)
        End If

        txtCertificationNumber.DataBindings.Add("Text", CType(mobj_ProfileCertificationBeingEdited, Object), "CertificationNumber", True, DataSourceUpdateMode.OnPropertyChanged)
        dteCertification.DataBindings.Add("Text", CType(mobj_ProfileCertificationBeingEdited, Object), "CertificationDate", True, DataSourceUpdateMode.OnPropertyChanged)
        dteReinstated.DataBindings.Add("Text", CType(mobj_ProfileCertificationBeingEdited, Object), "ReinstatedDate", True, DataSourceUpdateMode.OnPropertyChanged)
        ' Formatting is on with the "d" short-date format, so a missing expiration date shows as
        ' an empty label.
        lblExpiresDate.DataBindings.Add("Text", CType(mobj_ProfileCertificationBeingEdited, Object), "ExpirationDate", True, DataSourceUpdateMode.OnPropertyChanged, "", "d")
    End Sub

    ''' <summary>
    ''' Gets the reinstated checkbox state. When the box is checked, the picker's current value is
    ''' stored at once, so ReinstatedDate is never empty while the box is checked.
    ''' </summary>
    Private Sub UpdateReinstatedDateFieldStates(EnableReinstatedDateField As Object)
        dteReinstated.Enabled = EnableReinstatedDateField
        If Not IsNothing(mobj_ProfileCertificationBeingEdited) Then
            If EnableReinstatedDateField Then
                mobj_ProfileCertificationBeingEdited.ReinstatedDate = dteReinstated.Value
            Else
                mobj_ProfileCertificationBeingEdited.ReinstatedDate = Nothing
            End If
        End If
    End Sub

    Private Sub SetupFormErrorProviders()
        mobj_ErrorProvider.SetIconAlignment(pnlCertificationTypeDDContainer, ErrorIconAlignment.MiddleRight)
        mobj_ErrorProvider.SetIconPadding(pnlCertificationTypeDDContainer, 2)
        ' BlinkRate and BlinkStyle belong to the provider as a whole, so each assignment applies
        ' to all three controls.
        mobj_ErrorProvider.BlinkRate = 1000
        mobj_ErrorProvider.BlinkStyle = ErrorBlinkStyle.NeverBlink

        mobj_ErrorProvider.SetIconAlignment(txtCertificationNumber, ErrorIconAlignment.MiddleRight)
        mobj_ErrorProvider.SetIconPadding(txtCertificationNumber, 2)
        mobj_ErrorProvider.BlinkRate = 1000
        mobj_ErrorProvider.BlinkStyle = ErrorBlinkStyle.NeverBlink

        mobj_ErrorProvider.SetIconAlignment(dteReinstated, ErrorIconAlignment.MiddleRight)
        mobj_ErrorProvider.SetIconPadding(dteReinstated, 2)
        mobj_ErrorProvider.BlinkRate = 1000
        mobj_ErrorProvider.BlinkStyle = ErrorBlinkStyle.NeverBlink
    End Sub

    Private Function ValidateForm() As Boolean
        ' Clears earlier messages first, so a field that has been corrected loses its icon on the
        ' next save.
        mobj_ErrorProvider.SetError(pnlCertificationTypeDDContainer, "")
        mobj_ErrorProvider.SetError(txtCertificationNumber, "")
        mobj_ErrorProvider.SetError(dteReinstated, "")

        ' Every rule is checked before returning, so all invalid fields are flagged together
        ' rather than only the first.
        Dim bol_IsFormValid As Boolean = True

        If IsAdd AndAlso ddAddCertificationType.SelectedValue <= 0 Then
            mobj_ErrorProvider.SetError(pnlCertificationTypeDDContainer, "Certification type is required")
            bol_IsFormValid = False
        End If

        If String.IsNullOrWhiteSpace(txtCertificationNumber.Text) Then
            mobj_ErrorProvider.SetError(txtCertificationNumber, "A certification number is required.")
            bol_IsFormValid = False
        End If

        ' Compares the two pickers' values, not the bound object. For example, a reinstated date
        ' of 2 March with a certification date of 5 March fails.
        If cbReinstated.Checked AndAlso dteReinstated.Value < dteCertification.Value Then
            mobj_ErrorProvider.SetError(dteReinstated, "Reinstated date cannot be less before the original certification date.")
            bol_IsFormValid = False
        End If


        Return bol_IsFormValid
    End Function

    Public Sub HandleFormLoad(sender As Object, e As EventArgs) Handles Me.Load
        mbol_Loading = True
        SetupCertificationFormSourceBindings()
        SetupCertificationFormInputBindings()
        SetupFormErrorProviders()
        mbol_Loading = False
    End Sub

    Public Sub HandleCbReinstated_CheckedChanged(sender As Object, e As EventArgs) Handles cbReinstated.CheckedChanged
        UpdateReinstatedDateFieldStates(cbReinstated.Checked)
    End Sub

    Private Sub HandleSaveButtonClick(sender As Object, e As EventArgs) Handles btnSave.Click
        If ValidateForm() Then
            ' Setting DialogResult closes a modal form. When validation fails, the dialog stays
            ' open with the error icons showing.
            DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub HandleCancelButtonClick(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub ddAddCertificationType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddAddCertificationType.SelectedIndexChanged
        If mbol_Loading Then Return
        ' Picks the object by index because the list and the drop-down share one order. With the
        ' items placeholder, A and B, index 2 selects B, while index 0 or an index out of range
        ' clears the type.
        If ddAddCertificationType.SelectedIndex > 0 AndAlso ddAddCertificationType.SelectedIndex < AvailableCertificationTypes.Count Then
            mobj_ProfileCertificationBeingEdited.CertificationType = AvailableCertificationTypes(ddAddCertificationType.SelectedIndex)
        Else
            mobj_ProfileCertificationBeingEdited.CertificationType = Nothing
        End If
    End Sub
End Class
