' Collects one session's user number, dates, machine name and version strings, stores the string
' values as single-quoted text, and passes them to WC_SessionManager in a new WelviNo.WC_Session
' record. Callers set the properties first, then call InsertWC_Session, UpdateWC_Session or
' DeleteWC_Session. Each of these builds its own record and manager, so the only state kept
' between calls is in the fields below. After an insert, SessionID takes the value the record
' holds, so a later update or delete on the same object carries that key.
Imports WelviNo
''' <summary>
''' Holds one session's values and copies them into a WelviNo.WC_Session record for
''' WC_SessionManager to insert, update or delete.
''' </summary>
Public Class WC_Session
    Private mint_UserSessionID As Integer = 0
    Private mint_SessionID As Integer = 0
    Private mint_UserNum As Integer = 0
    ''' <summary>
    ''' Each string field starts as two apostrophes and changes only through its setter, which
    ''' stores the value already quoted.
    ''' </summary>
    Private mstr_StartDate As String = "''"
    Private mstr_EndDate As String = "''"
    Private mstr_ComputerName As String = "''"
    Private mstr_OSVersion As String = "''"
    Private mstr_WPFVersion As String = "''"
    Private mstr_StartFileVersion As String = "''"
#Region "Integer Properties"
    Public Enum ActivityType
        Form
        Report
    End Enum

    Public Property SessionID() As Integer
        Get
            SessionID = mint_SessionID

        End Get
        Set(ByVal Value As Integer)
            mint_SessionID = Value
        End Set
    End Property
    Public Property UserNum() As Integer
        Get
            UserNum = mint_UserNum

        End Get
        Set(ByVal Value As Integer)
            mint_UserNum = Value
        End Set
    End Property

#End Region

#Region "String Properties"

    Public Property StartDate() As String
        Get
            StartDate = mstr_StartDate
        End Get
        Set(ByVal Value As String)
            ' Doubles each apostrophe and wraps the result in apostrophes, so an input of O'Neil
            ' is stored and returned as 'O''Neil'. The getter returns this quoted form, not the
            ' raw input, and every string property below follows the same rule.
            mstr_StartDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property EndDate() As String
        Get
            EndDate = mstr_EndDate
        End Get
        Set(ByVal Value As String)
            mstr_EndDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property ComputerName() As String
        Get
            ComputerName = mstr_ComputerName
        End Get
        Set(ByVal Value As String)
            mstr_ComputerName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property OSVersion() As String
        Get
            OSVersion = mstr_OSVersion
        End Get
        Set(ByVal Value As String)
            mstr_OSVersion = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property WPFVersion() As String
        Get
            WPFVersion = mstr_WPFVersion
        End Get
        Set(ByVal Value As String)
            mstr_WPFVersion = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property StartFileVersion() As String
        Get
            StartFileVersion = mstr_StartFileVersion
        End Get
        Set(ByVal Value As String)
            mstr_StartFileVersion = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
#End Region

#Region "DML Methods"
    Public Sub InsertWC_Session()

        Try
            'Obtain the inserted key
            'To do this we must specify in the SP:
            'SELECT SCOPE_IDENTITY();

            Dim lorvet_WC_Session As New WelviNo.WC_Session()
            lorvet_WC_Session.ComputerName = ComputerName
            ' EndDate and StartDate return their stored quoted text here, and CDate converts that
            ' text to a date for the record. Any exception from the conversion goes to the Catch
            ' block below.
            lorvet_WC_Session.EndDate = CDate(EndDate)
            lorvet_WC_Session.OSVersion = OSVersion
            lorvet_WC_Session.SessionID = SessionID
            lorvet_WC_Session.StartDate = CDate(StartDate)
            lorvet_WC_Session.UserNum = UserNum
            lorvet_WC_Session.WPFVersion = WPFVersion
            lorvet_WC_Session.StartFileVersion = StartFileVersion

            Dim lowobj_WC_SessionManager As New WC_SessionManager()
            lowobj_WC_SessionManager.Insert(lorvet_WC_Session, Nothing, Nothing)

            ' Copies back the SessionID that the record holds after Insert, so this object keeps
            ' the key for later UpdateWC_Session or DeleteWC_Session calls.
            mint_SessionID = lorvet_WC_Session.SessionID

        Catch e As Exception
            ' Any exception from the copying or the manager call is rethrown to the caller;
            ' nothing is logged or undone here.
            Throw e
        End Try
    End Sub

    Public Sub UpdateWC_Session()

        Try
            ' Unlike the insert, only ComputerName, both dates, OSVersion, SessionID and UserNum
            ' are copied; WPFVersion and StartFileVersion are not set on this record.
            Dim lorvet_WC_Session As New WelviNo.WC_Session()
            lorvet_WC_Session.ComputerName = ComputerName
            lorvet_WC_Session.EndDate = CDate(EndDate)
            lorvet_WC_Session.OSVersion = OSVersion
            lorvet_WC_Session.SessionID = SessionID
            lorvet_WC_Session.StartDate = CDate(StartDate)
            lorvet_WC_Session.UserNum = UserNum

            Dim lowobj_WC_SessionManager As New WC_SessionManager()
            lowobj_WC_SessionManager.Update(lorvet_WC_Session, Nothing, Nothing)

        Catch e As Exception
            Throw e
        End Try
    End Sub
    Public Sub DeleteWC_Session()

        Try
            ' Builds the same six-value record as the update. SessionID is the value on this
            ' object, which stays 0 unless it was set directly or filled in by InsertWC_Session.
            Dim lorvet_WC_Session As New WelviNo.WC_Session()
            lorvet_WC_Session.ComputerName = ComputerName
            lorvet_WC_Session.EndDate = CDate(EndDate)
            lorvet_WC_Session.OSVersion = OSVersion
            lorvet_WC_Session.SessionID = SessionID
            lorvet_WC_Session.StartDate = CDate(StartDate)
            lorvet_WC_Session.UserNum = UserNum

            Dim lowobj_WC_SessionManager As New WC_SessionManager()
            lowobj_WC_SessionManager.Delete(lorvet_WC_Session, Nothing, Nothing)

        Catch e As Exception
            Throw e
        End Try
    End Sub

#End Region

End Class
