''' <summary>
''' Lets the user extend the due dates of every task in one project by the number of days entered on
''' the form. On load, it applies the shared form defaults and sets the help namespace. The Extend
''' button asks for confirmation, then passes the project ID and day count, both parsed from text
''' boxes, to IG_Task. It shows the message that call returns and closes the form. Closing the form
''' refreshes the child records of an open frmProjectMain, so that form shows the changed dates.
''' </summary>
Public Class frmProjectExtendTaskDueDates
    Inherits WC_WindowsForm

#Region "Member variables"


#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmProjectExtendTaskDueDates_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        GetSetUp()

        Me.SetHelpProvider()

    End Sub

    Private Sub GetSetUp()
        Dim objFormSetup As FormSetUp

        objFormSetup = New FormSetup()
        objFormSetup.ApplyDefaults(Me)
    End Sub

    Private Sub SetHelpProvider()
        Me.HelpProvider1.HelpNamespace = IG_HelpProvider.HelpProviderNamespace
    End Sub

    Private Sub frmProjectExtendTaskDueDates_Close(ByVal sender As Object, e As EventArgs) Handles Me.Closed

        Try
            ' Open forms are searched by name rather than by type, and only a form named
            ' frmProjectMain is cast and refreshed.
            For Each frm As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms
                If frm.Name = "frmProjectMain" Then
                    CType(frm, frmProjectMain).GetProjectChildRecords()
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try

        MyBase.Dispose()

    End Sub

    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdExtend_Click(sender As System.Object, e As System.EventArgs) Handles cmdExtend.Click

        Me.Cursor = Cursors.WaitCursor

        ' DialogResult.ToString returns the enum member name, so a Yes answer compares equal to
        ' the string "Yes" and any other answer leaves the form open.
        Dim result As String = MessageBox.Show("Are you sure you want to extend the date Due fields?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString

        If result = "Yes" Then
            Dim objTask As IG_Task = New IG_Task
            MessageBox.Show(objTask.ExtendTaskDateDueForEntireProject(CInt(Me.txtProjectID.Text), CInt(Me.txtDays.Text)), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        End If

        Me.Cursor = Cursors.Default

    End Sub
End Class
