Imports System.Data.SqlClient
Imports BelreNo

''' <summary>
''' Shows the existing profiles that a new one may duplicate (AddProfileID). Continue returns OK and the
''' new profile is created; Cancel stops the caller's process. With SetTransaction the profiles are read
''' within the caller's open transaction.
''' </summary>
Public Class frmProfileDupCheck
    Inherits WC_WindowsForm

    Private mary_ProfileIDs As New List(Of Integer)
    Private mobj_Transaction As SqlTransaction = Nothing
    Private mobj_Connection As SqlConnection = Nothing

    Public Sub AddProfileID(ByVal ProfileID As Integer)
        If Not mary_ProfileIDs.Contains(ProfileID) Then mary_ProfileIDs.Add(ProfileID)
    End Sub

    Public Sub SetTransaction(ByVal TransactionObject As SqlTransaction, ByVal TransactionConnection As SqlConnection)
        mobj_Transaction = TransactionObject
        mobj_Connection = TransactionConnection
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If mary_ProfileIDs.Count = 0 Then Exit Sub
        Dim cmd As New SqlCommand()
        Dim aryParams As New List(Of String)
        For i As Integer = 0 To mary_ProfileIDs.Count - 1
            aryParams.Add("@ID" & i.ToString)
            cmd.Parameters.AddWithValue("@ID" & i.ToString, mary_ProfileIDs(i))
        Next
        cmd.CommandText = "SELECT ProfileID, ReportName, Address1, City, State, Zip, WorkPhone, HomePhone, Email FROM Profile WHERE ProfileID IN (" & String.Join(", ", aryParams) & ")"
        Dim dt As New DataTable
        If mobj_Connection IsNot Nothing Then
            cmd.Connection = mobj_Connection
            cmd.Transaction = mobj_Transaction
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        Else
            Using cn As New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
                cmd.Connection = cn
                Using da As New SqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            End Using
        End If
        dgProfiles.DataSource = dt
    End Sub

    Private Sub cmdContinue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdContinue.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
