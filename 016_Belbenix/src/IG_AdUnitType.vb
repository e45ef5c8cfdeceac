' Keeps one ad unit type's fields and writes them to the AdUnitType table through IG_Data as plain
' SQL text. String setters store their values already quoted as SQL literals, so the command
' methods splice the fields straight into each statement. Each command method creates its own
' IG_Data, runs one statement, disposes it and returns a status message. Failures reach the caller
' as exceptions.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class IG_AdUnitType
    Private mint_AdUnitTypeID As Integer = 0
    ''' <summary>
    ''' Defaults hold an empty SQL string literal, so an unset field inserts an empty string instead
    ''' of leaving a gap in the statement.
    ''' </summary>
    Private mstr_AdUnitType As String = "''"
    Private mstr_Descr As String = "''"
    Private mint_Inactive As Integer = 0

    Public Property AdUnitTypeID() As Integer
        Get
            Return mint_AdUnitTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_AdUnitTypeID = Value
        End Set
    End Property

    Public Property AdUnitType() As String
        Get
            Return mstr_AdUnitType
        End Get
        Set(ByVal Value As String)
            ' Doubling embedded quotes and wrapping the result keeps the value one literal: O'Neil
            ' is stored as 'O''Neil', and the getter returns that quoted form, not the raw text.
            mstr_AdUnitType = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal Value As String)
            mstr_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Inactive() As Integer
        Get
            Return mint_Inactive
        End Get
        Set(ByVal Value As Integer)
            mint_Inactive = Value
        End Set
    End Property

    Public Sub New()

        MyBase.New()

        ' Set the default culture
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

    End Sub

    Public Function InsertAdUnitType() As String
        Try
            Dim IDA As New IG_Data("")
            ' AdUnitTypeID is left out, so the table supplies the key; Inactive goes in as its
            ' integer text.
            Dim strInsertString As String = "Insert Into AdUnitType(AdUnitType, Descr, Inactive)VALUES(" & mstr_AdUnitType & ", " & mstr_Descr & ", " & mint_Inactive.ToString & ")"

            IDA.ExecuteInsertCommand(strInsertString, Nothing, Nothing)
            IDA.Dispose()
            Return "Ad Unit Type Saved"

        Catch Exp As Exception
            Throw Exp

        End Try


    End Function

    Public Function UpdateAdUnitType() As String
        Try
            Dim IDA As New IG_Data("")
            ' AdUnitTypeID must be set first: with the default 0, the Where clause only matches a
            ' row whose ID is 0.
            Dim strUpdateString As String = "Update AdUnitType Set AdUnitType = " & mstr_AdUnitType & ", Descr = " & mstr_Descr & ", Inactive = " & mint_Inactive.ToString & " Where AdUnitTypeID = " & mint_AdUnitTypeID.ToString
            IDA.ExecuteUpdateCommand(strUpdateString, Nothing, Nothing)
            IDA.Dispose()
            Return "Ad Unit Type Saved"

        Catch Exp As Exception
            Throw Exp

        End Try


    End Function

    Public Function DeleteAdUnitType() As String

        Try
            Dim IDA As New IG_Data("")
            ' The delete is sent through ExecuteUpdateCommand, the same call Update uses.
            Dim strDeleteString As String = "Delete From AdUnitType Where AdUnitTypeID = " & mint_AdUnitTypeID.ToString
            IDA.ExecuteUpdateCommand(strDeleteString, Nothing, Nothing)
            IDA.Dispose()
            Return "Ad Unit Type Deleted"

        Catch Exp As Exception
            Throw Exp

        End Try

    End Function

End Class
