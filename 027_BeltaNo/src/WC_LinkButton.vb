' Extends Button with a style taken from an application resource at initialization and, when
' RecordUserSessionData is on, records ActivityName through WC_Utilities on each click.
' LinkButtonType and Letter are plain values for styles to read.
Imports System.Windows
Imports System.Windows.Controls

Public Class WC_LinkButton
    Inherits Button

    Private mbol_RecordUserSessionData As Boolean = False
    Public Property RecordUserSessionData() As Boolean
        Get
            Return mbol_RecordUserSessionData
        End Get
        Set(ByVal value As Boolean)
            mbol_RecordUserSessionData = value
        End Set
    End Property

    Private mstr_ActivityName As String = ""
    Public Property ActivityName() As String
        Get
            Return mstr_ActivityName
        End Get
        Set(ByVal value As String)
            mstr_ActivityName = value
        End Set
    End Property

    ''' <summary>
    ''' Runs after markup attributes are applied, so an existing 'rs_WC_LinkButton' resource
    ''' replaces any Style set in markup.
    ''' </summary>
    Protected Overrides Sub OnInitialized(e As EventArgs)
        MyBase.OnInitialized(e)

        If WC_WPFApplicationHelper.GetResource("rs_WC_LinkButton") IsNot Nothing Then
            Me.Style = CType(WC_WPFApplicationHelper.GetResource("rs_WC_LinkButton"), Style)
        End If
    End Sub


    Private Sub Me_Click(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles Me.Click

        If Me.RecordUserSessionData Then
            Dim lstr_ActivityName As String = Me.ActivityName
            ' An ActivityName that is empty or only spaces makes the click throw instead of
            ' recording anything.
            If lstr_ActivityName.Trim = "" Then
                Throw New Exception("When setting the RecordUserSessionData to true you must set an ActivityName.")
            End If
            ' A new WC_Utilities is made for each recorded click.
            Dim lobj_Utils As New WC_Utilities
            lobj_Utils.RecordUserSessionData(lstr_ActivityName)
        End If

    End Sub

    ''' <summary>
    ''' The kind of link (Hyperlink, RemoveInvoice...), which styles in the screens may key on.
    ''' </summary>
    Public Property LinkButtonType As String = ""

    ''' <summary>
    ''' A short text (a letter or word) the link's style may show as its glyph.
    ''' </summary>
    Public Property Letter As String = ""

End Class
