' Fills an About screen with version details without blocking the UI. Once the control first
' loads, a background worker scans the application folder for .exe and .dll files and asks a
' helper for the installed .NET Framework versions. It turns each one into a pick-list row holding
' a name and a version, and returns the list as the worker's result. The completion handler runs
' on the UI thread and either binds that list to lstAbout or shows the error.
Option Explicit On

Imports System.Windows
Imports BelreNo
Imports WelviNo
Imports BeltaNo

Public Class ucAbout

    Sub New()
        Me.InitializeComponent()
    End Sub

#Region "Screen Events"

    ''' <summary>
    ''' A new worker is created on each initial load, and both handlers are attached before
    ''' RunWorkerAsync so the completion event cannot be missed.
    ''' </summary>
    Private Sub Me_LoadedInitially(ByVal Sender As Object, ByVal e As RoutedEventArgs) Handles MyBase.LoadedInitally
        Dim vBW1 As New WC_WPFBackgroundWorker
        AddHandler vBW1.DoWork, AddressOf BW1_DoWork
        AddHandler vBW1.RunWorkerCompleted, AddressOf BW1_Completed
        vBW1.RunWorkerAsync()
    End Sub

#End Region

#Region "BackgroundThread"

    Private Sub BW1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        ' ---------------------------------------------------------------------------------------
        ' All routines need to ensure code is NOT reliant/ dependent on any UI
        ' ---------------------------------------------------------------------------------------
        Dim vList As New List(Of WC_PickList)
        ' vRow supplies the ID of each row as it is added.
        Dim vRow As Integer = 1
        Dim vVersionNumber As String

        ' Core Versions
        For Each vFileInfo As System.IO.FileInfo In WC_ApplicationManager.ApplicationInstance.ApplicationFolder.GetFiles
            ' The name prefix test ignores case because of ToLower, but the extension test is an
            ' exact match, so only lowercase ".exe" and ".dll" qualify.
            If vFileInfo.Name.ToLower.StartsWith("belbenix") AndAlso (vFileInfo.Extension = ".exe" Or vFileInfo.Extension = ".dll") Then
                Dim vVerision As String = FileVersionInfo.GetVersionInfo(vFileInfo.FullName).FileVersion
                Dim vItem As New WC_PickList With {.ID = vRow, .Description = vFileInfo.Name, .RelatedDescription = vVerision}
                vList.Add(vItem)
                vRow = CInt(vRow = 1)
            End If
        Next
        For Each vVersionNumber In New WC_DotNetFrameworkHelper().GetInstalledDotNetFrameworkVersions
            ' Replace removes every "v", so a reported "v4.0.30319" is shown as "4.0.30319".
            Dim vItem As New WC_PickList With {.ID = vRow, .Description = ".NET Framework", .RelatedDescription = vVersionNumber.Replace("v", "")}
            vList.Add(vItem)
            ' Each framework row takes the current vRow as its ID and then increments it.
            vRow = vRow + 1
        Next
        ' other Versions
        For Each vFileInfo As System.IO.FileInfo In WC_ApplicationManager.ApplicationInstance.ApplicationFolder.GetFiles
            ' This is the inverse of the first scan, so each file appears once, with "belbenix"
            ' files listed before the framework rows and other libraries after them.
            If vFileInfo.Name.ToLower.StartsWith("belbenix") = False AndAlso (vFileInfo.Extension = ".exe" Or vFileInfo.Extension = ".dll") Then
                Dim vVerision As String = FileVersionInfo.GetVersionInfo(vFileInfo.FullName).FileVersion
                Dim vItem As New WC_PickList With {.ID = vRow, .Description = vFileInfo.Name, .RelatedDescription = vVerision}
                vList.Add(vItem)
                vRow = CInt(vRow = 1)
            End If
        Next


        ' The list reaches BW1_Completed through e.Result, so the UI is only touched after the
        ' scan ends.
        e.Result = vList
    End Sub

    Private Sub BW1_Completed(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        ' Note: This executes on the UI Thread, don't add heavy processing here
        ' ---------------------------------------------------------------------------------------
        ' this routine runs on the UI Thread. 
        ' ---------------------------------------------------------------------------------------
        If e.Error IsNot Nothing Then
            ' e.Error is set when DoWork throws, and in that case the list is not bound.
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
        Else
            Dim vList As List(Of WC_PickList) = e.Result
            ' Assigning ItemsSource replaces whatever the list box showed before.
            lstAbout.ItemsSource = vList
        End If
    End Sub

#End Region

#Region "Command Events"

    Private Sub lnkCompanyName_Click(sender As Object, e As RoutedEventArgs) Handles lnkCompanyName.Click
        ' Opens the company's web page in the user's default browser.
        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser("http://www.company.example")
    End Sub

#End Region



End Class
