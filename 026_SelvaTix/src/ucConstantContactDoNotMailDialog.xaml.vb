' Shows a list of name/value pairs and, on OK, can mark the profiles matching their values as
' do-not-send-email before closing the host dialog with a true result. The list is bound once at
' load, so DoMailAddresses must be set before then. The two check boxes are kept opposite to each
' other on every click.
Imports System.Windows
Imports System.Collections.Generic
Imports System.Windows.Controls.Primitives
Imports System.Windows.Documents
Imports WelviNo
Imports BelreNo


''' <summary>
''' Interaction logic for ucConstantContactDoNotMailDialog.xaml
''' </summary>
Partial Public Class ucConstantContactDoNotMailDialog
    Inherits BeltaNo.WC_UserControl

    Private mlst_DoMailAddresses As New List(Of WelviNo.WC_NameValue)
    Private Sub UserControl_Loaded(sender As Object, e As RoutedEventArgs) Handles MyBase.LoadedInitally
        ' ItemsSource is set once here; replacing DoMailAddresses afterwards does not rebind the
        ' list.
        lstNameValues.ItemsSource = mlst_DoMailAddresses
    End Sub
    Public Property DoMailAddresses As List(Of WelviNo.WC_NameValue)
        Get
            Return mlst_DoMailAddresses
        End Get
        Set(value As List(Of WelviNo.WC_NameValue))
            mlst_DoMailAddresses = value
        End Set
    End Property

    Public Sub New()
        ' This call is required by the Windows Designer.
        InitializeComponent()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As RoutedEventArgs) Handles btnOK.Click
        ' IsChecked is a nullable Boolean, and Nothing counts as unchecked here.
        If chkFlagAsDoNotSend.IsChecked Then
            Dim lst_Emails As New List(Of String)
            For Each objNV As WelviNo.WC_NameValue In Me.mlst_DoMailAddresses
                ' Only each pair's Value is sent to the profile lookup; Name is ignored.
                lst_Emails.Add(objNV.Value)
            Next
            'Do Not send, so set the flag for all of them
            Dim objProfileManager As New WC_ProfileManager
            objProfileManager.UpdateDoNoSendEmail(objProfileManager.GetProfileIDsFromEmailAddresses(lst_Emails, ""))
        End If
        ' The control must be hosted directly in a WC_DialogWindow, or this cast fails.
        Dim objDW As WC_DialogWindow = Me.Parent
        objDW.DialogResult = True
    End Sub

    ''' <summary>
    ''' Despite the name, this handles Click. Each click sets the other box to the opposite state.
    ''' </summary>
    Private Sub chkDoNothing_Checked(sender As Object, e As RoutedEventArgs) Handles chkDoNothing.Click
        If chkDoNothing.IsChecked Then
            chkFlagAsDoNotSend.IsChecked = False
        Else
            chkFlagAsDoNotSend.IsChecked = True

        End If
    End Sub
    Private Sub chkFlagAsDoNotSend_Checked(sender As Object, e As RoutedEventArgs) Handles chkFlagAsDoNotSend.Click
        If chkFlagAsDoNotSend.IsChecked Then
            chkDoNothing.IsChecked = False
        Else
            chkDoNothing.IsChecked = True
        End If
    End Sub
End Class
