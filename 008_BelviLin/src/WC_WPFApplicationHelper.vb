Option Strict On
Option Explicit On

Imports System.Threading
Imports System.Windows

''' <summary>
''' Provides general application level utility functions for WPF applications
''' </summary>
''' <remarks></remarks>
Public Class WC_WPFApplicationHelper

    ''' <summary>
    ''' One instance is shared by the whole process. Assigning SecurityManager replaces it for every
    ''' caller.
    ''' </summary>
    Private Shared mobj_SecurityManager As New WC_SecurityManager

    ''' <summary>
    ''' Returns requested image resource as BitmapImage
    ''' </summary>
    ''' <param name="ImageName">Resource Key</param>
    ''' <returns>BitmapImage or Nothing if resource not found</returns>
    ''' <remarks></remarks>
    Public Shared Function GetResourceImage(ByVal ImageName As String) As System.Windows.Media.Imaging.BitmapImage
        Dim obj_Image As System.Windows.Media.Imaging.BitmapImage = Nothing
        ' A missing key returns Nothing. A resource that exists but is not a BitmapImage throws
        ' InvalidCastException.
        obj_Image = CType(System.Windows.Application.Current.Resources(ImageName), System.Windows.Media.Imaging.BitmapImage)
        Return obj_Image
    End Function

    ''' <summary>
    ''' Returns requested resource
    ''' </summary>
    ''' <param name="ResourceName">Resource Key</param>
    ''' <returns>Returns resource object or Nothing if resource not found</returns>
    ''' <remarks></remarks>
    Public Shared Function GetResource(ByVal ResourceName As String) As Object
        ' Only Application.Current resources are searched, not window or control resources.
        ' Application.Current must exist.
        Return System.Windows.Application.Current.Resources(ResourceName)
    End Function

    ''' <summary>
    ''' Doevents method (process pending messages in the message queue (comparable to VB6 Doevents method))
    ''' Use DoEvents method in situations when you don't want the app to become unresponsive (i.e., if performing a long process but you still have controls to react to, then call this method)
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub DoEvents()
        'Below code works for VB.Net WPF applications
        System.Windows.Application.Current.Dispatcher.Invoke( _
            System.Windows.Threading.DispatcherPriority.Background, _
            New ThreadStart(AddressOf DoNothing))
    End Sub

    ''' <summary>
    ''' Method does nothing (necessary for Doevents method)
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub DoNothing()
    End Sub

    ''' <summary>
    ''' Shows a generic system dialog control window 
    ''' </summary>
    ''' <param name="ChildControl">User control that will be hosted by the dialog window</param>
    ''' <param name="Height">Optional height for the dialog window</param>
    ''' <param name="Width">Optional width for the dialog window</param>
    ''' <param name="WindowTitle">Optional window title</param>
    ''' <param name="MinHeight">Optional value for minimum height</param>
    ''' <param name="MinWidth">Optional valud for minimum width</param>
    ''' <returns>DialogResult of the dialog window, or the value returned by ShowDialog if DialogResult is not set</returns>
    ''' <remarks>Uses WC_DialogWindowNoBorder as the hosting window.</remarks>
    Public Shared Function ShowDialog(ByVal ChildControl As System.Windows.Controls.UserControl, Optional ByVal Height As Integer = 0, Optional ByVal Width As Integer = 0, Optional ByVal WindowTitle As String = "", Optional ByVal MinHeight As Integer = 0, Optional ByVal MinWidth As Integer = 0) As Object
        ' A new window is created on each call, so no state carries over between dialogs.
        Dim obj_Dialog As New WC_DialogWindowNoBorder
        Dim boo_Result As Boolean
        Dim obj_DialogResult As Object

        'Standardize display location for child control
        obj_Dialog.WindowStartupLocation = WindowStartupLocation.CenterScreen
        obj_Dialog.Content = ChildControl

        ' A value of zero or less keeps the size the window defines itself. The same rule applies
        ' to Width, MinHeight and MinWidth.
        If Height > 0 Then obj_Dialog.Height = CDbl(Height)
        If Width > 0 Then obj_Dialog.Width = CDbl(Width)
        If MinHeight > 0 Then obj_Dialog.MinHeight = CDbl(MinHeight)
        If MinWidth > 0 Then obj_Dialog.MinWidth = CDbl(MinWidth)
        ' A blank or whitespace title keeps the window's own title.
        If WindowTitle.Trim <> "" Then obj_Dialog.Title = WindowTitle
        ' Every dialog shown this way can be resized, whatever the hosted control expects.
        obj_Dialog.ResizeMode = ResizeMode.CanResizeWithGrip

        'Show dialog
        boo_Result = obj_Dialog.ShowDialog.Value
        ' Both branches yield a boxed Boolean, so callers can convert the result with CBool.
        If Not obj_Dialog.DialogResult Is Nothing Then
            obj_DialogResult = obj_Dialog.DialogResult
        Else
            obj_DialogResult = boo_Result
        End If

        Return obj_DialogResult
    End Function

    Public Shared Property SecurityManager() As WC_SecurityManager
        Get
            Return WC_WPFApplicationHelper.mobj_SecurityManager
        End Get
        Set(ByVal value As WC_SecurityManager)
            WC_WPFApplicationHelper.mobj_SecurityManager = value
        End Set
    End Property

End Class
