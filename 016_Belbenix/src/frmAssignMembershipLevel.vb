' Lets the user pick a membership level and a notification email, then asks the web API to assign
' that level to a set of member profiles. The constructor stores the profile ids and runs
' SetupForm, which loads the levels from the API into a bound dropdown headed by a placeholder
' entry. Clicking Continue validates both fields, then calls BeginAssignMembershipLevels, which
' locks the controls during the request and sets DialogResult to Yes only when the call raises no
' exception.
Imports System.ComponentModel
Imports SyvaLio
Imports TeltaTia
Imports BelreNo

Public Class frmAssignMembershipLevel

#Region " Declarations "

	''' <summary>
	''' {0} takes the profile count and {1} adds "s" unless the count is 1, so 3 gives "3 selected
	''' member profiles" and 1 gives "1 selected member profile".
	''' </summary>
	Const Prompt_Format As String = "Select a membership level to apply to {0} selected member profile{1}:"

	Dim _membershipLevels As List(Of WC_MembershipLevel) = Nothing
	''' <summary>
	''' Bound to the dropdown once in SetupForm and refilled in place, so the dropdown follows Clear
	''' and Add through BindingList change notifications.
	''' </summary>
	Dim _membershipLevelDdSource As New BindingList(Of WC_MembershipLevel)
	Dim _profileIds As IEnumerable(Of Integer)

	Dim mobj_ErrorProvider As New ErrorProvider

#End Region

#Region " Public Properties "

	''' <summary>
	''' Set from the dropdown just before the API call; stays 0 if the user never reaches that call.
	''' </summary>
	Public SelectedMembershipLevelId As Integer = 0

#End Region

#Region " Constructors "

	Public Sub New(profileIds As IEnumerable(Of Integer))
		InitializeComponent()
		' A null argument becomes an empty list, so Count and the later API call never receive
		' Nothing.
		_profileIds = If(profileIds Is Nothing, New List(Of Integer), profileIds)
		SetupForm(_profileIds.Count())
	End Sub

#End Region

#Region " Methods "

	Private Sub SetupForm(profileCount As Integer)
		Dim fsu As New FormSetUp
		fsu.ApplyDefaults(Me)

		lblStarting.Visible = False
		lblPrompt.Text = String.Format(Prompt_Format, profileCount, If(profileCount = 1, "", "s"))

		ddMembershipLevel.DataSource = _membershipLevelDdSource
		ddMembershipLevel.DisplayMember = "Name"
		ddMembershipLevel.ValueMember = "MembershipLevelId"

		tbNotificationEmail.Text = WC_ApplicationManager.ApplicationInstance.WC_Email

		GetMembershipLevels()

		SetupFormErrorProviders()

	End Sub


	Private Sub GetMembershipLevels()
		Dim membershipLevelSr As WC_SearchResult(Of IEnumerable(Of WC_MembershipLevel))

		Using wc As New WebAPIClient

			membershipLevelSr = wc.MembershipLevels.Get(New WC_Search With {.PageSize = 0, .PageNumber = 0})

			' A missing response or result gives an empty list, so the dropdown then holds only
			' the placeholder.
			If membershipLevelSr IsNot Nothing AndAlso membershipLevelSr.Result IsNot Nothing Then
				_membershipLevels = membershipLevelSr.Result.ToList
			Else
				_membershipLevels = New List(Of WC_MembershipLevel)
			End If

		End Using

		If _membershipLevels IsNot Nothing Then
			_membershipLevelDdSource.Clear()
			' The placeholder sits at index 0 with id 0, and ValidateForm rejects index 0, so it
			' can never be submitted.
			_membershipLevelDdSource.Add(New WC_MembershipLevel() With {.MembershipLevelId = 0, .Name = "-- Select One --"})
			For Each ml As WC_MembershipLevel In _membershipLevels
				_membershipLevelDdSource.Add(ml)
			Next
		End If

	End Sub

	Private Sub SetupFormErrorProviders()

		mobj_ErrorProvider.SetIconAlignment(ddMembershipLevel, ErrorIconAlignment.MiddleRight)
		mobj_ErrorProvider.SetIconPadding(ddMembershipLevel, 2)

		mobj_ErrorProvider.SetIconAlignment(tbNotificationEmail, ErrorIconAlignment.MiddleRight)
		mobj_ErrorProvider.SetIconPadding(tbNotificationEmail, 2)

		mobj_ErrorProvider.BlinkRate = 1000
		mobj_ErrorProvider.BlinkStyle = ErrorBlinkStyle.NeverBlink

	End Sub

	Private Function ValidateForm() As Boolean
		Dim rtn As Boolean = True

		' Index 0 is the placeholder and -1 means nothing selected; both fail validation.
		If ddMembershipLevel.SelectedIndex <= 0 Then
			mobj_ErrorProvider.SetError(ddMembershipLevel, "Membership level is required")
			rtn = False
		Else
			mobj_ErrorProvider.SetError(ddMembershipLevel, "")
		End If

		' Only requires non-blank text containing "@", so "a@b" passes.
		If String.IsNullOrWhiteSpace(tbNotificationEmail.Text) OrElse Not tbNotificationEmail.Text.Contains("@") Then
			mobj_ErrorProvider.SetError(tbNotificationEmail, "Please fill in a valid notification email address")
			rtn = False
		Else
			mobj_ErrorProvider.SetError(tbNotificationEmail, "")
		End If

		Return rtn

	End Function

	Private Function BeginAssignMembershipLevels() As Boolean
		Dim _rtn As Boolean = False

		Cursor = Cursors.WaitCursor
		ddMembershipLevel.Enabled = False
		tbNotificationEmail.Enabled = False
		btnCancel.Enabled = False
		btnContinue.Enabled = False
		lblStarting.Visible = True
		Me.Invalidate()

		' SelectedValue is the MembershipLevelId, because of the ValueMember set in SetupForm.
		SelectedMembershipLevelId = ddMembershipLevel.SelectedValue

		Dim ml_tmp = SelectedMembershipLevelId
		Dim emailAddr As New List(Of String) From {tbNotificationEmail.Text}

		Dim wc As New WebAPIClient

		Try
			' Runs synchronously on the UI thread; any exception is shown as a warning and the
			' method returns False.
			wc.MembershipLevels.AssignToProfiles(ml_tmp, _profileIds, emailAddr)
			MessageBox.Show($"The assignment process has started.{vbNewLine}{vbNewLine}{tbNotificationEmail.Text} will receive an email when the process has completed.", "Assignment Process Started", MessageBoxButtons.OK, MessageBoxIcon.Information)
			_rtn = True
		Catch ex As Exception
			MessageBox.Show(ex.Message, "Exception", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		Finally
			' Runs after both success and failure, so the controls are re-enabled and the form can
			' be used again.
			Cursor = Cursors.Default
			ddMembershipLevel.Enabled = True
			tbNotificationEmail.Enabled = True
			btnCancel.Enabled = True
			btnContinue.Enabled = True
			lblStarting.Visible = False
		End Try

		Return _rtn

	End Function

#End Region

#Region " Control Event Handlers "

	Private Sub btnContinue_Click(sender As Object, e As EventArgs) _
	 Handles btnContinue.Click
		If Not ValidateForm() Then Exit Sub
		' On failure DialogResult is left unchanged, so the form stays open for another attempt.
		If BeginAssignMembershipLevels() Then
			Me.DialogResult = DialogResult.Yes
		End If

	End Sub

#End Region

End Class
