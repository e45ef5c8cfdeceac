' Backs a WPF panel for reviewing pending event sign-ups, whose data context must be a
' WC_EventSignUpsHTViewModel that every handler casts to. The panel can accept, delete or re-type
' the selected sign-ups and link the current sign-up to a profile. The grid action menu is filled
' at load with one entry per payment type plus a delete entry, and ExecuteAction tells them apart
' by their display text. Accepting runs each selected sign-up through the view model's profile,
' payment-type and accounting checks before Submit. Selection changes and unloading save the
' current sign-up through WC_EventSignUpsHTManager.
Option Explicit On
Option Strict On
Imports BeltaNo
Imports ElsaRo
Imports Belbenix_Server
Imports BelreNo
Imports WelviNo
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Windows.Media.Animation
Imports SelvaTix.WC_WPFCommands
Imports SelvaTix.WC_WPFDisplayMessage
Imports System.ComponentModel
Imports System.Drawing.Imaging

Public Class ucEventPendingRegistrations
    Inherits WC_UserControl

#Region "Constructors"

    ''' <summary>
    ''' Base construction runs before InitializeComponent so the inherited control is set up before
    ''' the XAML elements are created.
    ''' </summary>
    Public Sub New()
        MyBase.New
        InitializeComponent()
    End Sub

#End Region

