imports System.ComponentModel
imports System.Windows.Input

''' <summary>
''' Interaction logic for WC_DialogWindowNoBorder.xaml
''' </summary>
Partial Public Class WC_DialogWindowNoBorder
    Private mobj_DialogResult As Object = Nothing

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Shadows Window.DialogResult. Setting this one never closes the window.
    ''' </summary>
    Public Property DialogResult() As Object
        Get
            Return mobj_DialogResult
        End Get
        Set(ByVal value As Object)
            mobj_DialogResult = value
        End Set
    End Property

    ''' <summary>
    ''' Lets the borderless window be dragged from any point. DragMove throws unless the left button
    ''' is down, so that error is ignored.
    ''' </summary>
    Private Sub Window_MouseDown(sender As Object, e As MouseButtonEventArgs) Handles Me.MouseDown

        Try
            Me.DragMove()
        Catch ex As Exception
        End Try

    End Sub

End Class
