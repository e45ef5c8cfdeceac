' Represents one row of the RestrictedFeatureAccessLog table and writes it through insert, update
' and delete methods. Each method builds SQL text from the fields, runs it through a new IG_Data
' created with an empty argument, and disposes that object afterwards. The String setters store
' quote-escaped SQL literals, so the fields can be concatenated directly, and exceptions are
' passed on to the caller.
Option Strict On
Option Explicit On
Option Compare Binary

Imports BelreNo.WC_Global

Imports System.Web.Mail
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports BelreNo

Public Class IG_RestrictedFeatureAccessLog

#Region "Class Variables"

    Private mint_ID As Integer = 0
    Private mint_UserNum As Integer = 0
    ''' <summary>
    ''' The "''" default inserts an empty string literal when the field is never set.
    ''' </summary>
    Private mstr_AccessDate As String = "''"
    Private mstr_FeatureName As String = "''"

#End Region

#Region "Class Properties"

    Public Property ID() As Integer
        Set(value As Integer)
            mint_ID = value
        End Set
        Get
            Return mint_ID
        End Get
    End Property

    Public Property UserNum() As Integer
        Set(value As Integer)
            mint_UserNum = value
        End Set
        Get
            Return mint_UserNum
        End Get
    End Property

    Public Property AccessDate() As String
        Set(value As String)
            ' The value is stored as a quoted SQL literal in whatever format the caller supplies;
            ' the constructor's en-US culture does not reformat it.
            mstr_AccessDate = "'" & Microsoft.VisualBasic.Replace(value, "'", "''") & "'"
        End Set
        Get
            Return mstr_AccessDate
        End Get
    End Property

    Public Property FeatureName() As String
        Set(value As String)
            mstr_FeatureName = "'" & Microsoft.VisualBasic.Replace(value, "'", "''") & "'"
        End Set
        Get
            Return mstr_FeatureName
        End Get
    End Property

#End Region

#Region "Constructor"

    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

#End Region

#Region "Class Methods"

    ''' <summary>
    ''' ID is not written here, because the row identity comes from the table, and this method does
    ''' not read that identity back into mint_ID.
    ''' </summary>
    Public Sub InsertRestrictedFeatureAccessLog()
        Try
            Dim objData As New IG_Data("")
            objData.ExecuteInsertCommand("Insert Into RestrictedFeatureAccessLog(UserNum, AccessDate, FeatureName)" _
                                            & "VALUES(" & mint_UserNum.ToString & ", " _
                                            & mstr_AccessDate & ", " _
                                            & mstr_FeatureName & ")", Nothing, Nothing)
            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Targets the row with the current ID. With the default of 0, only a row whose ID is 0 would
    ''' change.
    ''' </summary>
    Public Sub UpdateRestrictedFeatureAccessLog()
        Try

            Dim objData As New IG_Data("")
            objData.ExecuteUpdateCommand("Update RestrictedFeatureAccessLog Set UserNum = " & mint_UserNum.ToString _
                                             & " , AccessDate = " & mstr_AccessDate _
                                             & " , FeatureName = " & mstr_FeatureName _
                                             & " Where ID = " & mint_ID.ToString, Nothing, Nothing)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub DeleteRestrictedFeatureAccessLog()
        Try
            Dim objData As New IG_Data("")
            ' The delete reuses ExecuteUpdateCommand and selects the row by ID in the same way as
            ' the update.
            objData.ExecuteUpdateCommand("Delete From RestrictedFeatureAccessLog Where ID = " & mint_ID.ToString, Nothing, Nothing)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

End Class