#Region "Loaded Event"

    Private Sub Loaded_Initially(Sender As Object, e As RoutedEventArgs) Handles MyBase.LoadedInitally

        ' Item 0 of ddProfileAction is a label entry rather than an action, so its text is set to
        ' match whether a profile ID is assigned.
        Me.UpdateUIForAnnonProfileID()

        If Me.txtProfileID.Text = "0" Then
            CType(Me.ddProfileAction.Items.GetItemAt(0), ComboBoxItem).Content = "Choose a profile..."
        Else
            CType(Me.ddProfileAction.Items.GetItemAt(0), ComboBoxItem).Content = "Change profile..."
        End If

        Dim mvw As WC_EventSignUpsHTViewModel = CType(Me.DataContext, WC_EventSignUpsHTViewModel)
        Dim ddp As WC_ListViewAction

        ' Adds one action per payment type and stores the PaymentTypeID in Value, because the Set
        ' Payment Type branch reads the ID back from there.
        For Each pt As WC_PaymentTypes In mvw.PaymentTypesCollectionView
            Dim ddp2 As New WC_ListViewAction

            ddp2.DisplayText = "Set Payment Type for Selected Sign Ups to " & pt.PaymentType
            ddp2.Value = pt.PaymentTypeID
            Me.dgDataActions.ActionItems.Add(ddp2)
        Next

        ' The delete action carries Value 0 and is recognised by its text, not by its value.
        ddp = New WC_ListViewAction
        ddp.DisplayText = "Delete Selected Sign Ups"
        ddp.Value = 0
        Me.dgDataActions.ActionItems.Add(ddp)

    End Sub

    Private Sub dgDataActions_ExecuteAction(sender As Object, e As RoutedEventArgs) Handles dgDataActions.ExecuteAction


        ' Select Case True runs the first branch whose text test is true, and the Delete test
        ' comes first.
        Select Case True
            Case Me.dgDataActions.SelectedActionItem.DisplayText.Contains("Delete")
                Dim msgboxresult As Windows.MessageBoxResult
                msgboxresult = WC_WPFDisplayMessage.DisplayYesNoQuestion("Are you sure you want to delete the selected Pending Event Sign Ups?", Nothing)
                If msgboxresult = Windows.MessageBoxResult.Yes Then
                    Dim mvw As WC_EventSignUpsHTViewModel = CType(Me.DataContext, WC_EventSignUpsHTViewModel)
                    Dim selectedSignups As New List(Of WC_EventSignUpHTViewModel)
                    Dim selectedSignupsToRefund As New List(Of WC_EventSignUpHTViewModel)

                    Dim mgr As New BelreNo.WC_EventSignUpsHTManager

                    ' Sign-ups whose stored card number contains "ccid_" go through a card refund
                    ' before deletion; the others are deleted directly.
                    For Each s As WC_EventSignUpHTViewModel In mvw.EventSignUpHTCollectionView
                        If s.IsSelected Then
                            If s.EventSignUpsHT.CC_CardNumber.Contains("ccid_") Then
                                selectedSignupsToRefund.Add(s)
                            Else
                                selectedSignups.Add(s)
                            End If
                        End If
                    Next

                    ' Refunds_RefundCCPayments returns lists of sign-up IDs. Only refunded
                    ' sign-ups whose ID appears in those lists join the delete list, so a sign-up
                    ' left out of the returned lists is kept.
                    If selectedSignupsToRefund.Count > 0 Then
                        Dim arlOfReturnValueArrays As New List(Of ArrayList)
                        arlOfReturnValueArrays = WC_WPFCommands.Refunds_RefundCCPayments(selectedSignupsToRefund)

                        For Each values As ArrayList In arlOfReturnValueArrays
                            For Each v As Integer In values
                                For Each s As WC_EventSignUpHTViewModel In selectedSignupsToRefund
                                    If v = s.EventSignUpsHT.EventSignUpID Then
                                        selectedSignups.Add(s)
                                    End If
                                Next
                            Next
                        Next
                    End If

                    If selectedSignups.Count > 0 Then
                        mvw.DeleteCommandMethod(selectedSignups)
                    End If

                    ' This confirmation shows after any Yes answer, even when nothing ended up in
                    ' the delete list.
                    WC_WPFDisplayMessage.DisplayInformationMessage("Pending Event Sign Up(s) Deleted", "Message")
                End If
            ' Payment-type changes are only marked with IsChanged here and are not saved in this
            ' branch.
            Case Me.dgDataActions.SelectedActionItem.DisplayText.Contains("Set Payment Type")
                Dim mvw = CType(Me.DataContext, WC_EventSignUpsHTViewModel)
                For Each vm As WC_EventSignUpHTViewModel In mvw.EventSignUpHTCollectionView
                    If vm.IsSelected Then
                        vm.EventSignUpsHT.PaymentTypeID = CInt(Me.dgDataActions.SelectedActionItem.Value)
                        ' The prefix "Set Payment Type for Selected Sign Ups to " is 42 characters
                        ' long, so Substring(42) returns the type name; for example, "...to Cash"
                        ' gives "Cash".
                        vm.EventSignUpsHT.PaymentTypeName = Me.dgDataActions.SelectedActionItem.DisplayText.Substring(42)
                        vm.IsChanged = True
                    End If
                Next
        End Select

    End Sub

#End Region

#Region "Events"

