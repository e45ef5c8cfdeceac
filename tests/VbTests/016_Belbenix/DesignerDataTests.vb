Imports System.Data.SqlClient
Imports System.Reflection
Imports BelreNo
Imports Belbenix
Imports Xunit

''' <summary>
''' Screens whose designer data sets, lists, components and typed DataSets were written back, each doing its job
''' through its own handlers against the SQL Server stand-in: the new profile wizard, the template manager, the pledge
''' screen, the invoice auto-generation preview, the event sign-up screen and the mail merge.
''' </summary>
Public Class DesignerDataTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Private ReadOnly mstr_ConnectionString As String
    Private ReadOnly mstr_OldConnectionString As String
    Private ReadOnly mobj_OldLicenseContext As System.ComponentModel.LicenseContext

    Public Sub New(fixture As SqlServerFixture)
        mstr_ConnectionString = fixture.ConnectionString
        mstr_OldConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        WC_ApplicationManager.ApplicationInstance.ConnectionString = fixture.ConnectionString
        ' WC_WindowsForm reads its session ID from the WPF main window, which does not run here;
        ' in design-time mode it takes 0 instead, as when the designer builds the form.
        mobj_OldLicenseContext = System.ComponentModel.LicenseManager.CurrentContext
        System.ComponentModel.LicenseManager.CurrentContext = New System.ComponentModel.Design.DesigntimeLicenseContext()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        System.ComponentModel.LicenseManager.CurrentContext = mobj_OldLicenseContext
        WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_OldConnectionString
    End Sub

    Private Shared Function NewForm(name As String) As Object
        Return Activator.CreateInstance(GetType(IG_Invoice).Assembly.GetType("Belbenix." & name, True))
    End Function

    ''' <summary>The form's Friend designer members (controls, data sets).</summary>
    Private Shared Function Member(Of T)(form As Object, name As String) As T
        Return CType(form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(form, Nothing), T)
    End Function

    ''' <summary>The form's own methods and handlers.</summary>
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

    <Fact>
    Public Sub AnOrganizationAndItsMainContactAreMadeThroughTheWizardsPages()
        Dim messages As New List(Of String)
        Dim watcher As System.Threading.Thread = MessageBoxes.Watch(messages)
        Dim employer As Integer = CInt(Scalar("INSERT INTO RelationType (RelationType, InvRelationType) VALUES ('Employer', 'Employee'); SELECT SCOPE_IDENTITY()"))
        Dim employee As Integer = CInt(Scalar("INSERT INTO RelationType (RelationType, InvRelationType, InvRelationTypeID) VALUES ('Employee', 'Employer', @ID); SELECT SCOPE_IDENTITY()", employer))
        Scalar("UPDATE RelationType SET InvRelationTypeID = @ID WHERE RelationTypeID = " & employer, employee)
        Scalar("INSERT INTO Affiliation (AffCode, Descr, IsAffinity) VALUES ('WIZCODE', 'Wizard code', 0)")
        ' the association's own address, which the wizard offers as the new profile's
        Scalar("UPDATE AssociationInfo SET State = 'DE', County = 'Kent', Zip = '19901', ZipExt = '', Country = 'USA'")

        Dim form As Object = NewForm("frmNewProfileWizard")
        ' The wizard's opening (its Load handler) less FormSetUp.ApplyDefaults, which needs WPF (not on Mono).
        For Each stepName As String In {"GetRelationsTypes", "GetStateDropDown", "GetUsersDropDownItems", "GetContactTypes", "GetAffiliationCodeList", "SetProspectCheckBoxSecurity", "CreateNewProfileWizardDataRow"}
            Invoke(form, stepName)
        Next
        Invoke(form, "ShowTabControl", "tp1")

        Dim pages As New List(Of String)
        Dim tabs As Object = Member(Of Object)(form, "TabControl1")
        pages.Add(CStr(tabs.SelectedTab.Name))
        Do While CBool(Member(Of Object)(form, "cmdNext").Enabled)
            Select Case CStr(tabs.SelectedTab.Name)
                Case "tp3"
                    Member(Of Object)(form, "txtOrgName").Text = "Wizard Works"
                    ' an affiliation code picked for the organization
                    Dim tree As Object = Member(Of Object)(form, "trvAffCodes")
                    For Each typeNode As Object In tree.Nodes
                        For Each codeNode As Object In typeNode.Nodes
                            If CStr(codeNode.Text) = "WIZCODE" Then tree.SelectedNode = codeNode
                        Next
                    Next
                    Invoke(form, "cmdAdd_Click", Nothing, EventArgs.Empty)
                    Assert.Equal("WIZCODE", CStr(Member(Of DataSet)(form, "dsAffCodes").Tables(0).Rows(0)("AffCode")))
                Case "tp4"
                    Member(Of Object)(form, "txtFName").Text = "Wanda"
                    Member(Of Object)(form, "txtLName").Text = "Walker"
                    Member(Of Object)(form, "txtTitle").Text = "Director"
                    Member(Of Object)(form, "txtMC_Email").Text = "wanda@example.org"
            End Select
            Invoke(form, "cmdNext_Click", Nothing, EventArgs.Empty)
            pages.Add(CStr(tabs.SelectedTab.Name))
        Loop
        ' the pages in the order GetNextTabPage walks them, ending on the last with Finish enabled
        Assert.Equal({"tp1", "tp3", "tp4", "tp5", "tp6", "tp11", "tp12", "tp13", "tp14"}, pages.ToArray())
        Assert.True(CBool(Member(Of Object)(form, "cmdFinish").Enabled))

        ' What Finish does once its question is answered Yes.
        Invoke(form, "SaveData")
        watcher.Abort()
        Assert.Equal({"Profile Saved"}, messages.Select(Function(m) m.Replace(vbCr, " ").Replace(vbLf, " ")).ToArray())

        Dim orgID As Integer = CInt(Scalar("SELECT ProfileID FROM Profile WHERE OrgName = 'Wizard Works' AND OrgInd = 1"))
        Dim contactID As Integer = CInt(Scalar("SELECT ProfileID FROM Profile WHERE LastName = 'Walker' AND FirstName = 'Wanda' AND OrgInd = 0"))
        Assert.Equal(contactID, CInt(Scalar("SELECT RelProfileID FROM ProfileRelations WHERE ProfileID = @ID AND MainContact = 1", orgID)))
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM AffPro WHERE ProfileID = @ID AND AffCode = 'WIZCODE'", orgID)))
    End Sub

    <Fact>
    Public Sub APageIsOpenedInTheTemplateManagerFromTheFtpServer()
        Dim app As WC_ApplicationManager = WC_ApplicationManager.ApplicationInstance
        Dim old As String() = {app.FTPRoot, app.FTPUsername, app.FTPPassword, app.FTPRoot2}
        Dim messages As New List(Of String)
        Dim watcher As System.Threading.Thread = MessageBoxes.Watch(messages)
        Using server As New FtpTestServer()
            server.PutFile("site/about.html", "<html><body>About the association</body></html>")
            app.FTPRoot = "127.0.0.1:" & server.Port
            app.FTPUsername = server.UserName
            app.FTPPassword = server.Password
            app.FTPRoot2 = ""
            Try
                Dim form As Object = NewForm("frmTemplateManager2")
                ' The screen's opening (GetSetUp) takes the FTP root from the settings and logs in.
                Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
                form.GetType().GetField("mstr_FTPRoot", flags).SetValue(form, app.FTPRoot)
                Invoke(form, "ConnectToFTP")
                ' The Web Files tab (TabControl1_SelectedIndexChanged) puts the screen in web file mode.
                Dim mode As FieldInfo = form.GetType().GetField("mobj_TemplateManagerMode", flags)
                mode.SetValue(form, [Enum].Parse(mode.FieldType, "WebFile"))
                ' The page picked in the server's file tree, then Get Web File.
                Dim tree As Object = Member(Of Object)(form, "tvWebFiles2")
                Dim folder As Object = tree.Nodes.Add("site")
                tree.SelectedNode = folder.Nodes.Add("about.html")
                Invoke(form, "mnuGetWebFile_Click", Nothing, EventArgs.Empty)
                watcher.Abort()

                Assert.Empty(messages)
                Assert.Equal("<html><body>About the association</body></html>", CStr(Member(Of Object)(form, "txtSource").Text))
                Assert.Equal("site", CStr(Member(Of Object)(form, "lblCurrentDirectory").Text))
                Assert.Equal("about.html", CStr(Member(Of Object)(form, "lblCurrentFile").Text))
            Finally
                app.FTPRoot = old(0) : app.FTPUsername = old(1) : app.FTPPassword = old(2) : app.FTPRoot2 = old(3)
            End Try
        End Using
    End Sub

    ''' <summary>A billing record as the billing screens save it (ApplyDateDay a day number, Contract text, FairShare a number).</summary>
    Private Function InsertBilling(profileID As Integer, itemNum As Integer, cycle As String, anchorMonth As Integer, startingYear As Integer, amount As Double, Optional pledgeID As Integer = 0) As Integer
        Return CInt(Scalar("INSERT INTO Billing (ProfileID, AnchorMonth, AnchorDay, StartingYear, RevenueItem, ItemNum, Quantity, UnitPrice, BasePrice, FlatFee, BillingCycle, AmountPerCycle, " &
                           "YearlyAmount, Notes, DateCreated, SoldBy, Descr, Options, Attention, Taxable, InvoiceSeparately, BillManually, ServicePeriod_StartPeriodDay, ServicePeriod_EndPeriodDay, " &
                           "ApplyDateDay, Inactive, BillingExpires, Contract, FairShare, PledgeID, IsARB) VALUES (@ID, " & anchorMonth & ", 1, " & startingYear & ", 'Dues', " & itemNum & ", 1, " & amount &
                           ", 0, 0, '" & cycle & "', " & amount & ", " & amount & ", '', '2025-01-05', 0, 'Dues', '', '', 0, 0, 0, 1, 31, 15, 0, 0, 'C-17', 0.5, " & pledgeID & ", 0); SELECT SCOPE_IDENTITY()", profileID))
    End Function

    Private Function InsertProfile(name As String) As Integer
        Return CInt(Scalar("INSERT INTO Profile (OrgInd, OrgName, ASF, Inactive) VALUES (1, '" & name & "', '" & name & "', 0); SELECT SCOPE_IDENTITY()"))
    End Function

    <Fact>
    Public Sub APledgeIsShownWithItsBillingRecords()
        Scalar("INSERT INTO RevenueItems (ItemNum, ItemName, Inactive) VALUES (@ID, 'Building fund', 0)", 7201)
        Dim profileID As Integer = InsertProfile("Pledger Inc")
        Dim pledgeID As Integer = CInt(Scalar("INSERT INTO Pledge (PledgeCampaignID, ProfileID, StartDate, EndDate, PledgeLevel, AssignedTo, PledgeTotal, PledgeYears, Notes, ItemNum, BillingCycle, Custom1, Custom2, Custom3, Custom4, Custom5) " &
                                           "VALUES (0, @ID, '2025-01-01', '2026-12-31', '', 0, 1200, '2', 'Two years', 7201, 'Every 12 Months', '', '', '', '', ''); SELECT SCOPE_IDENTITY()", profileID))
        InsertBilling(profileID, 7201, "Every 12 Months", 1, 2025, 600, pledgeID)
        InsertBilling(profileID, 7201, "Every 12 Months", 1, 2026, 600, pledgeID)

        Dim form As Object = NewForm("frmPledgeMain")
        ' What the pledge browser does before showing the screen, then the screen's opening (its Load handler less
        ' FormSetUp.ApplyDefaults, which needs WPF): the pledge and its billing records and invoice lines.
        Invoke(form, "AddPledgeID", pledgeID)
        Invoke(form, "GetPledges")

        Dim billings As DataTable = Member(Of DataSet)(form, "DsBillingSelector1").Tables("Billing")
        Assert.Equal(2, billings.Rows.Count)
        Assert.All(billings.Rows.Cast(Of DataRow)(), Sub(r)
                                                           Assert.Equal(15, CInt(r("ApplyDateDay")))
                                                           Assert.Equal("C-17", CStr(r("Contract")))
                                                           Assert.Equal("Pledger Inc", CStr(r("ASF")))
                                                       End Sub)
        Assert.Equal("600.00", CStr(Member(Of Object)(form, "tbAmountPerCycle").Text))
        Assert.Equal("1200.00", CStr(Member(Of Object)(form, "tbAmountDue").Text))
    End Sub

    <Fact>
    Public Sub ThePreviewOfAutoGeneratedInvoicesHoldsTheBillingsDueInTheMonth()
        Scalar("INSERT INTO RevenueItems (ItemNum, ItemName, Inactive, DuesType) VALUES (@ID, 'Annual dues', 0, 1)", 7301)
        Dim first As Integer = InsertBilling(InsertProfile("Alpha Co"), 7301, "Every 12 Months", 1, 2025, 300)
        Dim second As Integer = InsertBilling(InsertProfile("Beta Co"), 7301, "Every Month", 1, 2025, 25)
        ' a monthly billing that starts in May of the year: not due in January yet
        InsertBilling(InsertProfile("Gamma Co"), 7301, "Every Month", 5, 2027, 25)

        Dim form As Object = NewForm("frmInvoicesAutoGenerate")
        ' The screen's opening (GetSetUp) less FormSetUp.ApplyDefaults, which needs WPF; January of the apply year.
        Member(Of Object)(form, "ddAnchorMonth").SelectedIndex = 0
        Invoke(form, "GetRevenueItems")
        Member(Of Object)(form, "txtApplyYear").Text = "2027"
        Invoke(form, "cmdPreviewInvoices_Click", Nothing, EventArgs.Empty)

        Dim preview As DataTable = Member(Of DataSet)(form, "DsBillingsAndProfiles1").Tables(0)
        Assert.Equal({first, second}, preview.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("BillingID"))).OrderBy(Function(i) i).ToArray())
        Assert.Equal({"Alpha Co", "Beta Co"}, preview.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("ASF"))).ToArray())
        Assert.Equal(15, CInt(preview.Rows(0)("ApplyDateDay")))
        Assert.True(CBool(Member(Of Object)(form, "cmdGenerate").Enabled))
    End Sub

    <Fact>
    Public Sub TheEventSignUpScreenIsSetUpAndPayingInAdvanceByCardPicksTheCardType()
        Dim messages As New List(Of String)
        Dim watcher As System.Threading.Thread = MessageBoxes.Watch(messages)
        Scalar("INSERT INTO PaymentTypes (PaymentType, CreditCardType) VALUES ('Check (sign-up)', 0)")
        Dim cardType As Integer = CInt(Scalar("INSERT INTO PaymentTypes (PaymentType, CreditCardType) VALUES ('Visa (sign-up)', 1); SELECT SCOPE_IDENTITY()"))
        Scalar("INSERT INTO EventPrice (EventID, Descr, AttendeesForItem, UnitPrice, BasePrice, FlatFee, ItemNum, Taxable) VALUES (@ID, 'Dinner', 1, 40, 0, 0, 0, 0)", 8101)

        Dim form As Object = NewForm("frmEventSignUpInsert")
        ' Mono's ComboBox does not list or select through a DataSet's "Table.Column" members as Windows does: the lists
        ' show the same tables directly (the related profiles as GetProfileRelations shows them).
        For Each list As String() In {New String() {"ddRelatedProfiles", "DsRelatedProfilesPickList1", "ProfileID", "ASF"},
                                      New String() {"ddPaymentType", "DsEventsPaymentTypePickList1", "PaymentTypeID", "PaymentType"}}
            Dim box As Object = Member(Of Object)(form, list(0))
            box.DataSource = Member(Of DataSet)(form, list(1)).Tables(0)
            box.ValueMember = list(2) : box.DisplayMember = list(3)
        Next
        Member(Of Object)(form, "txtEventID").Text = "8101"
        ' The screen's opening (GetSetUp) less FormSetUp.ApplyDefaults, which needs WPF.
        Invoke(form, "GetPaymentTypes")
        Invoke(form, "GetEventItems")
        Dim types As DataTable = Member(Of DataSet)(form, "DsEventsPaymentTypePickList1").Tables(0)
        Assert.Equal(0, CInt(types.Rows(0)("PaymentTypeID")))
        Assert.True(types.Rows.Cast(Of DataRow)().Any(Function(r) CInt(r("PaymentTypeID")) = cardType AndAlso CBool(r("CreditCardType"))))
        Assert.Equal(1, Member(Of DataSet)(form, "DsEventItemPickList1").Tables(0).Rows.Count)

        ' Paying in advance by card picks the card type and makes the sign-up invoiced.
        Member(Of Object)(form, "rdoPayAdvanceCreditCard").Checked = True
        watcher.Abort()
        Assert.Empty(messages)
        Assert.Equal(cardType, CInt(Member(Of Object)(form, "ddPaymentType").SelectedValue))
        Assert.True(CBool(Member(Of Object)(form, "chkCreateInvoice").Checked))
        Assert.False(CBool(Member(Of Object)(form, "chkDoNotInvoice").Enabled))
    End Sub

    <Fact>
    Public Sub AMailMergeDataFileOfTwoProfilesIsWritten()
        Dim messages As New List(Of String)
        Dim watcher As System.Threading.Thread = MessageBoxes.Watch(messages)
        Dim first As Integer = InsertProfile("Merge One")
        Dim second As Integer = InsertProfile("Merge Two")
        Scalar("UPDATE Profile SET City = 'Dover', Address1 = '1 Main St, Suite 2' WHERE ProfileID = @ID", first)

        Dim form As Object = NewForm("frmMailMerge")
        ' The screen's opening starts on the first defined select (the rest of GetSetUp needs WPF).
        Dim defined As Object = Member(Of Object)(form, "ddDefinedProfileSelect")
        defined.SelectedIndex = 0
        Assert.Equal(5, CInt(defined.Items.Count))
        ' What the profile browser does with the profiles picked: their IDs into the list, which loads them.
        Dim list As Object = Member(Of Object)(form, "lstTOProfileIDs")
        list.Items.Add(first.ToString())
        list.Items.Add(second.ToString())
        list.SelectedIndex = 1
        Invoke(form, "cmdCreateDataFile_Click", Nothing, EventArgs.Empty)
        watcher.Abort()

        Dim notice As String = messages.Single()
        Assert.StartsWith("Merge Data located in ", notice)
        Dim dataFile As String = notice.Substring("Merge Data located in ".Length).Replace("\"c, IO.Path.DirectorySeparatorChar)
        Dim lines As String() = IO.File.ReadAllLines(dataFile)
        IO.File.Delete(dataFile)
        Assert.Equal(3, lines.Length)
        Dim headers As List(Of String) = lines(0).ToUpperInvariant().Split(","c).ToList()
        Dim rows = lines.Skip(1).Select(Function(l) l.Split(","c)).ToArray()
        Assert.Equal({"Merge One", "Merge Two"}, rows.Select(Function(r) r(headers.IndexOf("ASF"))).ToArray())
        Assert.Equal("1 Main St; Suite 2", rows(0)(headers.IndexOf("ADDRESS1")))
        Assert.Equal(first.ToString(), rows(0)(headers.IndexOf("PROFILEID")))
    End Sub
End Class
