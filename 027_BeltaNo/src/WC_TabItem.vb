' Telerik tab item that applies the user's role access once, on its first Loaded event, and then
' raises LoadedInitally. A flag keeps later Loaded events from repeating either step.
Imports BelreNo
Imports System.ComponentModel
Imports Telerik.Windows.Controls

Public Class WC_TabItem : Inherits RadTabItem
    Private mbol_InitalLoadComplete As Boolean = False
    Private mobj_SecurityElement As WC_SecurityElement.WC_SecurityElementName = WC_SecurityElement.WC_SecurityElementName.None

    ''' <summary>
    ''' Raised once, right after SetSecurity has run on the first load outside the designer; it
    ''' passes on the Loaded sender and arguments.
    ''' </summary>
    Public Event LoadedInitally(sender As Object, e As Windows.RoutedEventArgs)

    Public Property SecurityElement As WC_SecurityElement.WC_SecurityElementName
        Get
            Return mobj_SecurityElement
        End Get
        Set(value As WC_SecurityElement.WC_SecurityElementName)
            mobj_SecurityElement = value
        End Set
    End Property

    Public Property InitalLoadComplete As Boolean
        Get
            Return mbol_InitalLoadComplete
        End Get
        Set(value As Boolean)
            mbol_InitalLoadComplete = value
        End Set
    End Property

    ''' <summary>
    ''' Loaded can fire again each time the tab re-enters the visual tree, which is why
    ''' InitalLoadComplete is checked.
    ''' </summary>
    Sub Me_Load(sender As Object, e As Windows.RoutedEventArgs) Handles MyBase.Loaded ' needed for the Win_ReportGenerator to add tab programatically and still want to execute security.
        If (DesignerProperties.GetIsInDesignMode(Me) = True) Then  ' needs to be checked so tht it dosent cause the designer not to show the control on the UI.
            Exit Sub
        End If

        ' InitalLoadComplete is public. Setting it True beforehand suppresses both security and
        ' the event, and resetting it to False makes the next Loaded run them again.
        If InitalLoadComplete = True Then Exit Sub

        SetSecurity()
        InitalLoadComplete = True
        RaiseEvent LoadedInitally(sender, e)
    End Sub

    ''' <summary>
    ''' Has no design-mode check of its own, unlike Me_Load.
    ''' </summary>
    Public Sub SetSecurity()
        If (SecurityElement <> WC_SecurityElement.WC_SecurityElementName.None) Then
            Dim lint_AccessLevel As WC_UserSecurityElement.WC_SecurityElementAccessLevel

            lint_AccessLevel = WC_WPFApplicationHelper.SecurityManager.GetUserAccessType(SecurityElement, ApplicationInstance.WC_UserRoleID)
            Select Case lint_AccessLevel
                Case WC_UserSecurityElement.WC_SecurityElementAccessLevel.FullAccess
                    Me.IsEnabled = True
                    Me.Visibility = Windows.Visibility.Visible
                Case WC_UserSecurityElement.WC_SecurityElementAccessLevel.ReadOnlyAccess
                    ' Unlike the menu controls, read-only access disables the tab rather than
                    ' enabling it.
                    Me.IsEnabled = False
                Case WC_UserSecurityElement.WC_SecurityElementAccessLevel.NoAccess
                    Me.Visibility = Windows.Visibility.Collapsed
            End Select
        End If
    End Sub

End Class
