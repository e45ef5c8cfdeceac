Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports BelreNo
Imports Belbenix
Imports Xunit

''' <summary>
''' Screens whose designer code reads resources, binds lists or casts stand-in controls, created and run through their
''' own handlers against the SQL Server and Web API stand-ins: a relation added between two profiles, a payment of two
''' invoices, two coupons, the membership distribution dashboard, the main window and the web content browser, a
''' one-time invoice's line filled from its revenue item, a web content record and the web preferences edited in their
''' bound boxes and saved.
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
        Dim watcher As System.Threading.Thread = MessageBoxes.Watch(messages, True)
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

    <Fact>
    Public Sub APaymentOfTwoInvoicesIsSavedWithItsPaymentType()
        Dim messages As New List(Of String)
        Dim watcher As System.Threading.Thread = MessageBoxes.Watch(messages, True)
        Dim profile As Integer = NewProfile("Bolt Supply")
        Dim itemNum As Integer = 7301
        Scalar("INSERT INTO RevenueItems (ItemNum, ItemName, Descr, UnitPrice, Taxable, Inactive, DuesType) VALUES (@ID, 'Dues', 'Annual dues', 100, 0, 0, 1)", itemNum)
        Dim check As Integer = CInt(Scalar("INSERT INTO PaymentTypes (PaymentType, Descr, CCGatewayID, CreditCardType) VALUES ('Check', 'Check', 0, 0); SELECT SCOPE_IDENTITY()"))
        Dim invoices As New List(Of Integer)
        For Each amount As Integer In {100, 60}
            Dim invoiceNum As Integer = CInt(Scalar("INSERT INTO Invoice (ProfileID, InvoiceDate, DateDue, AmountPaid, TotalCost, DateCreated) VALUES (@ID, GETDATE(), GETDATE(), 0, " & amount & ", GETDATE()); SELECT SCOPE_IDENTITY()", profile))
            Scalar("INSERT INTO InvoiceLineItem (InvoiceNum, ItemNum, Item, Descr, Quantity, UnitPrice, Amount, DateCreated) VALUES (@ID, " & itemNum & ", 'Dues', 'Annual dues', 1, " & amount & ", " & amount & ", GETDATE())", invoiceNum)
            invoices.Add(invoiceNum)
        Next

        ' What the profile's "new invoice payment" does: the screen for the profile, then its opening.
        Dim form As Object = Create("frmPaymentInsert")
        Member(Of Object)(form, "txtProfileID").Text = profile.ToString()
        ' Its opening (the Load handler's GetSetUp) less FormSetUp.ApplyDefaults, which needs WPF (not on Mono).
        ' (Mono connects a list to its data source once its binding context is asked for, as showing the form does.)
        Dim context As Object = Member(Of Object)(form, "ddPaymentType").BindingContext
        Invoke(form, "GetPaymentTypes")
        Invoke(form, "GetPaymentSources")
        Invoke(form, "GetOpenInvoiceLineItems", profile, 0)
        Member(Of Object)(form, "txtBatchNumber").Text = New IG_Batch().GetBatchNumber(Date.Now.Year)
        Assert.Equal("Check", CStr(Member(Of Object)(form, "ddPaymentType").Text))
        Assert.Equal(2, CInt(Member(Of Object)(form, "dgOpenLineItems").DataRows.Count))
        ' The amount typed in is spread over the open lines as the box is left.
        Member(Of Object)(form, "txtAmount").Text = "160"
        Invoke(form, "txtAmount_leave", form, EventArgs.Empty)
        Invoke(form, "cmdSave_Click", form, EventArgs.Empty)
        watcher.Abort()

        Assert.Contains("Are you sure you want to save this Payment?", messages)
        Dim paymentID As Integer = CInt(Scalar("SELECT PaymentHeaderID FROM PaymentHeader WHERE ProfileID = @ID", profile))
        Assert.Equal(check, CInt(Scalar("SELECT PaymentTypeID FROM PaymentHeader WHERE PaymentHeaderID = @ID", paymentID)))
        ' Each invoice's line paid in full, under the payment and its type.
        For Each invoiceNum As Integer In invoices
            Assert.Equal(CDbl(Scalar("SELECT Amount FROM InvoiceLineItem WHERE InvoiceNum = @ID", invoiceNum)),
                         CDbl(Scalar("SELECT SUM(Amount) FROM InvoicePayments WHERE PaymentHeaderID = " & paymentID & " AND PaymentTypeID = " & check & " AND InvoiceNumber = @ID", invoiceNum)))
        Next
    End Sub

    <Fact>
    Public Sub TwoCouponsAreApprovedAndSaved()
        Dim messages As New List(Of String)
        Dim watcher As System.Threading.Thread = MessageBoxes.Watch(messages, True)
        Dim profile As Integer = NewProfile("Corner Cafe")
        For Each title As String In {"Free coffee", "Half-price lunch"}
            Scalar("INSERT INTO Coupon (ProfileID, Title, Approved, CouponTypeID, DateCreated, DateChanged) VALUES (@ID, '" & title & "', 0, 0, GETDATE(), GETDATE())", profile)
        Next

        Dim form As Object = Create("frmCoupons")
        ' The screen's opening (its Load handler) less FormSetUp.ApplyDefaults, which needs WPF (not on Mono): the
        ' profiles and the unapproved coupons.
        Invoke(form, "GetCouponProfiles")
        Invoke(form, "GetCoupons", True)
        Dim rows As IEnumerable(Of Object) = CType(Member(Of Object)(form, "dgCoupons").DataRows, IEnumerable).Cast(Of Object)().ToList()
        Assert.Equal({"Free coffee", "Half-price lunch"}, rows.Select(Function(r) CStr(r.Cells("Title").Value)).ToArray())
        ' Both selected, "Approve", then "Save All Changes".
        For Each row As Object In rows
            row.IsSelected = True
        Next
        Invoke(form, "MenuItem3_Click", form, EventArgs.Empty)
        Invoke(form, "MenuItem1_Click", form, EventArgs.Empty)
        watcher.Abort()

        Assert.Contains("Changes Saved", messages)
        Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM Coupon WHERE Approved = 1 AND ProfileID = @ID", profile)))
    End Sub

    <Fact>
    Public Sub TheMembershipDistributionDashboardCountsTwoMembers()
        Dim small As Integer = NewProfile("Small Shop")
        Dim large As Integer = NewProfile("Large Works")
        Scalar("UPDATE Profile SET Member = 1, Inactive = 0, EmployeesFT = 10 WHERE ProfileID = @ID", small)
        Scalar("UPDATE Profile SET Member = 1, Inactive = 0, EmployeesFT = 400 WHERE ProfileID = @ID", large)

        Dim form As Object = Create("frmMembershipDistributionDashboard")
        ' The background worker's work and its completion, as the Load starts them.
        Invoke(form, "BackgroundWorker1_DoWork", form, New System.ComponentModel.DoWorkEventArgs(Nothing))
        Invoke(form, "BackgroundWorker1_RunWorkerCompleted", form, New System.ComponentModel.RunWorkerCompletedEventArgs(Nothing, Nothing, False))

        Assert.Equal("2", CStr(Member(Of Object)(form, "lblTotalMembers").Text))
        Dim points As IEnumerable(Of Object) = CType(Member(Of Object)(form, "chartMembershipDistribution").Series(0).Points, IEnumerable).Cast(Of Object)().ToList()
        Assert.Equal(2.0, points.Sum(Function(p) CDbl(p.YValues(0))))
        Assert.Equal(1.0, CDbl(points.First().YValues(0)))
    End Sub

    <Fact>
    Public Sub TheMainWindowAndTheWebContentBrowserAreCreated()
        Dim form As Object = Create("frmMain")
        Assert.Equal(2, CInt(Member(Of Object)(form, "ImageList2").Images.Count))
        Scalar("INSERT INTO WebContentType (ContentType) VALUES ('Pages')")
        Scalar("INSERT INTO WebContent (ContentTitle, ContentFormat, FileType, ContentTypeID, Approved, Expires, Internal, RoleID, ContentDate, DateCreated) VALUES ('About us', 'HTML', '', (SELECT MAX(ContentTypeID) FROM WebContentType), 1, 0, 0, 0, GETDATE(), GETDATE())")

        Dim browser As Object = Create("frmWebContentBrowser")
        ' Its opening (GetSetUp) less FormSetUp.ApplyDefaults, which needs WPF (not on Mono), then its first search.
        Invoke(browser, "GetReferralTypes")
        Invoke(browser, "GetContentTypes")
        Invoke(browser, "GetContentFormat")
        Invoke(browser, "GetWebContent", True)
        Dim tree As Object = Member(Of Object)(browser, "tvWebContent")
        Assert.Equal("Pages", CStr(tree.Nodes(0).Text))
        Assert.StartsWith("About us (", CStr(tree.Nodes(0).Nodes(0).Text)) ' its title and content ID
    End Sub

    <Fact>
    Public Sub AOneTimeInvoiceLineTakesItsAmountFromItsRevenueItem()
        Dim messages As New List(Of String)
        Dim watcher As System.Threading.Thread = MessageBoxes.Watch(messages, True)
        Dim itemNum As Integer = 7401
        Scalar("INSERT INTO RevenueItems (ItemNum, ItemName, Descr, UnitPrice, Taxable, Inactive) VALUES (@ID, 'Booth', 'Trade show booth', 125, 0, 0)", itemNum)

        Dim form As Object = Create("frmInvoicesInsert")
        ' Its opening (GetSetUp) less FormSetUp.ApplyDefaults, which needs WPF (not on Mono): the new invoice and its line.
        Invoke(form, "GetNewInvoiceRow")
        Invoke(form, "GetNewLineItemRow")
        Dim line As Object = CType(Member(Of Object)(form, "dgLineItems").DataRows, IEnumerable).Cast(Of Object)().Single()
        ' The revenue item picked in the line's item cell.
        line.Cells("ItemNum").Value = itemNum
        watcher.Abort()

        Assert.Empty(messages)

        Assert.Equal("Trade show booth", CStr(line.Cells("Descr").Value))
        Assert.Equal(125.0, CDbl(line.Cells("UnitPrice").Value))
        Assert.Equal(125.0, CDbl(line.Cells("Amount").Value))
        Assert.Equal(125.0, CDbl(Member(Of DataSet)(form, "DsOneTimeInvoice1").Tables("InvoiceLineItem").Rows(0)("Amount")))
    End Sub
    <Fact>
    Public Sub TwoWebContentRecordsAreBrowsedAndOneIsEdited()
        Dim messages As New List(Of String)
        Dim watcher As System.Threading.Thread = MessageBoxes.Watch(messages, True)
        Dim ids As New List(Of Integer)
        For Each title As String In {"Welcome", "Contact us"}
            ids.Add(CInt(Scalar("INSERT INTO WebContent (ContentTitle, ContentFormat, FileType, ContentTypeID, HTML, Approved, Expires, Internal, RoleID, ContentDate, DateExpires, ApprovedDate, StartDate, DateCreated) VALUES ('" & title & "', 'HTML', '', 0, '<p>" & title & "</p>', 0, 0, 0, 0, GETDATE(), GETDATE(), GETDATE(), GETDATE(), GETDATE()); SELECT SCOPE_IDENTITY()")))
        Next

        ' What the web content browser's "open" does: the records' IDs, then the screen.
        Dim form As Object = Create("frmWebContentMain")
        For Each id As Integer In ids
            Invoke(form, "AddContentID", id)
        Next
        ' Its opening (GetSetUp) less FormSetUp.ApplyDefaults, which needs WPF (not on Mono): the connections and records.
        Member(Of Object)(form, "SqlConnection2").ConnectionString = mstr_ConnectionString
        ' (Mono connects the boxes to their binding source once their binding context is asked for, as showing the form does.)
        Dim context As Object = Member(Of Object)(form, "txtContentID").BindingContext
        Invoke(form, "GetWebContent")
        Assert.Equal(ids(0).ToString(), CStr(Member(Of Object)(form, "txtContentID").Text))
        Assert.Equal("Welcome", CStr(Member(Of Object)(form, "txtContentTitle").Text))
        ' "Next" shows the second record; its title and page title are edited and saved.
        Invoke(form, "cmdNext_Click", form, EventArgs.Empty)
        Assert.Equal(ids(1).ToString(), CStr(Member(Of Object)(form, "txtContentID").Text))
        ' (Windows' binding source takes the boxes' text at EndEdit; Mono's binding only as the box is left, and only once
        ' the box has its window, as showing the form gives it: both are done here.)
        For Each edit As String() In {New String() {"txtContentTitle", "Contact the office"}, New String() {"txtPageTitle", "Contact"}}
            Dim box As Object = Member(Of Object)(form, edit(0))
            Dim window As Object = box.Handle
            box.Text = edit(1)
            box.DataBindings("Text").WriteValue()
        Next
        Invoke(form, "cmdSave_Click", form, EventArgs.Empty)
        watcher.Abort()

        Assert.Contains("Web Content Saved.", messages)
        Assert.Equal("Contact the office", CStr(Scalar("SELECT ContentTitle FROM WebContent WHERE ContentID = @ID", ids(1))))
        Assert.Equal("Contact", CStr(Scalar("SELECT PageTitle FROM WebContent WHERE ContentID = @ID", ids(1))))
        Assert.Equal("Welcome", CStr(Scalar("SELECT ContentTitle FROM WebContent WHERE ContentID = @ID", ids(0))))
    End Sub
    <Fact>
    Public Sub WebPreferencesEditedInTheirBoxesAreSaved()
        Dim messages As New List(Of String)
        Dim watcher As System.Threading.Thread = MessageBoxes.Watch(messages, True)
        ' The settings and styles rows that the database is set up with.
        Dim settings As Integer = CInt(Scalar("SELECT MIN(ID) FROM WebSettings"))
        Dim preferences As Integer = CInt(Scalar("SELECT MIN(ID) FROM WebPreferences"))
        Scalar("UPDATE WebPreferences SET GENHeader_ForeColor = '#000000' WHERE ID = @ID", preferences)
        Dim menu As Integer = CInt(Scalar("INSERT INTO WebMenuStyle (FontName, FontSize) VALUES ('Arial', 10); SELECT SCOPE_IDENTITY()"))

        Dim form As Object = Create("frmWebPreferences")
        ' Its opening (GetSetUp) less FormSetUp.ApplyDefaults, which needs WPF (not on Mono): the stored values.
        Member(Of Object)(form, "SqlConnection1").ConnectionString = mstr_ConnectionString
        ' Mono's ComboBox lists nothing for a DataSet with a "Table.Column" member: the directory formats show the table directly.
        Dim formats As Object = Member(Of Object)(form, "ddDirectoryFormat")
        formats.DataSource = Member(Of DataSet)(form, "dsDirectoryFormats").Tables("Table1") : formats.DisplayMember = "Column1" : formats.ValueMember = "Column2"
        Invoke(form, "GetDirectoryFormats")
        Invoke(form, "GetDatabaseValues")
        ' The administrator's e-mail, news on, the general header's colour and the menu's font size are changed.
        ' (Mono's bindings take a box's value back only as the box is left, and only once it has its window, as showing the
        ' form gives it; Windows takes them at the saves' EndCurrentEdit: both are done here.)
        Dim edits As New List(Of Object())
        edits.Add(New Object() {"txtAdminEmail", "Text", "office@example.org"})
        edits.Add(New Object() {"chkEnableNews", "Checked", True})
        edits.Add(New Object() {"txtGSHeaderForeColor", "Text", "#336699"})
        edits.Add(New Object() {"FontSizeTextBox", "Text", "12"})
        For Each edit As Object() In edits
            Dim box As Object = Member(Of Object)(form, CStr(edit(0)))
            Dim window As Object = box.Handle
            Assert.NotEqual(CStr(edit(2)), CStr(CallByName(box, CStr(edit(1)), CallType.Get)))
            CallByName(box, CStr(edit(1)), CallType.Let, edit(2))
            box.DataBindings(CStr(edit(1))).WriteValue()
        Next
        Invoke(form, "cmdSave_Click", form, EventArgs.Empty)
        watcher.Abort()

        Assert.Contains("Web Preferences Saved", messages)
        Assert.Equal("office@example.org", CStr(Scalar("SELECT MO_AdminEmail FROM WebSettings WHERE ID = @ID", settings)))
        Assert.True(CBool(Scalar("SELECT MO_EnableNews FROM WebSettings WHERE ID = @ID", settings)))
        Assert.Equal("#336699", CStr(Scalar("SELECT GENHeader_ForeColor FROM WebPreferences WHERE ID = @ID", preferences)))
        Assert.Equal(12, CInt(Scalar("SELECT FontSize FROM WebMenuStyle WHERE ID = @ID", menu)))
    End Sub
End Class
