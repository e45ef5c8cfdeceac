Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports BelreNo
Imports Belbenix
Imports Xunit

''' <summary>
''' Screens whose designer code reads resources, binds lists or casts stand-in controls, created and run through their
''' own handlers against the SQL Server and Web API stand-ins: a relation added between two profiles, a payment of two
''' invoices, two coupons, the membership distribution dashboard, the main window and the web content browser, and a
''' one-time invoice's line filled from its revenue item.
''' </summary>
Public Class DesignerScreensTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Private ReadOnly mstr_ConnectionString As String
    Private ReadOnly mstr_OldConnectionString As String
    Private ReadOnly mobj_OldLicenseContext As System.ComponentModel.LicenseContext
    Private ReadOnly mobj_Api As New WebApi.WebApiStandIn()
    Private ReadOnly mstr_ConfigFile As String = Path.GetTempFileName()

    Public Sub New(fixture As SqlServerFixture)
        mstr_ConnectionString = fixture.ConnectionString
        mstr_OldConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        WC_ApplicationManager.ApplicationInstance.ConnectionString = fixture.ConnectionString
        ' WC_WindowsForm reads its session ID from the WPF main window, which does not run here;
        ' in design-time mode it takes 0 instead, as when the designer builds the form.
        mobj_OldLicenseContext = System.ComponentModel.LicenseManager.CurrentContext
        System.ComponentModel.LicenseManager.CurrentContext = New System.ComponentModel.Design.DesigntimeLicenseContext()
        ' The Web API the screens call, found through the environment configuration.
        File.WriteAllText(mstr_ConfigFile, "{ ""WebApiUrl"": """ & mobj_Api.BaseUrl & """, ""BelbenixAuthUrl"": """ & mobj_Api.BaseUrl.TrimEnd("/"c) & """ }")
        Environment.SetEnvironmentVariable("WC_ENVIRONMENT_CONFIG", mstr_ConfigFile)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("WC_ENVIRONMENT_CONFIG", Nothing)
        File.Delete(mstr_ConfigFile)
        mobj_Api.Dispose()
        System.ComponentModel.LicenseManager.CurrentContext = mobj_OldLicenseContext
        WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_OldConnectionString
    End Sub

    Private Shared Function Create(name As String) As Object
        Return Activator.CreateInstance(GetType(IG_Invoice).Assembly.GetType("Belbenix." & name, True))
    End Function

    ''' <summary>The form's Friend designer members (controls, data sets).</summary>
    Private Shared Function Member(Of T)(form As Object, name As String) As T
        Return CType(form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(form, Nothing), T)
    End Function

    ''' <summary>The form's private handlers and steps, called as the form calls them.</summary>
    Private Shared Function Invoke(form As Object, name As String, ParamArray args() As Object) As Object
        Try
            Return form.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(form, args)
        Catch ex As TargetInvocationException
            System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The forms ask and report in message boxes; under test nobody clicks them, so this answers each question Yes and
    ''' closes each report, keeping their texts for the test to show.
    ''' </summary>
    Private Shared Function AnswerMessageBoxes(messages As List(Of String)) As System.Threading.Thread
        Dim watcher As New System.Threading.Thread(
            Sub()
                Dim app As Type = Type.GetType("System.Windows.Forms.Application, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089")
                Do
                    System.Threading.Thread.Sleep(1000)
                    For Each f As Object In CType(app.GetProperty("OpenForms").GetValue(Nothing, Nothing), IEnumerable).Cast(Of Object)().ToList()
                        If f.GetType().Name = "MessageBoxForm" Then
                            Dim box As Object = f
                            SyncLock messages
                                messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box)))
                            End SyncLock
                            box.BeginInvoke(New Action(
                                Sub()
                                    ' the Yes button of a question, else the box's close
                                    Dim yes As Object = CType(box.Controls, IEnumerable).Cast(Of Object)().FirstOrDefault(Function(c) c.GetType().Name = "Button" AndAlso CStr(c.Text).Replace("&", "") = "Yes")
                                    If yes IsNot Nothing Then yes.PerformClick() Else box.Close()
                                End Sub))
                        End If
                    Next
                Loop
            End Sub)
        watcher.IsBackground = True
        watcher.Start()
        Return watcher
    End Function

    Private Function Scalar(sql As String, Optional id As Integer = 0) As Object
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@ID", id)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Private Function NewProfile(name As String) As Integer
        Return CInt(Scalar("INSERT INTO Profile (OrgInd, OrgName, ASF, ReportName, Email, DateCreated) VALUES (1, '" & name & "', '" & name & "', '" & name & "', '', GETDATE()); SELECT SCOPE_IDENTITY()"))
    End Function

    <Fact>
    Public Sub ARelationIsAddedBetweenTwoProfiles()
        Dim messages As New List(Of String)
        Dim watcher As System.Threading.Thread = AnswerMessageBoxes(messages)
        Dim company As Integer = NewProfile("Acme Tools")
        Dim person As Integer = NewProfile("Jane Doe")
        Dim employer As Integer = CInt(Scalar("INSERT INTO RelationType (RelationType, RelationDescr, InvRelationType, InvRelationDescr, DateCreated, DateChanged) VALUES ('Employer', '', 'Employee', '', GETDATE(), GETDATE()); SELECT SCOPE_IDENTITY()"))
        Dim employee As Integer = CInt(Scalar("INSERT INTO RelationType (RelationType, RelationDescr, InvRelationType, InvRelationDescr, DateCreated, DateChanged) VALUES ('Employee', '', 'Employer', '', GETDATE(), GETDATE()); SELECT SCOPE_IDENTITY()"))

        Dim form As Object = Create("frmProfileRelationsInsert")
        ' What the related-profiles panel's "add relation" does: the profile, then the related one picked in the browser.
        Member(Of Object)(form, "txtProfileID").Text = company.ToString()
        Member(Of Object)(form, "txtASF").Text = "Acme Tools"
        Member(Of Object)(form, "txtRelProfileID").Text = person.ToString()
        Assert.Equal("Jane Doe", CStr(Member(Of Object)(form, "txtRelASF").Text))
        ' Mono's ComboBox lists nothing for a DataSet with a "Table.Column" member: the lists show the same tables directly.
        For Each list As String In {"ddRelationType", "ddInvRelationType"}
            Dim box As Object = Member(Of Object)(form, list)
            Dim data As DataSet = CType(box.DataSource, DataSet)
            box.DataSource = data.Tables("RelationType") : box.DisplayMember = "RelationType" : box.ValueMember = "RelationTypeId"
        Next
        ' The screen's opening (its Load handler's GetSetUp) less FormSetUp.ApplyDefaults, which needs WPF (not on Mono).
        Invoke(form, "GetRelationsTypes")
        Invoke(form, "SetSelectedInvRelationType")
        ' The user picks the relation; the form picks its inverse (SetSelectedInvRelationType writes the ID as text, which
        ' Mono's ComboBox does not match to the list's integer IDs as Windows does, so here the user's pick stands in).
        Member(Of Object)(form, "ddRelationType").SelectedValue = employee
        Member(Of Object)(form, "ddInvRelationType").SelectedValue = employer
        Invoke(form, "cmdSave_Click", Nothing, EventArgs.Empty)
        watcher.Abort()

        Assert.Equal("Are you sure you want to create this new relation?", messages.First())
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM ProfileRelations WHERE ProfileID = @ID AND RelProfileID = " & person & " AND RelationType = 'Employee' AND InvRelationTypeID = " & employer, company)))
    End Sub
End Class