#Region "Data Grid"

    Private Sub btnSubmit_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnSubmit.Click

        Dim mvw As WC_EventSignUpsHTViewModel = CType(Me.DataContext, WC_EventSignUpsHTViewModel)

        ' Confirmation is asked only if at least one sign-up is selected, which also keeps
        ' totalCount at 1 or more in ProcessPendingRegistrations.
        If mvw.EventSignUpHTCollectionView.Cast(Of WC_EventSignUpHTViewModel).Any(Function(i) i.IsSelected) Then
            Dim rs As Windows.MessageBoxResult
            rs = WC_WPFDisplayMessage.DisplayYesNoQuestion("Are you sure you want to accept these sign ups?", Nothing)

            If rs = Windows.MessageBoxResult.Yes Then
                Dim ids As New List(Of Integer)

                ids = Me.ProcessPendingRegistrations()

                ' When the view has no sign-ups left after processing, the host window is closed.
                ' The cast needs the control's Parent to be a Window.
                If mvw.EventSignUpHTCollectionView.Count = 0 Then
                    Dim win As Window = CType(Me.Parent, Window)
                    win.Close()
                End If

            End If
        Else
            WC_WPFDisplayMessage.DisplayInformationMessage("No sign ups are selected.", "Information")
        End If
    End Sub

    ''' <summary>
    ''' The three checks run in order for each selected sign-up. A missing profile or payment type
    ''' shows a notice and moves on to the next one, but an accounting package mismatch throws,
    ''' which ends the loop at that sign-up. Sign-ups already submitted stay submitted.
    ''' </summary>
    Private Function ProcessPendingRegistrations() As List(Of Integer)

        Dim ids As New List(Of Integer)

        'set the cursor to be a hour glass
        Mouse.OverrideCursor = Cursors.Wait

        Try

            Dim mvw As WC_EventSignUpsHTViewModel = CType(Me.DataContext, WC_EventSignUpsHTViewModel)

            'get the checked instances

            Dim selectedSignups As New List(Of WC_EventSignUpHTViewModel)

            ' The selection is copied into its own list before any Submit runs, so the loop goes
            ' over a fixed list.
            For Each s As WC_EventSignUpHTViewModel In mvw.EventSignUpHTCollectionView
                If s.IsSelected Then
                    selectedSignups.Add(s)
                End If
            Next

            Dim totalCount As Integer
            totalCount = selectedSignups.Count

            Me.prgProgressBar.Visibility = Windows.Visibility.Visible
            Me.prgProgressBar.IsIndeterminate = True
            Me.prgProgressBar.Value = 0

            ' DoEvents lets the window paint the visible progress bar and wait cursor before the
            ' long loop starts.
            SelvaTix.WC_WPFApplicationHelper.DoEvents()
            SelvaTix.WC_WPFApplicationHelper.ShowStatusProgressDefinitive(totalCount)

            Dim CurrentCount As Integer = 0

            For Each s As WC_EventSignUpHTViewModel In selectedSignups

                If mvw.VerifyProfileID(s) Then

                    If mvw.VerifyPaymentTypeID(s) Then

                        If mvw.VerifyAccountingPackageMatch(s) Then
                            mvw.Submit(s)
                        Else
                            Throw New Exception("The proposed Payment Type for '" & s.EventSignUpsHT.FullName & "' is not associated with the same Accounting Package as the Event Item's Revenue Item.")
                        End If
                    Else
                        WC_WPFDisplayMessage.DisplayInformationMessage("The selected event sign up '" & s.EventSignUpsHT.FullName & "' does not have a required payment type assigned to it.  Please review your selected records and make sure the sign ups with payments have a payment type assigned.", "Notice!")
                    End If
                Else
                    WC_WPFDisplayMessage.DisplayInformationMessage("The selected event sign up '" & s.EventSignUpsHT.FullName & "' does not have a profile assigned to it.  Please review your selected records and make sure that your sign ups have a profile assigned.", "Notice!")
                End If

                CurrentCount = CurrentCount + 1
                If Me.prgProgressBar.IsIndeterminate Then Me.prgProgressBar.IsIndeterminate = False
                ' VB's / operator divides as floating point, so for 4 selected sign-ups the bar
                ' moves 25, 50, 75, 100.
                Me.prgProgressBar.Value = CurrentCount / totalCount * 100
                SelvaTix.WC_WPFApplicationHelper.ShowStatusProgressBarDefinitiveReportProgress(CurrentCount)
                SelvaTix.WC_WPFApplicationHelper.DoEvents()

            Next

            ' The batch number is cleared only when the loop finishes without an exception.
            mvw.InvoiceBatchNumber = ""
        Catch ex As Exception
            WC_WPFDisplayMessage.DisplayErrorMessage(ex, "")
        End Try

        ' These steps come after the Try block, so the status bar, progress bar and cursor are
        ' reset whether or not a sign-up threw.
        SelvaTix.WC_WPFApplicationHelper.StopStatusProgressBar()
        Me.prgProgressBar.Visibility = Windows.Visibility.Collapsed
        Mouse.OverrideCursor = Cursors.Arrow
        Return ids
    End Function

    Private Sub BW1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)

    End Sub

    Private Sub BW1_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs)
    End Sub

    ''' <summary>
    ''' On success, takes the selected event item from the returned view model and makes a fresh
    ''' view model for that single event the new data context, so the list reloads from storage.
    ''' </summary>
    Private Sub BW1_Completed(sender As Object, e As RunWorkerCompletedEventArgs)
        WC_WPFApplicationHelper.StopStatusProgressBar()
        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
        Else
            Dim mvw As WC_EventSignUpsHTViewModel = CType(e.Result, WC_EventSignUpsHTViewModel)

            Dim lstEventItemIDs As New List(Of Integer)
            lstEventItemIDs.Add(mvw.SelectedEventItem)

            Dim mvw2 As New WC_EventSignUpsHTViewModel(lstEventItemIDs, False)

            Me.DataContext = mvw2
            WC_WPFDisplayMessage.DisplayInformationMessage("All submitted pending event registrations have been processed.", "Information")
        End If
    End Sub

#End Region

#End Region

    Private Sub dgData_SelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles lvData.SelectionChanged
        ' The details panel follows the collection view's CurrentItem, not the row that raised the
        ' event.
        Dim mvw As WC_EventSignUpHTViewModel = CType(CType(Me.DataContext, WC_EventSignUpsHTViewModel).EventSignUpHTCollectionView.CurrentItem, WC_EventSignUpHTViewModel)

        If mvw IsNot Nothing Then
            mvw.HasBeenViewed = True

            'manage showing/hiding the credit card name row
            Me.UpdateUIForAnnonProfileID()

            ' Hidden, unlike Collapsed, keeps the card type row's space, so the layout does not
            ' shift between sign-ups.
            If mvw.EventSignUpsHT.CC_TypeOfCard.Trim <> "" Then
                Me.lblCreditCardType.Visibility = Visibility.Visible
                Me.txtCreditCardType.Visibility = Visibility.Visible
            Else
                Me.lblCreditCardType.Visibility = Visibility.Hidden
                Me.txtCreditCardType.Visibility = Visibility.Hidden
            End If

            ' Each time the selection changes, the current sign-up is written back, which also
            ' saves the HasBeenViewed flag set above.
            Dim mgr As New WC_EventSignUpsHTManager
            mgr.Update(mvw.EventSignUpsHT, Nothing, Nothing)

            If Me.txtProfileID.Text = "0" Then
                CType(Me.ddProfileAction.Items.GetItemAt(0), ComboBoxItem).Content = "Choose a profile..."
            Else
                CType(Me.ddProfileAction.Items.GetItemAt(0), ComboBoxItem).Content = "Change profile..."
            End If

        End If

    End Sub

    Private Sub chkSelectAll_Checked(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles chkSelectAll.Checked
        Dim selectedItem = New ListViewItem
        Dim mvw As WC_EventSignUpsHTViewModel = CType(Me.DataContext, WC_EventSignUpsHTViewModel)
        Dim esvm As New WC_EventSignUpHTViewModel(0, 0)


        ' The loop assigns each item to esvm in turn, so the instance made with (0, 0) is replaced
        ' on the first pass.
        For Each esvm In mvw.EventSignUpHTCollectionView
            esvm.IsSelected = True
        Next

    End Sub

    Private Sub chkSelectAll_Unchecked(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles chkSelectAll.Unchecked
        Dim mvw As WC_EventSignUpsHTViewModel = CType(Me.DataContext, WC_EventSignUpsHTViewModel)
        Dim esvm As New WC_EventSignUpHTViewModel(0, 0)


        For Each esvm In mvw.EventSignUpHTCollectionView
            esvm.IsSelected = False
        Next
    End Sub

    ''' <summary>
    ''' Asks the view model whether a system anonymous profile exists, and converts the profile ID
    ''' text only after IsOnlyNumericCharacters accepts it, so CInt never sees non-digit text.
    ''' </summary>
    Private Sub UpdateUIForAnnonProfileID()


        Dim mvw As WC_EventSignUpsHTViewModel = CType(Me.DataContext, WC_EventSignUpsHTViewModel)

        Dim annProfID = mvw.HasSystemAnonymousProfileID()

        If BelreNo.WC_TextUtilities.IsOnlyNumericCharacters(Me.txtProfileID.Text) Then

            Dim profID As Integer = CInt(Me.txtProfileID.Text)

        End If

    End Sub

    ''' <summary>
    ''' Opens the help article for accepting sign-ups in the user's default browser.
    ''' </summary>
    Private Sub imgHelp_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles imgHelp.MouseDown
        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser("http://support.example/default.asp?id=114&SID=&Lang=1#Accept")
    End Sub

    ''' <summary>
    ''' Checking a row's box makes that row current, so the details panel shows the sign-up just
    ''' checked.
    ''' </summary>
    Private Sub chkSelect_Checked(Sender As Object, e As System.Windows.RoutedEventArgs)
        Dim mvw = CType(Me.DataContext, WC_EventSignUpsHTViewModel)
        Dim svm = CType(CType(Sender, WC_CheckBox).DataContext, WC_EventSignUpHTViewModel)

        mvw.EventSignUpHTCollectionView.MoveCurrentTo(svm)


    End Sub

    Private Sub ddProfileAction_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles ddProfileAction.SelectionChanged
        ' Index 0 is the label entry. Index 1 looks up an existing profile, index 2 creates a
        ' profile from the sign-up, and index 3 uses the organization's anonymous profile.
        Select Case Me.ddProfileAction.SelectedIndex
            Case 1
                Dim vm = CType(CType(Me.DataContext, WC_EventSignUpsHTViewModel).EventSignUpHTCollectionView.CurrentItem, WC_EventSignUpHTViewModel)
                Dim profID As Integer = 0
                ' The lookup searches by organization name when one exists, otherwise by "Last,
                ' First" built from the sign-up's names.
                If vm.EventSignUpsHT.OrgName <> "" Then
                    profID = WC_WPFCommands.Profile_LookUpProfileID(vm.EventSignUpsHT.OrgName)
                Else
                    profID = WC_WPFCommands.Profile_LookUpProfileID(vm.EventSignUpsHT.LName & ", " & vm.EventSignUpsHT.FName)
                End If


                ' A result of 0 or less means no profile was chosen, and the sign-up is left as it
                ' was.
                If profID > 0 Then

                    vm.EventSignUpsHT.ProfileID = profID

                    Me.UpdateUIForAnnonProfileID()

                    Dim rst As Windows.MessageBoxResult
                    rst = WC_WPFDisplayMessage.DisplayYesNoQuestion("Would you like to overwrite the Organization Name value with the value from the profile record?", "Question")
                    If rst = Windows.MessageBoxResult.Yes Then
                        Me.txtOrganization.Text = WC_WPFCommands.Profile_GetProfileByProfileID(profID).OrgName
                    End If

                End If
            Case 2
                Dim vm = CType(CType(Me.DataContext, WC_EventSignUpsHTViewModel).EventSignUpHTCollectionView.CurrentItem, WC_EventSignUpHTViewModel)
                Dim newProf As New WC_Profile


                Me.txtProfileID.Text = CStr(WC_WPFCommands.Profile_NewProfileFromEventSignUpHT(vm.EventSignUpsHT))
                Me.UpdateUIForAnnonProfileID()


            Case 3
                Dim vm = CType(Me.DataContext, WC_EventSignUpsHTViewModel)
                If vm.AnonymousProfileID > 0 Then
                    Me.txtProfileID.Text = vm.AnonymousProfileID.ToString
                    Me.UpdateUIForAnnonProfileID()
                Else
                    'make the call to display the message
                    Dim msg As String = "<div>There is no Anonymous Profile set for your organization.  For instructions on how " & _
                        "to set an Anonymous Profile, review the Knowledgebase article <a href='http://support.example/default.asp?id=661&SID=&Lang=1' target='_blank'>here</a>. " & _
                        "&nbsp;Until this setting is configured, sign ups cannot be linked to an Anonymous Profile.</div>"

                    ' The message is placed into the serialized shell with a string Replace rather
                    ' than added to the XElement, because adding the text to the element would
                    ' escape its HTML tags and the link would show as plain text.
                    Dim htmlShell As XElement = <html>
                                                    <style type="text/css">
