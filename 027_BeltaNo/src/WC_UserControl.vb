Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls

''' <summary>
''' Base of the program's screens. A screen shown in a workspace tab is asked before its tab
''' closes: the tab raises OnWorkspaceClosing, and the screen may set WorkspaceCanClose to False to
''' keep the tab open.
''' </summary>
Public Class WC_UserControl
    Inherits UserControl

    Private mbol_InitalLoadComplete As Boolean = False
    Private mstr_Title As String = ""
    Private mbol_IsWorkSpaceControl As Boolean = True
    Private mbol_WorkspaceCanClose As Boolean = True

    ''' <summary>
    ''' Raised on the first Loaded only; Loaded fires again whenever the control re-enters the
    ''' visual tree (a tab switch, for example).
    ''' </summary>
    Public Event LoadedInitally(sender As Object, e As RoutedEventArgs)

    ''' <summary>
    ''' Raised by RaiseWorkspaceClosingEvent before the workspace tab reads WorkspaceCanClose.
    ''' </summary>
    Public Event OnWorkspaceClosing(sender As Object, e As RoutedEventArgs)

    Public Property Title As String
        Get
            Return mstr_Title
        End Get
        Set(value As String)
            mstr_Title = value
        End Set
    End Property

    Public Property IsWorkSpaceControl As Boolean
        Get
            Return mbol_IsWorkSpaceControl
        End Get
        Set(value As Boolean)
            mbol_IsWorkSpaceControl = value
        End Set
    End Property

    Public Property WorkspaceCanClose As Boolean
        Get
            Return mbol_WorkspaceCanClose
        End Get
        Set(value As Boolean)
            mbol_WorkspaceCanClose = value
        End Set
    End Property

    Public Sub RaiseWorkspaceClosingEvent(sender As Object, e As RoutedEventArgs)
        RaiseEvent OnWorkspaceClosing(sender, e)
    End Sub

    Private Sub Me_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        If DesignerProperties.GetIsInDesignMode(Me) Then Exit Sub
        If mbol_InitalLoadComplete Then Exit Sub
        mbol_InitalLoadComplete = True
        RaiseEvent LoadedInitally(sender, e)
    End Sub

End Class
