' Holds one AdCampaignType row (ID, type name and description) and saves it with SQL text built
' from its fields. The setters turn each string into a quoted SQL literal, so the insert and
' update paste the fields in unchanged. InsertAdCampaignType stores the returned integer as the
' object's key, and UpdateAdCampaignType and DeleteAdCampaignType use that key in their WHERE
' clauses.
Imports System.Data.SqlClient


Public Class IG_AdCampaignType
    ''' <summary>
    ''' Stays 0 until a caller sets it or InsertAdCampaignType fills it, so an update or delete
    ''' issued earlier targets ID 0.
    ''' </summary>
    Dim mint_AdCampaignTypeID As Integer = 0
    Dim mstr_AdCampaignType As String = "''"
    Dim mstr_Descr As String = "''"

    Public Property AdCampaignTypeID() As Integer
        Get
            Return mint_AdCampaignTypeID
        End Get
        Set(value As Integer)
            mint_AdCampaignTypeID = value
        End Set
    End Property

    Public Property AdCampaignType() As String
        Get
            Return mstr_AdCampaignType
        End Get
        Set(value As String)
            ' Doubles embedded quotes and adds outer ones, so a'b is kept as 'a''b'. Reading the
            ' property returns the quoted text.
            mstr_AdCampaignType = "'" & Replace(value, "'", "''") & "'"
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
        ' Sets en-US as the culture of the whole calling thread, not only of this instance.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
    End Sub
    
    Sub InsertAdCampaignType()
        Try
            Dim lobj_DataLocal As IG_Data = New IG_Data("")
            Dim lstr_Exec As String = "Insert Into AdCampaignType(" & _
                                                                     "AdCampaignType, " & _
                                                                     "Descr)" & _
                                                                  "VALUES(" & _
                                                                     mstr_AdCampaignType & ", " & _
                                                                     mstr_Descr & ")"
            ' The returned integer is kept as this object's AdCampaignTypeID for later update and
            ' delete calls.
            mint_AdCampaignTypeID = lobj_DataLocal.ExecuteInsertCommand(lstr_Exec, Nothing, Nothing)
            lobj_DataLocal.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Sub UpdateAdCampaignType()
        Try
            Dim lobj_Data As IG_Data = New IG_Data("")
            ' Rewrites both text columns from the fields, so a property left unset writes the
            ' default empty literal over the stored value.
            Dim lstr_Exec As String = "Update AdCampaignType Set " & _
                                                                     "AdCampaignType = " & mstr_AdCampaignType & " , " & _
                                                                     "Descr = " & mstr_Descr & _
                                                              " Where AdCampaignTypeID = " & _
                                                                     mint_AdCampaignTypeID.ToString()
            lobj_Data.ExecuteUpdateCommand(lstr_Exec, Nothing, Nothing)
            lobj_Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Sub DeleteAdCampaignType()
        Try
            Dim lobj_Data As IG_Data = New IG_Data("")
            ' Removes only the row whose ID equals mint_AdCampaignTypeID.
            Dim lstr_Exec As String = "Delete From AdCampaignType Where AdCampaignTypeID = " & mint_AdCampaignTypeID.ToString()
            lobj_Data.ExecuteDeleteCommand(lstr_Exec, Nothing, Nothing)
            lobj_Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
