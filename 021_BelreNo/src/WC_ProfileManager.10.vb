' Reassigns a batch of profiles to one user in a single update and then, when profile auditing is
' on, writes an audit record for each profile. A caller's connection and transaction, when given,
' are passed to both the update and the audit calls.
Imports System.Web.UI.WebControls
Imports WelviNo
Imports System.Data.SqlClient

Partial Public Class WC_ProfileManager
    Inherits WC_DataManagerBase

    Public Sub AssignProfilesToUser(selectedProfiles As List(Of WC_Profile), targetUserNum As Integer, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
        Try
            Dim interactionDate As DateTime = DateTime.Now
            Dim profileIDs = From p In selectedProfiles Select p.ProfileId

            ' The ids are joined into one IN list, so profiles 3 and 7 for user 12 give
            ' "AssignedTo =12 ... WHERE ProfileId IN (3,7)"; DateChanged uses DateTime.ToString's
            ' default format.
            Dim sql As String = "Update Profile Set AssignedTo =" & targetUserNum.ToString() & ", DateChanged = '" & interactionDate.ToString() & "' WHERE ProfileId IN (" & String.Join(",", profileIDs) & ")"

            Dim db As WC_Data = Me.InitializeDataAccessLayer()

            ' With a supplied connection the update runs inside the caller's transaction, and the
            ' caller decides when to commit.
            If TransactionConnection IsNot Nothing Then
                db.ExecuteUpdateCommand(sql, TransactionConnection, TransactionObject)
            Else
                db.ExecuteUpdateCommand(sql, Nothing, Nothing)
            End If

            Dim wcalm As New WC_AuditManager

            ' Records use AuditUserNum when it is 0 or more, otherwise the application's current
            ' user, and are built from the profile objects as passed in, since AssignedTo is not
            ' set on them here.
            If WC_AuditManager.AuditProfile Then
                For Each p In selectedProfiles
                    wcalm.CreateAuditRecordsForDataObject(p, WC_Audit.AuditActionTypeEnum.Update, "Profile", "ProfileID", p.ProfileId, "AssignProfilesToUser", If(AuditUserNum >= 0, AuditUserNum, WC_ApplicationManager.ApplicationInstance.WC_UserNum), TransactionConnection, TransactionObject)
                Next
            End If

            db.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    Enum ProfileSelectorKeywordSearchTypeEnum
        Startswith
        Contains
    End Enum

    Enum ProfileListObjectMappingFieldListScope
        Full
        Moderate
        Minimal
        Custom
    End Enum
End Class
