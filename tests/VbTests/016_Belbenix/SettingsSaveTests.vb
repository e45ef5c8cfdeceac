Imports System.Data.SqlClient
Imports System.Reflection
Imports BelreNo
Imports Belbenix
Imports Xunit

''' <summary>
''' The settings screen (frmSettings) on a fresh database: GetSettings loads the schema's one Settings
''' row, and the save, UpdateSettingsTable, reads every column of the changed row through the typed
''' accessors and writes them with IG_Settings.UpdateSettings, the Informz and MailChimp managers.
''' </summary>
Public Class SettingsSaveTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Private ReadOnly mstr_ConnectionString As String
    Private ReadOnly mstr_OldConnectionString As String
    Private ReadOnly mobj_OldLicenseContext As System.ComponentModel.LicenseContext

    Public Sub New(fixture As SqlServerFixture)
        mstr_ConnectionString = fixture.ConnectionString
        mstr_OldConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        WC_ApplicationManager.ApplicationInstance.ConnectionString = fixture.ConnectionString
        ' Design time: WC_WindowsForm then takes session 0 instead of asking the WPF main window.
        mobj_OldLicenseContext = System.ComponentModel.LicenseManager.CurrentContext
        System.ComponentModel.LicenseManager.CurrentContext = New System.ComponentModel.Design.DesigntimeLicenseContext()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        System.ComponentModel.LicenseManager.CurrentContext = mobj_OldLicenseContext
        WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_OldConnectionString
    End Sub

    Private Shared Function Member(Of T)(form As Object, name As String) As T
        Return CType(form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(form, Nothing), T)
    End Function

    Private Shared Sub Invoke(form As Object, name As String)
        Try
            form.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(form, Nothing)
        Catch ex As TargetInvocationException
            System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
    End Sub

    Private Function Scalar(sql As String) As Object
        Using cn As New SqlConnection(mstr_ConnectionString), cmd As New SqlCommand(sql, cn)
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    <Fact>
    Public Sub TheSettingsRowOfAFreshDatabaseIsEditedAndSaved()
        Dim messages As New List(Of String)
        Dim watcher As System.Threading.Thread = MessageBoxes.Watch(messages)
        Using form As IDisposable = CType(Activator.CreateInstance(GetType(IG_Settings).Assembly.GetType("Belbenix.frmSettings", True)), IDisposable)
            ' What the form's Load (GetSetUp) does first: its connection points at the application database.
            Member(Of SqlConnection)(form, "SqlConnection1").ConnectionString = mstr_ConnectionString
            ' The pick lists whose selection is bound to the row show a DataSet's "Table.Column" list, which Mono
            ' does not list (on refilling the row their SelectedValue binding throws there); they take no part here.
            For Each pickList As String In {"ddSMTPDeliveryMethod", "ddWebControlApprovalRole", "ddCCProcessMethod", "ddPaymentType", "ddAffinity_ContentTypeID", "ddAffinity_AffCodeTypeID"}
                Member(Of Object)(form, pickList).DataBindings.Clear()
            Next
            Invoke(form, "GetSettings")
            Dim settings As DataTable = Member(Of DataSet)(form, "DsSettings1").Tables("Settings")
            Dim row As DataRow = Assert.Single(settings.Rows.Cast(Of DataRow)())
            ' An edit on the screen: an SMTP server, the ZIP lookup and the event registration audit turned on.
            row("COM_SMTPServer") = "mail.example.org"
            row("ZIP_EnableLookup") = "True"
            row("AUDIT_EventRegistration") = True
            Invoke(form, "UpdateSettingsTable")
        End Using
        watcher.Abort()
        ' (The dashboard users pick list, a "Table.Column" list too, reports its empty selection under Mono.)
        Assert.Equal({"Settings Saved"}, messages.Where(Function(m) Not m.Contains("System.Data.DataViewManager")).Distinct().ToArray())

        Assert.Equal("mail.example.org", CStr(Scalar("SELECT COM_SMTPServer FROM Settings")))
        Assert.True(CBool(Scalar("SELECT AUDIT_EventRegistration FROM Settings")))
        Assert.True(CBool(Scalar("SELECT ZIP_EnableLookup FROM Settings")))
        ' What the rest of the program reads back from the saved row.
        Dim saved = WC_SystemSettingsManager.GetSystemSettings()
        Assert.True(saved.ZIP_EnableLookup)
        Assert.False(saved.ARBEnabled)
    End Sub

    ''' <summary>
    ''' The listing screen's setup (frmListingInsert.GetSetup) reads the WebSettings row and sets its map
    ''' box from DIR_ShowMapLink, a Boolean.
    ''' </summary>
    <Fact>
    Public Sub TheWebSettingsRowOfAFreshDatabaseGivesTheMapSetting()
        Dim settings As New IG_Settings
        settings.GetWebSettingsData()
        Dim showMap As Boolean = settings.GetWebSettingsValue("DIR_ShowMapLink")
        Assert.False(showMap)
        Scalar("UPDATE WebSettings SET DIR_ShowMapLink = 1")
        showMap = settings.GetWebSettingsValue("DIR_ShowMapLink")
        Assert.True(showMap)
    End Sub

End Class
