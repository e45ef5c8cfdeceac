Imports System.Windows
Imports System.Windows.Controls
Imports BeltaNo

Public Class ucAtlasLiteReports
    Inherits WC_UserControl
    Dim _isLoaded = False

    Private Sub UserControl_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Try
            If _isLoaded = False Then
                '-------------------------------------------------------------------------------------------------------------------------
                'load list box with menu item options...yes, more hacking to leverage the 'MainMenu'

                Dim objMainMenu As New ucMainMenu
                Dim reportSubItems = objMainMenu.GetRevenueReportsParentMenuItem()
                For Each objMenuItem In reportSubItems.Items()
                    If TypeOf (objMenuItem) Is WC_MenuItem_Separator Then
                        Continue For
                    End If

                    'has child menu items, add this as a heading...then process parent and child menu items
                    Dim reportParentMenuItem As WC_MenuItem = objMenuItem
                    If reportParentMenuItem.Items IsNot Nothing AndAlso reportParentMenuItem.Items.Count > 0 Then
                        AddReportHeaderItem(objMenuItem)
                        For Each objChildMenuITem In reportParentMenuItem.Items
                            AddReportItem(objChildMenuITem)
                        Next
                    Else 'is child menu item...process below
                        AddReportItem(objMenuItem)
                    End If

                Next
                _isLoaded = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' add report menu item...recurse particular menu item
    ''' </summary>
    ''' <param name="menuItem"></param>
    Private Sub AddReportItem(menuItem As Object)
        If TypeOf (menuItem) Is WC_MenuItem Then
            Dim reportItemHeader As String = menuItem.Header.ToString
            'hardcoded...not allowing menu items with 'pledge' in its name to be part of this particular group
            If reportItemHeader.ToLower.Contains("pledge") = False Then
                Dim lnkButton As New WC_LinkButton
                lnkButton.Content = reportItemHeader
                lnkButton.Tag = menuItem 'get parent menu item and raise event
                AddHandler lnkButton.Click, AddressOf OnClickHandler
                ReportItemsListView.Items.Add(lnkButton)
            End If
        End If

        If menuItem.Items IsNot Nothing Then
            For Each subItem In menuItem.Items
                AddReportItem(subItem)
            Next
        End If

    End Sub

    ''' <summary>
    ''' header used for child items with the same theme
    ''' </summary>
    ''' <param name="menuItem"></param>
    Private Sub AddReportHeaderItem(menuItem As Object)
        If TypeOf (menuItem) Is WC_MenuItem Then
            Dim reportHeader As String = CType(menuItem, WC_MenuItem).Header.ToString
            'hardcoded...not allowing menu items with 'pledge' in its name to be part of this particular group
            If reportHeader.ToLower.Contains("pledge") = False Then
                Dim lbl As New WC_Label
                lbl.FontWeight = FontWeights.Bold
                lbl.Content = reportHeader
                ReportItemsListView.Items.Add(lbl)
            End If
        End If
    End Sub
    ''' <summary>
    ''' link button handler event that processes off of the owning parent (e.g run) for proper handling
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub OnClickHandler(sender As Object, e As RoutedEventArgs)
        If TypeOf sender Is WC_LinkButton Then
            CType(CType(sender, WC_LinkButton).Tag, WC_MenuItem).RaiseEvent(New RoutedEventArgs(MenuItem.ClickEvent))
        End If
    End Sub

    Private Sub CustomReports_Click(sender As Object, e As RoutedEventArgs) Handles lnkCustomReports.Click
        Try
            WC_WPFCommands.Report_ViewCustomReport()
        Catch ex As Exception
            WC_WPFDisplayMessage.DisplayErrorMessage(ex, "")
        End Try
    End Sub

    Private Sub lnkDataQueryTool_Click(sender As Object, e As RoutedEventArgs) Handles lnkDataQueryTool.Click
        Try
            WC_WPFCommands.Report_DataQueryTool2()
        Catch ex As Exception
            WC_WPFDisplayMessage.DisplayErrorMessage(ex, "")
        End Try
    End Sub
End Class
