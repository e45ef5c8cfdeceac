' Records one WC_Session row per application run and, through IG_WC_Session_Activity, one activity
' row per opened form. InitializeUserSessionTracking inserts the session row and stores the
' returned ID in sint_WC_SessionID. AddUserFormSessionTrackingData and CloseUserSessionTracking
' read that variable later, so the initializer must run first; until it does, they use whatever
' the variable already holds. String properties hold values already wrapped in single quotes with
' embedded quotes doubled. The insert, update and delete methods paste those values straight into
' SQL text run through a new IG_Data, and each method rethrows any exception to its caller.
Imports BelreNo

Public Class IG_WC_Session
    
    Private mint_UserSessionID As Int32 = 0
    Private mint_SessionID As Int32 = 0
    Private mint_UserNum As Int32 = 0
    ''' <summary>
    ''' String fields start as a quoted empty literal, so a property that is never set still fills
    ''' its slot in the VALUES or SET list.
    ''' </summary>
    Private mstr_StartDate As String = "''"
    Private mstr_EndDate As String = "''"
    Private mstr_ComputerName As String = "''"
    Private mstr_OSVersion As String = "''"
    Private mstr_WPFVersion As String = "''"
    Private mstr_StartFileVersion As String = "''"

    Public Property SessionID() As Int32
        Get
            Return mint_SessionID
        End Get
        Set
            mint_SessionID = Value
        End Set
    End Property
    Public Property UserNum() As Int32
        Get
            Return mint_UserNum
        End Get
        Set
            mint_UserNum = Value
        End Set
    End Property
    Public Property StartDate() As String
        Get
            Return mstr_StartDate
        End Get
        Set
            ' The getter returns the quoted form, not the raw value: setting it's stores 'it''s'
            ' with the outer quotes included, so reading a property and assigning it back quotes
            ' it twice. Every string property below follows the same pattern.
            mstr_StartDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property EndDate() As String
        Get
            Return mstr_EndDate
        End Get
        Set
            mstr_EndDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property ComputerName() As String
        Get
            Return mstr_ComputerName
        End Get
        Set
            mstr_ComputerName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property OSVersion() As String
        Get
            Return mstr_OSVersion
        End Get
        Set
            mstr_OSVersion = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property WPFVersion() As String
        Get
            Return mstr_WPFVersion
        End Get
        Set
            mstr_WPFVersion = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property StartFileVersion() As String
        Get
            Return mstr_StartFileVersion
        End Get
        Set
            mstr_StartFileVersion = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Sub New()
        ' This sets the culture for the whole calling thread, not just this object, so later
        ' Date.Now.ToString calls on that thread produce en-US month-first text for the date
        ' columns.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    Public Sub InitializeUserSessionTracking()
        'Purpose:  To start a new user tracking session for SmartClient
        Try
            ' A separate instance is built and filled instead of Me; only its resulting SessionID
            ' leaves the method, through sint_WC_SessionID.
            Dim lobj_WC_Session As New Belbenix.IG_WC_Session

            ' One timestamp feeds both StartDate and EndDate, so a new session starts with zero
            ' length until CloseUserSessionTracking overwrites EndDate.
            Dim lstr_CurDateTime As String = Date.Now.ToString
            lobj_WC_Session.UserNum = WC_ApplicationManager.ApplicationInstance.WC_UserNum
            lobj_WC_Session.StartDate = lstr_CurDateTime
            lobj_WC_Session.EndDate = lstr_CurDateTime
            lobj_WC_Session.ComputerName = Environment.MachineName
            lobj_WC_Session.OSVersion = Environment.OSVersion.VersionString
            ' The version lookups sit in their own empty Catch so that a missing executable does
            ' not stop the session insert. If the first lookup throws, the second is skipped and
            ' both version fields keep their quoted empty defaults.
            Try
                lobj_WC_Session.WPFVersion = FileVersionInfo.GetVersionInfo(Application.StartupPath() & "\SelvaTix.exe").FileVersion
                lobj_WC_Session.StartFileVersion = FileVersionInfo.GetVersionInfo(Application.StartupPath() & "\Belbenix_Start.exe").FileVersion
            Catch
            End Try
            lobj_WC_Session.InsertWC_Session()
            ' Later activity inserts and the closing update read this value. If the insert throws,
            ' this line is not reached and the variable keeps its previous value.
            sint_WC_SessionID = lobj_WC_Session.SessionID
        Catch ex As System.Exception
            Throw ex
        End Try

    End Sub

    Public Sub AddUserFormSessionTrackingData(ByVal FormObject As System.Windows.Forms.Form)
        Try
            ' Select Case True runs the first Case whose TypeOf test is true; the three listed
            ' form types land in empty branches and insert nothing here.
            Select Case True
                Case TypeOf FormObject Is frmProfilesMain  'These forms are handled in the actual form code for design reasons
                Case TypeOf FormObject Is frmTasksMain  'These forms are handled in the actual form code for design reasons
                Case TypeOf FormObject Is frmTaskUserTime  'These forms are handled in the actual form code for design reasons
                Case Else
                    ' Every other form gets one activity row: the form's Name, type SmartClient,
                    ' blank function, module and report path, and UniqueIDName and UniqueIDValue
                    ' left at their defaults.
                    Dim lobj_Activity As New Belbenix.IG_WC_Session_Activity

                    lobj_Activity.ActivityDate = Date.Now.ToString
                    lobj_Activity.ActivityName = FormObject.Name
                    lobj_Activity.ActivityType = "SmartClient"
                    lobj_Activity.FunctionName = ""
                    lobj_Activity.ModuleName = ""
                    lobj_Activity.ReportPath = ""
                    lobj_Activity.SessionID = sint_WC_SessionID
                    lobj_Activity.InsertWC_Session_Activity()
            End Select

        Catch ex As System.Exception
            Throw ex
        End Try

    End Sub
    Public Sub CloseUserSessionTracking()
        'Purpose:  To end a tracking session
        Try
            Dim lobj_Data As New IG_Data("")

            Dim lstr_CurDateTime As String = Date.Now.ToString
            ' Only EndDate changes. The timestamp is quoted inline instead of going through the
            ' EndDate property, and the row is chosen by the shared sint_WC_SessionID, not by this
            ' object's mint_SessionID.
            lobj_Data.ExecuteUpdateCommand("Update WC_Session Set EndDate = '" & Date.Now.ToString & "' Where SessionID = " & sint_WC_SessionID.ToString)
            lobj_Data.Dispose()
        Catch ex As System.Exception
            Throw ex
        End Try

    End Sub


    Public Sub InsertWC_Session()
        Try
            Dim lobj_Data As New IG_Data("")
            ' Whatever ExecuteInsertCommand returns becomes SessionID, which UpdateWC_Session and
            ' DeleteWC_Session then use as their key. UserNum goes in unquoted, while each string
            ' field supplies its own quotes.
            mint_SessionID = lobj_Data.ExecuteInsertCommand("Insert Into WC_Session(UserNum, " &
                                      "StartDate, " &
                                      "EndDate, " &
                                      "ComputerName, " &
                                      "OSVersion, " &
                                      "WPFVersion, " &
                                      "StartFileVersion" &
                                      ")VALUES(" &
                                      mint_UserNum.ToString & ", " &
                                      mstr_StartDate & ", " &
                                      mstr_EndDate & ", " &
                                      mstr_ComputerName & ", " &
                                      mstr_OSVersion & ", " &
                                       mstr_WPFVersion & ", " &
                                       mstr_StartFileVersion &
                                      ")")
            lobj_Data.Dispose()
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub
    Public Sub UpdateWC_Session()
        Try
            Dim lobj_Data As New IG_Data("")
            ' This rewrites every column of the row whose SessionID equals mint_SessionID; on an
            ' object that was never inserted or assigned, that key is 0.
            lobj_Data.ExecuteUpdateCommand("Update WC_Session Set " &
                                            "UserNum = " & mint_UserNum.ToString & " , " &
                                            "StartDate = " & mstr_StartDate & " , " &
                                            "EndDate = " & mstr_EndDate & " , " &
                                            "ComputerName = " & mstr_ComputerName & " , " &
                                            "OSVersion = " & mstr_OSVersion & " , " &
                                             "WPFVersion = " & mstr_WPFVersion & " , " &
                                             "StartFileVersion = " & mstr_StartFileVersion &
                                            " Where SessionID = " & mint_SessionID.ToString)
            lobj_Data.Dispose()
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub
    Public Sub DeleteWC_Session()
        Try
            Dim lobj_Data As New IG_Data("")
            ' Only the WC_Session row keyed by mint_SessionID is removed; activity rows that carry
            ' the same SessionID are left in WC_Session_Activity.
            lobj_Data.ExecuteUpdateCommand("Delete From WC_Session" &
                                           " Where SessionID = " & mint_SessionID.ToString)
            lobj_Data.Dispose()
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub


End Class
