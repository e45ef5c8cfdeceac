' Checks which fields the profile browser offers, before and after the external-ID settings are
' turned on. The constructor and Dispose swap the shared connection string and the license context
' in and back out, as the other screen tests do. ProfileFields builds a new frmProfilesBrowser on
' each call, runs its GetDropDownItems, reads the ddProfileFields items as text and disposes the
' form. Because of that, the second call sees the settings rows as they stand after the test's
' updates.
Imports System.Data.SqlClient
Imports System.Reflection
Imports BelreNo
Imports Belbenix
Imports Xunit

''' <summary>
''' The profile browser's field list (GetDropDownItems on its Profile Info tab) reads the SmartClient config
''' settings UseExternalId and ExternalIdName: on a fresh database external IDs are off, and once the
''' setting stored under the group's name is turned on, the external ID's name is offered as a field.
''' </summary>
Public Class ProfilesBrowserSetupTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Private ReadOnly mstr_ConnectionString As String
    Private ReadOnly mstr_OldConnectionString As String
    Private ReadOnly mobj_OldLicenseContext As System.ComponentModel.LicenseContext

    Public Sub New(fixture As SqlServerFixture)
        mstr_ConnectionString = fixture.ConnectionString
        mstr_OldConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        WC_ApplicationManager.ApplicationInstance.ConnectionString = fixture.ConnectionString
        mobj_OldLicenseContext = System.ComponentModel.LicenseManager.CurrentContext
        System.ComponentModel.LicenseManager.CurrentContext = New System.ComponentModel.Design.DesigntimeLicenseContext()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        System.ComponentModel.LicenseManager.CurrentContext = mobj_OldLicenseContext
        WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_OldConnectionString
    End Sub

    Private Sub Execute(sql As String)
        ' One connection and command per statement; the row count is ignored.
        Using cn As New SqlConnection(mstr_ConnectionString), cmd As New SqlCommand(sql, cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>The fields that the Profile Info tab's list offers once GetDropDownItems has run.</summary>
    Private Shared Function ProfileFields() As List(Of String)
        ' Each call builds a new form, so settings changed between calls are read again. Using
        ' disposes the form once its items are read.
        Using form As IDisposable = CType(Activator.CreateInstance(GetType(IG_Settings).Assembly.GetType("Belbenix.frmProfilesBrowser", True)), IDisposable)
            Dim tabs As Object = form.GetType().GetProperty("TabControl1", BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(form, Nothing)
            ' Fails early if the form opens on another tab, since the list read below belongs to
            ' Profile Info.
            Assert.Equal("Profile Info", CStr(tabs.SelectedTab.Text))
            Try
                ' Searched as non-public only and called with no arguments, matching a
                ' parameterless method.
                form.GetType().GetMethod("GetDropDownItems", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, Nothing)
            Catch ex As TargetInvocationException
                System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            End Try
            Dim fields As Object = form.GetType().GetProperty("ddProfileFields", BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(form, Nothing)
            ' Each item is compared by its ToString text.
            Return CType(fields.Items, IEnumerable).Cast(Of Object)().Select(Function(x) x.ToString()).ToList()
        End Using
    End Function

    <Fact>
    Public Sub TheExternalIdIsOfferedOnceItsSettingIsOn()
        ' A custom field named 'Region' is expected in the list as "Custom Region".
        Execute("INSERT INTO CustomFields (Name) VALUES ('Region')")
        Dim fresh As List(Of String) = ProfileFields()
        Assert.Contains("Custom Region", fresh)
        Assert.DoesNotContain("Member Number", fresh)

        ' The UPDATE assumes a UseExternalId row already exists, while ExternalIdName is inserted
        ' fresh under the 'SmartClientSettings' group.
        Execute("UPDATE ConfigSettings SET SettingValue = 'True' WHERE SettingName = 'UseExternalId'")
        Execute("INSERT INTO ConfigSettings (SettingGroup, SettingName, SettingValue, SettingBatch, SettingSubBatch) VALUES ('SmartClientSettings', 'ExternalIdName', 'Member Number', '', '')")
        Assert.Contains("Member Number", ProfileFields())
    End Sub

End Class
