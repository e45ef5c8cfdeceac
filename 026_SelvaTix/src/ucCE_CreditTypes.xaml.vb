Imports System.Windows.Controls.Primitives
Imports WelviNo
Imports ElsaRo
Imports BeltaNo

''' <summary>
''' Screen for continuing-education credit types. Every handler casts DataContext to
''' WC_CE_CreditTypesViewModel, so this control only works when that view model is set as its
''' DataContext; any other type makes the cast throw.
''' </summary>
Public Class ucCE_CreditTypes

#Region " Constructors "

    '**************************************************************************************************
    '* Name:           Sub New
    '* Type:           Sub
    '* Access:         Public
    '* Purpose:        Setup form controls and objects
    '**************************************************************************************************
    Public Sub New()

        Me.InitializeComponent()

    End Sub

#End Region

#Region " Event procedures "

    '**************************************************************************************************
    '* Name:           btnNew_Click
    '* Type:           Sub
    '* Access:         Private
    '* Arguments:      sender (object), e (RoutedEventArgs)
    '* Purpose:        Add the new button from the about form.
    '****************************************************************************************************
    Private Sub btnNew_Click(sender As Object, e As RoutedEventArgs) Handles btnNew.Click
        ' New has no confirmation step and goes straight to the view model.
        DirectCast(DataContext, WC_CE_CreditTypesViewModel).NewCommandMethod()

    End Sub

    '**************************************************************************************************
    '* Name: btnSave_Click
    '* Type: Sub
    '* Access: Private
    '* Arguments: sender (object), (RoutedEventArgs)
    '* Purpose: Save the CE_Credit Type information
    '**************************************************************************************************
    Private Sub btnSave_Click(sender As Object, e As RoutedEventArgs) Handles btnSave.Click

        ' Only a Yes answer saves. Any other answer leaves the edits in place, unsaved.
        If WC_WPFDisplayMessage.DisplayYesNoQuestion("Are you sure you want to save your changes?", Nothing) = MessageBoxResult.Yes Then
            DirectCast(DataContext, WC_CE_CreditTypesViewModel).SaveCommandMethod()
        End If

    End Sub

    '**************************************************************************************************
    '* Name: imgHelp_MouseDown
    '* Type: Sub
    '* Access: Private
    '* Arguments: sender (object), e (MouseEventArgs)
    '* Purpose: Call the help website
    '**************************************************************************************************
    Private Sub imgHelp_MouseDown(sender As Object, e As System.Windows.Input.MouseEventArgs) Handles imgHelp.MouseDown
        ' Look up Help Message
        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser("http://support.example/default.asp?id=1225&Lang=1&SID= ")
    End Sub

#Region " Data actions "

    '**************************************************************************************************
    '* Name: dgDataActions_ExecuteAction
    '* Type: Sub
    '* Access: Private
    '* Arguments: sender (object), e (RoutedEventArgs)
    '* Purpose: Select the action to execute after what is selected
    '**************************************************************************************************
    Private Sub dgDataActions_ExecuteAction(sender As Object, e As RoutedEventArgs) Handles dgDataActions.ExecuteAction
        ' Index 1 is the only action handled. Every other index does nothing.
        Select Case dgDataActions.SelectedActionItemIndex

            Case 1 'Delete

                If WC_WPFDisplayMessage.DisplayYesNoQuestion("Are you sure you want to delete the selected CEUs?", Nothing) = MessageBoxResult.Yes Then
                    Dim objViewModel As WC_CE_CreditTypesViewModel = DirectCast(DataContext, WC_CE_CreditTypesViewModel)
                    ' The checked rows are gathered into a separate list first, so the loop over
                    ' the view has finished before DeleteCommandMethod runs. If nothing is
                    ' checked, the list is empty and is still passed on.
                    Dim lstSelectedItems As New Generic.List(Of WC_CE_CreditType)

                    For Each objTempCoreObject As WC_CE_CreditType In objViewModel.CE_CreditTypeCollectionView
                        If DirectCast(objTempCoreObject, WC_CE_CreditType).ObjectIsSelected Then
                            lstSelectedItems.Add(objTempCoreObject)
                        End If
                    Next

                    ' Delete Selected items
                    objViewModel.DeleteCommandMethod(lstSelectedItems)

                End If

        End Select
    End Sub

    '**************************************************************************************************
    '* Name: chkSelect_Click
    '* Type: Sub
    '* Access: Private
    '* Arguments: sender (object), e (RoutedEventArgs)
    '* Purpose: Select the clicked checkbox and select its row
    '**************************************************************************************************
    Private Sub chkSelect_Click(sender As Object, e As RoutedEventArgs)
        ' Get to current underlying data object
        Dim objBoundObject As Object
        ' This is wired to Checked, so only checking a box moves the row selection. Unchecking
        ' does not.
        objBoundObject = DirectCast(sender, WC_CheckBox).DataContext

        ' Select the whole row in the list
        dgData.SelectedItem = objBoundObject
    End Sub

#End Region

#End Region

End Class