body{ /*remove margins*/
margin-top: 0;
margin-bottom: 0;
margin-left: 0;
margin-right: 0;
font-family: 'Segoe UI', Verdana;
font-size:11px;
}
</style>
                                                    <head></head>
                                                    <body scroll="no">
                                                                   [[Content]]
                                                               </body>
                                                </html>

                    Dim res As String


                    res = htmlShell.ToString.Replace("[[Content]]", msg)

                    WC_WPFCommands.Dialogs_WebBrowserMessageOK("", res, "Message", 150, 370, "", Nothing)

                End If
        End Select

        ' The label text is refreshed after any action, since each branch may have changed the
        ' profile ID text.
        If Me.txtProfileID.Text = "0" Then
            CType(Me.ddProfileAction.Items.GetItemAt(0), ComboBoxItem).Content = "Choose a profile..."
        Else
            CType(Me.ddProfileAction.Items.GetItemAt(0), ComboBoxItem).Content = "Change profile..."
        End If
        ' Going back to the label entry lets the same action be picked again. It also raises this
        ' handler once more with index 0, which matches no case and only refreshes the label.
        Me.ddProfileAction.SelectedIndex = 0
    End Sub


    Private Sub ddPaymentTypeDetail_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles ddPaymentTypeDetail.SelectionChanged

    End Sub

    Private Sub ucEventPendingRegistrations_Unloaded(sender As Object, e As RoutedEventArgs) Handles Me.Unloaded
        ' When the panel unloads, the sign-up that is still current is saved; other sign-ups were
        ' already saved when the selection moved off them.
        Dim vm = CType(CType(Me.DataContext, WC_EventSignUpsHTViewModel).EventSignUpHTCollectionView.CurrentItem, WC_EventSignUpHTViewModel)

        If vm IsNot Nothing Then
            Dim mgr As New WC_EventSignUpsHTManager
            mgr.Update(vm.EventSignUpsHT, Nothing, Nothing)
        End If

    End Sub

    Private Sub txtProfileID_LostFocus(Sender As Object, e As RoutedEventArgs) Handles txtProfileID.LostFocus
        Dim intProfID As Integer
        Dim rst As Windows.MessageBoxResult

        ' Text that is not an integer, or an ID with no matching profile, resets the box to "0";
        ' for example, "abc" becomes "0". An existing ID keeps its value and offers to copy the
        ' profile's organization name.
        If Int32.TryParse(Me.txtProfileID.Text, intProfID) Then
            If WC_ProfileManager.ProfileIDExists(intProfID) Then
                rst = WC_WPFDisplayMessage.DisplayYesNoQuestion("Would you like to overwrite the Organization Name value with the value from the profile record?", "Question")
                If rst = Windows.MessageBoxResult.Yes Then
                    Me.txtOrganization.Text = WC_WPFCommands.Profile_GetProfileByProfileID(intProfID).OrgName
                End If
            Else
                Me.txtProfileID.Text = "0"
            End If
        Else
            Me.txtProfileID.Text = "0"
        End If
    End Sub

End Class
