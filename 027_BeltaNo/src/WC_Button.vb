' A WPF Button that can record a user-session activity on every click. When RecordUserSessionData
' is true, each click passes ActivityName to WC_Utilities.RecordUserSessionData.
Imports System.Windows

Public Class WC_Button
    Inherits Windows.Controls.Button

    Private mbol_RecordUserSessionData As Boolean = False
    Private mstr_ActivityName As String = ""

    Public Sub New()
        MyBase.New()
    End Sub

    Public Property RecordUserSessionData() As Boolean
        Get
            Return mbol_RecordUserSessionData
        End Get
        Set(ByVal value As Boolean)
            mbol_RecordUserSessionData = value
        End Set
    End Property

    Public Property ActivityName() As String
        Get
            Return mstr_ActivityName
        End Get
        Set(ByVal value As String)
            mstr_ActivityName = value
        End Set
    End Property


    ''' <summary>
    ''' An empty or blank ActivityName is detected only here, at click time. The exception is
    ''' therefore thrown from inside the Click handler, not when the properties are set.
    ''' </summary>
    Private Sub Me_Click(sender As Object, e As RoutedEventArgs) Handles Me.Click

        If RecordUserSessionData = True Then

            Dim VUT As New WC_Utilities

            Dim T As String = ActivityName
            If T.Trim = "" Then
                Throw New Exception("When setting the RecordUserSessionData to true you must set an ActivityName.")
            End If

            VUT.RecordUserSessionData(T)

        End If

    End Sub

End Class
