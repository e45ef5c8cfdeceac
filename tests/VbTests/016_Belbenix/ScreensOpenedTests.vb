Imports System.Data.SqlClient
Imports System.Reflection
Imports BelreNo
Imports Belbenix
Imports Xunit

''' <summary>
''' The WPF main window as 016's screens reach it (WC_WindowsFormApplication.GetWPFMainWindow().WPF_ApplicationHelper,
''' WC_WindowsForm.ShowInSelvaTix's MainWindow.AddTab): WPF does not run on Mono, so this window, set as the main
''' window of tests/WpfHost's Application, keeps each screen handed to it in a tab.
''' </summary>
Public Class WorkspaceWindow
    Inherits System.Windows.Window

    Public ReadOnly Tabs As New List(Of Object)

    Public ReadOnly Property WPF_ApplicationHelper As Object
        Get
            Return Me
        End Get
    End Property

    Public Sub AddWorkspaceTab(frm As Object, UseExistingIfExists As Boolean, Title As String, ToolTip As String)
        Tabs.Add(frm)
    End Sub

    Public Sub AddTab(frm As Object)
        Tabs.Add(frm)
    End Sub

    ''' <summary>Makes this the WPF program's main window; Dispose leaves the program without one again.</summary>
    Public Shared Function Open() As WorkspaceWindow
        Dim window As New WorkspaceWindow
        If System.Windows.Application.Current Is Nothing Then
            Dim app As New System.Windows.Application
        End If
        System.Windows.Application.Current.MainWindow = window
        Return window
    End Function

    Public Sub Close()
        System.Windows.Application.Current.MainWindow = Nothing
    End Sub
End Class

''' <summary>
''' Screens that nothing opened, opened from the place that calls for them: the posting screen from the main window's
''' Revenue > Post Transactions item, and an event sign-up from the event screen's sign-up list.
''' </summary>
Public Class ScreensOpenedTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Private ReadOnly mstr_ConnectionString As String
    Private ReadOnly mstr_OldConnectionString As String
    Private ReadOnly mobj_OldLicenseContext As System.ComponentModel.LicenseContext
    Private ReadOnly mobj_Window As WorkspaceWindow

    Public Sub New(fixture As SqlServerFixture)
        mstr_ConnectionString = fixture.ConnectionString
        mstr_OldConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        WC_ApplicationManager.ApplicationInstance.ConnectionString = fixture.ConnectionString
        ' WC_WindowsForm reads its session ID from the WPF main window; in design-time mode it takes 0 instead.
        mobj_OldLicenseContext = System.ComponentModel.LicenseManager.CurrentContext
        System.ComponentModel.LicenseManager.CurrentContext = New System.ComponentModel.Design.DesigntimeLicenseContext()
        mobj_Window = WorkspaceWindow.Open()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The screens opened here are closed with the test, as closing their tabs would.
        For Each screen As Object In mobj_Window.Tabs
            screen.Dispose()
        Next
        mobj_Window.Close()
        System.ComponentModel.LicenseManager.CurrentContext = mobj_OldLicenseContext
        WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_OldConnectionString
    End Sub

    Private Shared Function Member(form As Object, name As String) As Object
        Return form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(form, Nothing)
    End Function

    Private Shared Sub Invoke(form As Object, name As String, ParamArray args() As Object)
        Try
            form.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(form, args)
        Catch ex As TargetInvocationException
            System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
    End Sub

    Private Shared Function Screen(name As String) As Object
        Return Activator.CreateInstance(GetType(IG_Invoice).Assembly.GetType("Belbenix." & name, True))
    End Function

    Private Function Scalar(sql As String) As Object
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    <Fact>
    Public Sub ThePostTransactionsItemOfTheMainWindowOpensThePostingScreen()
        Dim main As Object = Screen("frmMain")
        Member(main, "PostTransactionsToolStripMenuItem").PerformClick()

        main.Dispose()
        Dim opened As Object = Assert.Single(mobj_Window.Tabs)
        Assert.Equal("Belbenix.frmPostTransactions", opened.GetType().FullName)
    End Sub

    <Fact>
    Public Sub ASignUpDoubleClickedInTheEventScreenOpensInTheSignUpScreen()
        Dim eventID As Integer = CInt(Scalar("INSERT INTO EventList (EventName, EventDate, Location) VALUES ('Spring Gala', '2031-04-12', 'Main Hall'); SELECT SCOPE_IDENTITY()"))
        Dim signUpID As Integer = CInt(Scalar("INSERT INTO EventSignUps (EventID, ProfileID, FName, LName, OrgName, CC_CardNumber, Attendees, DateCreated) " &
                                              "VALUES (" & eventID & ", 0, 'Jo', 'Smith', '', '', 2, GETDATE()); SELECT SCOPE_IDENTITY()"))

        ' What the event browser hands the event screen, and its Load's list binding and loading (less
        ' FormSetUp.ApplyDefaults, whose grid menus need WPF).
        Dim events As Object = Screen("frmEventsMain")
        events.AddEventID(eventID)
        Dim signUps As Object = Member(events, "dgEventSignUps")
        signUps.DataSource = Member(events, "DsEventSignUps1")
        signUps.DataMember = "EventSignUps"
        events.GetEvents()
        Assert.Equal(1, CInt(signUps.Rows.Count))

        ' A double click on the sign-up's row.
        Dim cellArgs As Object = Activator.CreateInstance(signUps.GetType().Assembly.GetType("System.Windows.Forms.DataGridViewCellEventArgs", True), 1, 0)
        Invoke(events, "dgEventSignUps_CellDoubleClick", signUps, cellArgs)
        events.Dispose()

        Dim signUpScreen As Object = Assert.Single(mobj_Window.Tabs)
        Assert.Equal("Belbenix.frmEventSignUpMain", signUpScreen.GetType().FullName)
        Assert.Equal(eventID, CInt(signUpScreen.EventID))
        ' The sign-up screen loads the sign-up it was opened for (its Load's steps less FormSetUp.ApplyDefaults: the
        ' item and payment type lists, then the sign-ups).
        Invoke(signUpScreen, "GetEventItems")
        Invoke(signUpScreen, "GetPaymentTypes")
        ' Mono lists nothing from a ComboBox bound to a DataSet with "Table.Column" members (Windows does), and then
        ' fails the item's SelectedValue binding: the item list is bound to its table here.
        Dim items As Object = Member(signUpScreen, "ddEventItem")
        items.DataSource = CType(Member(signUpScreen, "DsEventItemPickList1"), DataSet).Tables("EventPrice")
        items.DisplayMember = "Descr"
        items.ValueMember = "EventPriceID"
        Invoke(signUpScreen, "GetEventSignUps")
        Dim loaded As DataTable = CType(Member(signUpScreen, "DsEventSignUp1"), DataSet).Tables("EventSignUps")
        Assert.Equal(signUpID, CInt(Assert.Single(loaded.Rows.Cast(Of DataRow)())("EventSignUpID")))
        Assert.Equal("Smith, Jo", CStr(loaded.Rows(0)("DisplayName")))
    End Sub
End Class
