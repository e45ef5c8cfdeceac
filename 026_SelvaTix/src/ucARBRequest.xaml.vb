' A WPF user control, hosted in a WC_DialogWindow, collects a requester's name, email and phone
' number and emails them as an activation request. On its first load it shows the organization
' name from the shared association info. On submit it checks that all four text fields are filled
' in. It then builds the message body from those fields and that label, sends it, and closes the
' parent dialog with a true result.
Imports System.Windows
Imports System.Windows.Controls
Imports BeltaNo
Imports WelviNo
Imports BelreNo

Public Class ucARBRequest
    Inherits WC_UserControl

    Public Enum ucDialog_ScrollableMessageButtonType
        OK = 0
    End Enum

    ''' <summary>
    ''' Defaults to OK, which is the enum's only member.
    ''' </summary>
    Private mobj_ButtonType As ucARBRequest.ucDialog_ScrollableMessageButtonType = ucARBRequest.ucDialog_ScrollableMessageButtonType.OK

    Public Property ButtonType() As ucARBRequest.ucDialog_ScrollableMessageButtonType
        Get
            Return mobj_ButtonType
        End Get
        Set(ByVal Value As ucARBRequest.ucDialog_ScrollableMessageButtonType)
            mobj_ButtonType = Value
        End Set
    End Property

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Runs on the control's first load, so the label is filled before Submit can be pressed; the
    ''' submit body reads this label back.
    ''' </summary>
    Private Sub WC_UserControl_LoadedInitally(sender As Object, e As RoutedEventArgs) Handles Me.LoadedInitally

        Dim obj_association As New WC_AssociationInfo

        obj_association = WC_WPFCommonDataManager.AssociationInfoManager.GetAssociationInfo()

        lblAssociation.Content = obj_association.OrgName

    End Sub

    Private Sub cmdSubmit_Click(sender As Object, e As RoutedEventArgs) Handles cmdSubmit.Click

        ' Whitespace-only entries count as blank, so a field holding only spaces fails the check.
        If txtEmailAddress.Text.Trim() <> "" And txtFirstName.Text.Trim() <> "" And txtLastName.Text.Trim() <> "" And txtPhoneNumber.Text.Trim() <> "" Then

            Dim str_body As String = ""

            str_body = "Association: " & lblAssociation.Content.ToString().Trim() & vbNewLine & vbNewLine
            str_body = str_body & "First Name: " & txtFirstName.Text.Trim() & vbNewLine & vbNewLine
            str_body = str_body & "Last Name: " & txtLastName.Text.Trim() & vbNewLine & vbNewLine
            str_body = str_body & "Email Address: " & txtEmailAddress.Text.Trim() & vbNewLine & vbNewLine
            str_body = str_body & "Phone Number: " & txtPhoneNumber.Text.Trim()

            Dim obj_email As New WC_EmailUtilities
            ' Passes the requester's trimmed email and first-plus-last name alongside the fixed
            ' desk details, followed by the subject and the built body.
            obj_email.SendEmail("arb-requests@vendor.example", "ARB Activation Desk", txtEmailAddress.Text.Trim(), txtFirstName.Text.Trim() & " " & txtLastName.Text.Trim(), "ARB Activation", str_body, False, "", "", "", "")

            ' This cast expects the control's direct parent to be a WC_DialogWindow; a True result
            ' tells the caller the request was sent.
            CType(Me.Parent, WC_DialogWindow).DialogResult = True
            CType(Me.Parent, WC_DialogWindow).Close()

        Else

            ' Nothing is sent and the dialog stays open, so the user can fill in the missing
            ' fields.
            WC_WPFDisplayMessage.DisplayInformationMessage("Please complete all fields.", Nothing)

        End If

    End Sub

End Class
