''' <summary>
''' Shows a label and an icon that marks a profile as organizational or individual, with member
''' icons tinted by a chosen colour. Text writes straight to lblText, while Member, OrgInd and
''' SelectedIconColor all feed ResetIndicatorIcon, which picks the picIndicator image from project
''' resources. Member and OrgInd redraw only when their value actually changes, while
''' SelectedIconColor redraws on every set.
''' </summary>
Public Class ucOrgIndMemberIndicator
    Private _text As String = ""
    Private _member As Boolean = False
    Private _orgInd As Boolean = False
    ''' <summary>
    ''' Red has no tinted resource, so it reaches the Case Else branches and gives the plain member
    ''' icons.
    ''' </summary>
    Private _selectedIconColor As IconColor = IconColor.Red

    Public Enum IconColor
        Blue
        Green
        Purple
        Red
        Yellow
    End Enum

    Public Property Text() As String
        Get
            Return _text
        End Get
        Set(value As String)
            _text = value
            ' A Nothing value is kept in _text but shown as an empty label, so the getter can
            ' return Nothing while the label never does.
            Me.lblText.Text = If(_text Is Nothing, "", _text)
        End Set
    End Property

    Public Property Member() As Boolean
        Get
            Return _member
        End Get
        Set(value As Boolean)
            Dim bol As Boolean = _member
            _member = value
            ' Comparing old and new values skips reloading the image when the same value is set
            ' again. Both flags start False, so the picture box keeps its initial image until a
            ' flag or the colour changes.
            If Not (bol = _member) Then Me.ResetIndicatorIcon()
        End Set
    End Property

    Public Property OrgInd() As Boolean
        Get
            Return _orgInd
        End Get
        Set(value As Boolean)
            Dim bol As Boolean = _orgInd
            _orgInd = value
            If Not (bol = _orgInd) Then Me.ResetIndicatorIcon()
        End Set
    End Property

    Public Property SelectedIconColor As IconColor
        Get
            Return _selectedIconColor
        End Get
        Set(value As IconColor)
            _selectedIconColor = value
            ' Redraws even when the colour is unchanged, unlike the two flag setters.
            Me.ResetIndicatorIcon()
        End Set
    End Property

    ''' <summary>
    ''' OrgInd chooses between organizational and individual icons, and Member chooses between
    ''' member and plain profile icons. Colour applies only to members. For example, OrgInd True,
    ''' Member True and Green give iconOrganizationalMember_green, while OrgInd False and Member
    ''' False ignore the colour and give iconIndividualProfile.
    ''' </summary>
    Private Sub ResetIndicatorIcon()
        If _orgInd Then
            If _member Then
                Select Case _selectedIconColor
                    Case IconColor.Blue
                        Me.picIndicator.Image = My.Resources.iconOrganizationalMember_blue
                    Case IconColor.Green
                        Me.picIndicator.Image = My.Resources.iconOrganizationalMember_green
                    Case IconColor.Purple
                        Me.picIndicator.Image = My.Resources.iconOrganizationalMember_purple
                    Case IconColor.Yellow
                        Me.picIndicator.Image = My.Resources.iconOrganizationalMember_yellow
                    ' Reached for Red, the default colour, which gives the untinted organizational
                    ' member icon.
                    Case Else
                        Me.picIndicator.Image = My.Resources.iconOrganizationalMember
                End Select

            Else
                Me.picIndicator.Image = My.Resources.iconOrganizationalProfile
            End If
        Else
            If _member Then
                Select Case _selectedIconColor
                    Case IconColor.Blue
                        Me.picIndicator.Image = My.Resources.iconIndividualMember_blue
                    Case IconColor.Green
                        Me.picIndicator.Image = My.Resources.iconIndividualMember_green
                    Case IconColor.Purple
                        Me.picIndicator.Image = My.Resources.iconIndividualMember_purple
                    Case IconColor.Yellow
                        Me.picIndicator.Image = My.Resources.iconIndividualMember_yellow
                    ' Reached for Red, which gives the untinted individual member icon.
                    Case Else
                        Me.picIndicator.Image = My.Resources.iconIndividualMember
                End Select
            Else
                Me.picIndicator.Image = My.Resources.iconIndividualProfile
            End If
        End If
    End Sub

End Class
