Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports BelreNo
Imports Belbenix
Imports Xunit

''' <summary>
''' 016 screens (frmM..frmZ) whose opening stopped against the SQL Server stand-in, opened as their Load handler does
''' (less FormSetUp.ApplyDefaults, which needs WPF, not on Mono).
''' </summary>
Public Class ScreensOpeningMTests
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
        mobj_OldLicenseContext = System.ComponentModel.LicenseManager.CurrentContext
        System.ComponentModel.LicenseManager.CurrentContext = New System.ComponentModel.Design.DesigntimeLicenseContext()
        ' The Web API that the screens' file clients are made for, found through the environment configuration.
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

    Private Sub Execute(sql As String)
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub TheOptionalRevenueItemsScreenOpensOnAStoredRebalanceItem()
        Execute("INSERT INTO RevenueItems (ItemNum, ItemName, Inactive) VALUES (8801, 'Dues', 0)")
        Execute("INSERT INTO RevenueItems (ItemNum, ItemName, Inactive) VALUES (8802, 'Building fund', 0)")
        Execute("INSERT INTO RevenueItemsOptional (ItemNum, Descr, FlatAmount, PercentOfLineItemAmount, ItemNum_Optional, OptIn, Action, ForceModification, IsOptional, IsHidden, IsCustomAmount, UseLineItemApplyDate, Inactive, RebalanceAdjustmentTypeId) " &
                "VALUES (8801, 'Fund share', 10, 0, 8802, 1, 2, 0, 1, 0, 0, 0, 0, 0)")

        Using form As IDisposable = CType(Screen("frmRevenueItemsOptionalCodes"), IDisposable)
            ' GetSetUp's steps: the program's connection, the revenue items, the adjustment types, then the optional
            ' items, whose first row's action the action list shows.
            Member(form, "SqlConnection1").ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
            Invoke(form, "GetRevenueItems")
            Invoke(form, "GetAdjustmentTypes")
            Invoke(form, "GetRevenueItemsOptional")
            Dim row As DataRow = Assert.Single(CType(Member(form, "DsRevenueItemsOptional"), DataSet).Tables("RevenueItemsOptional").Rows.Cast(Of DataRow)())
            Assert.Equal(2, CInt(row("Action")))
            Assert.True(CBool(row("OptIn")))
            Assert.Equal(8802, CInt(row("ItemNum_Optional")))
        End Using
    End Sub

    <Fact>
    Public Sub TheNewMenuItemScreenOpensOnADatabaseWithoutWebContentTypes()
        Using form As IDisposable = CType(Screen("frmWebMenuItemNew"), IDisposable)
            ' (Mono connects a list to its data source once its binding context is asked for, as showing the form does.)
            Dim contentTypes As Object = Member(form, "ddContentType")
            Dim webContentTypes As Object = Member(form, "ddWebContentType")
            Dim contexts() As Object = {contentTypes.BindingContext, webContentTypes.BindingContext}
            ' GetSetUp's content type lists: "None" and the stored types, and the stored types alone.
            Invoke(form, "GetContentTypes")
            Assert.Equal("None", CStr(contentTypes.Text))
            Assert.Equal(-1, CInt(webContentTypes.SelectedIndex))
        End Using
    End Sub
End Class
