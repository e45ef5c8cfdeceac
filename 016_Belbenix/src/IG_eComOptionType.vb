' Holds one row of eCom_OptionType (a key, an option type name and a description) and inserts,
' updates or deletes it with statements built from its fields. The two string properties keep
' their values already quoted as SQL literals. The constructor fixes the thread culture to en-US.
Imports Microsoft.VisualBasic
Imports System
Imports System.Web
Imports System.Web.Security
Imports System.XML.XPath
Imports System.Globalization
Public Class IG_eComOptionType

    Private mint_OptionTypeID As Integer
    Private mstr_OptionType As String
    Private mstr_Descr As String

    Public Property OptionTypeID() As Integer
        Get
            Return mint_OptionTypeID
        End Get
        Set(ByVal value As Integer)
            mint_OptionTypeID = value
        End Set
    End Property
    Public Property OptionType() As String
        Get
            Return mstr_OptionType
        End Get
        Set(ByVal value As String)
            ' Wraps the value in quotes and doubles any inner quote, so the stored text can go
            ' straight into the statements below. For example, Size's is stored as 'Size''s'.
            mstr_OptionType = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal value As String)
            mstr_Descr = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Sub New()
        mint_OptionTypeID = 0
        mstr_OptionType = "''"
        mstr_Descr = "''"

        '---------------
        ' Set the default language for the day class 
        ' to English US
        '---------------
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub

    Public Sub InserteCom_OptionType()
        Try
            Dim Data As New IG_Data("")

            ' Only the two text columns are written. The key comes back from ExecuteInsertCommand
            ' and is kept in OptionTypeID for a later update or delete.
            mint_OptionTypeID = Data.ExecuteInsertCommand("Insert Into eCom_OptionType(OptionType, " _
                                                                       & "Descr)" _
                                                            & "VALUES(" & mstr_OptionType & ", " _
                                                            & mstr_Descr & ")", Nothing, Nothing)
            Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub UpdateeCom_OptionType()
        Try
            Dim Data As New IG_Data("")

            ' Rewrites both text columns of the row keyed by OptionTypeID. A string property that
            ' was never set writes ''.
            Data.ExecuteUpdateCommand("Update eCom_OptionType Set OptionType = " & mstr_OptionType _
                                      & " , Descr = " & mstr_Descr _
                                      & " Where OptionTypeID = " & mint_OptionTypeID.ToString, Nothing, Nothing)
            Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub DeleteeCom_OptionType()
        Try
            Dim Data As New IG_Data("")
            ' Deletes by OptionTypeID alone; with the default 0 it matches only a row keyed 0.
            Data.ExecuteUpdateCommand("Delete From eCom_OptionType Where OptionTypeID = " & mint_OptionTypeID.ToString, Nothing, Nothing)
            Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
