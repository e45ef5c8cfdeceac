' Shows a dialog where the user picks one member activity type and a date, then creates that
' activity for every profile id passed to the constructor through a single bulk web API call. The
' constructor only stores the id list. Load cancels at once when the list is missing or empty, and
' otherwise fills the type dropdown, sets the date and places the error icons. OK validates the
' selection, sends the request and sets DialogResult to OK. Closed reports every other outcome to
' the caller as Cancel.
Imports BelreNo
Imports WelviNo
Imports TeltaTia.Member
Imports SyvaLio

Public Class frmCreateMemberActivitiesForProfiles
    Private _profileIds As List(Of Integer)
    Private _errorProvider As New ErrorProvider

    Sub New(ByVal profileIds As List(Of Integer))
        InitializeComponent()
        _profileIds = profileIds
    End Sub

    Private Sub GetSetup()
        LoadMemberActivityTypes()
        dteActivityDate.Value = Date.Today
        SetupFormErrorProviders()
    End Sub

    Private Sub LoadMemberActivityTypes()
        Dim memberActivityTypeManager As New WC_MemberActivityTypeManager
        Dim memberActivityTypes = memberActivityTypeManager.GetMemberActivityTypes()
        If memberActivityTypes Is Nothing Then Exit Sub
        ' The placeholder at index 0 carries id 0, which is why ValidateForm rejects any
        ' SelectedIndex of 0 or below; when the manager returns Nothing the dropdown is left
        ' unbound.
        memberActivityTypes.Insert(0, New WC_MemberActivityType With {.ActivityTypeID = 0, .ActivityType = "-- Select One --"})
        Me.ddMemberActivityType.DataSource = memberActivityTypes
        Me.ddMemberActivityType.DisplayMember = "ActivityType"
        Me.ddMemberActivityType.ValueMember = "ActivityTypeID"
    End Sub

    Private Sub SetupFormErrorProviders()
        _errorProvider.SetIconAlignment(ddMemberActivityType, ErrorIconAlignment.MiddleRight)
        _errorProvider.SetIconPadding(ddMemberActivityType, 2)
        _errorProvider.BlinkRate = 1000
        _errorProvider.BlinkStyle = ErrorBlinkStyle.NeverBlink
        _errorProvider.SetIconAlignment(dteActivityDate, ErrorIconAlignment.MiddleRight)
        _errorProvider.SetIconPadding(dteActivityDate, 2)
        _errorProvider.BlinkRate = 1000
        _errorProvider.BlinkStyle = ErrorBlinkStyle.NeverBlink
    End Sub

    Private Function ValidateForm() As Boolean
        ' Errors from the previous attempt are cleared first, so a corrected selection loses its
        ' icon.
        _errorProvider.SetError(ddMemberActivityType, "")
        _errorProvider.SetError(dteActivityDate, "")

        Dim success As Boolean = True

        ' Index -1 (nothing selected) and 0 (the placeholder) both fail; the date is never
        ' checked, only cleared.
        If Me.ddMemberActivityType.SelectedIndex <= 0 Then
            _errorProvider.SetError(ddMemberActivityType, "Please select a Member Activity Type.")
            success = False
        End If

        Return success
    End Function

    Private Sub frmCreateMemberActivitiesForProfiles_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' A missing or empty list shows a message and sets Cancel before any setup runs.
        If (_profileIds Is Nothing OrElse Not _profileIds.Any) Then
            MessageBox.Show("No profiles selected")
            DialogResult = System.Windows.Forms.DialogResult.Cancel
            Exit Sub
        End If

        GetSetup()
    End Sub

    Private Sub frmCreateMemberActivitiesForProfiles_closed(sender As Object, e As EventArgs) Handles Me.Closed
        ' Closing by any route other than a successful OK, such as the title bar, is reported as
        ' Cancel.
        If DialogResult <> System.Windows.Forms.DialogResult.OK Then
            DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        If ValidateForm() Then
            Using client As New WebAPIClient()
                Dim profileClient As ProfileClient = client.Profiles

                Dim dto As New MemberActivityBulkCreateDto()
                dto.ProfileIds = _profileIds.ToList()
                dto.MemberActivityTypeId = CInt(ddMemberActivityType.SelectedValue)
                dto.MemberActivityDate = dteActivityDate.Value

                ' If this call throws, the exception leaves the handler before the success
                ' message, and DialogResult is not set to OK.
                profileClient.MemberActivityBulkCreate(dto)
            End Using

            MessageBox.Show("Member activities created.")
            ' Setting DialogResult on a modal dialog closes it.
            DialogResult = System.Windows.Forms.DialogResult.OK
            Exit Sub
        End If
    End Sub
End Class
