' Represents one row of the WC_Session_Activity table and writes it to the database with
' hand-built SQL statements. Callers set the properties first, then call one of the three methods,
' each of which reads the member fields straight into its statement text. The string setters store
' each value already wrapped in single quotes, so the methods paste those fields in without adding
' any quoting of their own. Update and delete find their row by SessionActivityID, while insert
' leaves that column out of its column list.
Imports System.Web.UI
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Configuration.ConfigurationManager
Public Class WC_Session_Activity

#Region " Member Variables "

    ''' <summary>
    ''' Used only as the key in the Where clause of update and delete, so it must be set before
    ''' either of them runs.
    ''' </summary>
    Private mint_SessionActivityID As Integer = 0
    Private mint_SessionID As Integer = 0
    ''' <summary>
    ''' Each string field starts as two quote characters, which is a complete quoted literal, so a
    ''' field that was never set still yields valid SQL text.
    ''' </summary>
    Private mstr_ActivityDate As String = "''"
    Private mstr_ActivityType As String = "''"
    Private mstr_ActivityName As String = "''"
    Private mstr_ReportPath As String = "''"
    Private mstr_ModuleName As String = "''"
    Private mstr_FunctionName As String = "''"
    Private mstr_UniqueIDName As String = "''"
    Private mstr_UniqueIDValue As String = "''"
#End Region

#Region " Properties "

    Public Property SessionActivityID() As Integer
        Get
            Return mint_SessionActivityID
        End Get
        Set(ByVal Value As Integer)
            mint_SessionActivityID = Value
        End Set
    End Property

    Public Property SessionID() As Integer
        Get
            Return mint_SessionID
        End Get
        Set(ByVal Value As Integer)
            mint_SessionID = Value
        End Set
    End Property

    Public Property ActivityDate() As String
        Get
            Return mstr_ActivityDate
        End Get
        Set(ByVal Value As String)
            ' Doubles every embedded quote and wraps the result in quotes, so the getter returns
            ' SQL text rather than the raw value. For example, O'Brien is stored as 'O''Brien',
            ' and reading the property back gives that quoted form. The other string setters
            ' follow the same rule.
            mstr_ActivityDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ActivityType() As String
        Get
            Return mstr_ActivityType
        End Get
        Set(ByVal Value As String)
            mstr_ActivityType = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ActivityName() As String
        Get
            Return mstr_ActivityName
        End Get
        Set(ByVal Value As String)
            mstr_ActivityName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ReportPath() As String
        Get
            Return mstr_ReportPath
        End Get
        Set(ByVal Value As String)
            mstr_ReportPath = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ModuleName() As String
        Get
            Return mstr_ModuleName
        End Get
        Set(ByVal Value As String)
            mstr_ModuleName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property FunctionName() As String
        Get
            Return mstr_FunctionName
        End Get
        Set(ByVal Value As String)
            mstr_FunctionName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property UniqueIDName() As String
        Get
            Return mstr_UniqueIDName
        End Get
        Set(ByVal Value As String)
            mstr_UniqueIDName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property UniqueIDValue() As String
        Get
            Return mstr_UniqueIDValue
        End Get
        Set(ByVal Value As String)
            mstr_UniqueIDValue = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property


#End Region

#Region " Methods "

    Public Sub InsertWC_Session_Activity()
        Try
            ' Each call creates its own WC_Data instance and disposes it once the command returns.
            Dim l_WC_Data As New WC_Data("")
            With l_WC_Data
                ' SessionID is inserted as a bare number, while every string field is pasted in as
                ' it is stored, already quoted by its setter.
                .ExecuteInsertCommand( _
                    "Insert Into WC_Session_Activity(" & _
                    "SessionID, " & _
                    "ActivityDate, " & _
                    "ActivityType, " & _
                    "ActivityName, " & _
                    "ReportPath, " & _
                    "ModuleName, " & _
                    "FunctionName, " & _
                    "UniqueIDName, " & _
                    "UniqueIDValue" & _
                    ")VALUES(" & _
                    "" & mint_SessionID.ToString & ", " & _
                    "" & mstr_ActivityDate & ", " & _
                    "" & mstr_ActivityType & ", " & _
                    "" & mstr_ActivityName & ", " & _
                    "" & mstr_ReportPath & ", " & _
                    "" & mstr_ModuleName & ", " & _
                    "" & mstr_FunctionName & ", " & _
                    "" & mstr_UniqueIDName.ToString & ", " & _
                    "" & mstr_UniqueIDValue.ToString & "" & _
                    ")", Nothing, Nothing)
                ' Dispose runs only when the insert call returns normally; an exception goes
                ' straight to the Catch block.
                .Dispose()
            End With

        Catch Exp As Exception
            ' Rethrows the error, so the failure reaches the caller and nothing is logged or
            ' suppressed here.
            Throw Exp
        End Try
    End Sub

    Public Sub UpdateWC_Session_Activity()
        Try
            Dim l_WC_Data As New WC_Data("")
            With l_WC_Data
                ' Overwrites every column except SessionActivityID, so fields the caller never set
                ' are written with their initial values.
                .ExecuteUpdateCommand( _
                    "Update WC_Session_Activity " & _
                    "Set " & _
                    "SessionID = " & mint_SessionID.ToString & " , " & _
                    "ActivityDate = " & mstr_ActivityDate & " , " & _
                    "ActivityType = " & mstr_ActivityType & " , " & _
                    "ActivityName = " & mstr_ActivityName & " , " & _
                    "ReportPath = " & mstr_ReportPath & " , " & _
                    "ModuleName = " & mstr_ModuleName & " , " & _
                    "FunctionName = " & mstr_FunctionName & ", " & _
                    "UniqueIDName = " & mstr_UniqueIDName.ToString & ", " & _
                    "UniqueIDValue = " & mstr_UniqueIDValue.ToString & " Where " & _
                    "SessionActivityID = " & mint_SessionActivityID.ToString, Nothing, Nothing)
                .Dispose()
            End With

        Catch Exp As Exception
            Throw Exp
        End Try
    End Sub

    Public Sub DeleteWC_Session_Activity()
        Try
            Dim l_WC_Data As New WC_Data("")
            With l_WC_Data
                ' The delete runs through ExecuteUpdateCommand, and like the update it targets
                ' only the row whose key matches mint_SessionActivityID.
                .ExecuteUpdateCommand("Delete From WC_Session_Activity Where SessionActivityID = " & mint_SessionActivityID.ToString, Nothing, Nothing)
                .Dispose()
            End With

        Catch Exp As Exception
            Throw Exp
        End Try
    End Sub


#End Region

End Class
