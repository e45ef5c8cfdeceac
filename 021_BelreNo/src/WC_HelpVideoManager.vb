Imports System.Data.SqlClient
Imports WelviNo

''' <summary>
''' The help videos offered beside the screens (HelpVideo table). A screen finds its videos by
''' keyword.
''' </summary>
Public Class WC_HelpVideoManager
    Inherits WC_DataManagerBase

    Private Shared ReadOnly mstr_Columns As String() = {"Title", "Descr", "URL", "ThumbnailURL", "Keyword", "KBURL", "Active"}

    Public Function GetAllHelpVideos() As List(Of WC_HelpVideo)
        Return WC_ManagerDataAccess.GetList(Of WC_HelpVideo)(Me, "SELECT * FROM HelpVideo ORDER BY Title", Nothing)
    End Function

    ''' <summary>
    ''' The active videos whose keyword is the given one (any case).
    ''' </summary>
    Public Function GetHelpVideosByKeyword(ByVal Keyword As String) As List(Of WC_HelpVideo)
        Return WC_ManagerDataAccess.GetList(Of WC_HelpVideo)(Me, "SELECT * FROM HelpVideo WHERE Active = 1 AND LOWER(Keyword) = LOWER(@Keyword) ORDER BY Title", {WC_ManagerDataAccess.P("@Keyword", If(Keyword, "").Trim)})
    End Function

    ''' <summary>
    ''' Deletes the video's row (by ID), inside the given transaction when one is passed.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_HelpVideo, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
        WC_ManagerDataAccess.DeleteByKey(Me, "HelpVideo", "ID", obj.ID, TransactionConnection, TransactionObject)
    End Sub

    ''' <summary>
    ''' Inserts new (ID 0), updates changed and deletes removed videos in one transaction.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_HelpVideo))
        Using conn As New SqlConnection(If(Me.ConnectionString.Trim <> "", Me.ConnectionString, WC_ApplicationManager.ApplicationInstance.ConnectionString))
            conn.Open()
            Dim tran As SqlTransaction = conn.BeginTransaction()
            Try
                For Each obj As WC_HelpVideo In objCollection
                    If obj.ID = 0 Then
                        If obj.ObjectCollectionState <> WC_DataStructureBase.WC_ObjectCollectionState.Removed Then obj.ID = WC_ManagerDataAccess.InsertObject(Me, "HelpVideo", obj, mstr_Columns, conn, tran)
                    ElseIf obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed Then
                        WC_ManagerDataAccess.DeleteByKey(Me, "HelpVideo", "ID", obj.ID, conn, tran)
                    ElseIf obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified Then
                        WC_ManagerDataAccess.UpdateObject(Me, "HelpVideo", "ID", obj, mstr_Columns, conn, tran)
                    End If
                Next
                tran.Commit()
            Catch ex As Exception
                WC_SQLTransaction.RollBackTransaction(tran, ex)
            End Try
        End Using
        For Each obj As WC_HelpVideo In objCollection
            obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
        Next
    End Sub

End Class
