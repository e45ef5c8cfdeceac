' Holds one AdCampaignPhase row (ID, name and description) and inserts, updates or deletes it with
' SQL text built from its fields. The string setters store their values as quoted SQL literals, so
' the builders paste them in directly. The insert records the returned integer in mint_PhaseID,
' which the update and delete then use as their only WHERE key.
Imports System.Data.SqlClient


Public Class IG_AdCampaignPhase
    ''' <summary>
    ''' Stays 0 until it is set or filled by InsertAdCampaignPhase, so an update or delete issued
    ''' earlier targets PhaseID 0.
    ''' </summary>
    Dim mint_PhaseID As Integer = 0
    Dim mstr_Phase As String = "''"
    Dim mstr_Descr As String = "''"

    Public Property PhaseID() As Integer
        Get
            Return mint_PhaseID
        End Get
        Set(value As Integer)
            mint_PhaseID = value
        End Set
    End Property

    Public Property Phase() As String
        Get
            Return mstr_Phase
        End Get
        Set(value As String)
            ' Stores the value as a SQL literal with embedded quotes doubled, so x'y becomes
            ' 'x''y'. The getter returns this quoted form, not the original text.
            mstr_Phase = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(value As String)
            mstr_Descr = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Sub New()
        ' Changes the culture of the calling thread for all later code on it, not only for this
        ' object.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
    End Sub
    
    Sub InsertAdCampaignPhase()
        Try
            Dim lobj_DataLocal As IG_Data = New IG_Data("")
            Dim lstr_Exec As String = "Insert Into AdCampaignPhase(" & _
                                                                     "Phase, " & _
                                                                     "Descr)" & _
                                                                  "VALUES(" & _
                                                                     mstr_Phase & ", " & _
                                                                     mstr_Descr & ")"
            ' The integer returned here becomes the key that UpdateAdCampaignPhase and
            ' DeleteAdCampaignPhase place in their WHERE clauses.
            mint_PhaseID = lobj_DataLocal.ExecuteInsertCommand(lstr_Exec, Nothing, Nothing)
            lobj_DataLocal.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Sub UpdateAdCampaignPhase()
        Try
            Dim lobj_Data As IG_Data = New IG_Data("")
            Dim lstr_Exec As String = "Update AdCampaignPhase Set " & _
                                                                     "Phase = " & mstr_Phase & " , " & _
                                                                     "Descr = " & mstr_Descr & _
                                                              " Where PhaseID = " & _
                                                                     mint_PhaseID.ToString()
            lobj_Data.ExecuteUpdateCommand(lstr_Exec, Nothing, Nothing)
            lobj_Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Sub DeleteAdCampaignPhase()
        Try
            Dim lobj_Data As IG_Data = New IG_Data("")
            ' Deletes by mint_PhaseID alone, so the ID must be set or filled by an insert before
            ' this call.
            Dim lstr_Exec As String = "Delete From AdCampaignPhase Where PhaseID = " & mint_PhaseID.ToString()
            lobj_Data.ExecuteDeleteCommand(lstr_Exec, Nothing, Nothing)
            lobj_Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
