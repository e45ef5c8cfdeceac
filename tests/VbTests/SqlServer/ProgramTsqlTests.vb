Imports System.Data.SqlClient
Imports BelreNo
Imports Belbenix
Imports WelviNo
Imports Xunit

''' <summary>
''' The program's own T-SQL through its callers, against the SQL Server stand-in: scalar variables
''' (the payment save's profile check), IF EXISTS ... ELSE IF (a new profile's primary e-mail), a
''' number run into a keyword (custom field values), ISNULL(number, '') (personalised messages), '' stored into number and date columns (card transactions),
''' the catalog views of the data query screen and a GP procedure's OUTPUT parameters.
''' </summary>
Public Class ProgramTsqlTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Private ReadOnly mstr_ConnectionString As String
    Private ReadOnly mstr_OldConnectionString As String

    Public Sub New(fixture As SqlServerFixture)
        mstr_ConnectionString = fixture.ConnectionString
        mstr_OldConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        WC_ApplicationManager.ApplicationInstance.ConnectionString = fixture.ConnectionString
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_OldConnectionString
    End Sub

    Private Function Scalar(sql As String) As Object
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Saves a new profile with an e-mail address in one transaction, as the profile screens do.</summary>
    Private Function NewProfile(firstName As String, email As String) As Integer
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Dim tran As SqlTransaction = cn.BeginTransaction()
            Dim profile As New IG_Profile
            profile.FName = firstName
            profile.LName = "Tester"
            profile.Email = email
            Assert.Equal("Profile Record Saved", profile.InsertProfileRecord(cn, tran))
            tran.Commit()
            Return profile.ProfileID
        End Using
    End Function

    <Fact>
    Public Sub NewProfileWithEmailIsFoundAndItsAddressBecomesPrimary()
        Dim id As Integer = NewProfile("Ann", "ann@example.com")
        Dim profile As New IG_Profile
        Assert.True(profile.IsProfileIDInDatabase(id))
        Assert.False(profile.IsProfileIDInDatabase(id + 1000))
        Assert.Equal("ann@example.com", Scalar("SELECT EmailAddress FROM ProfileEmailAddress WHERE ProfileID = " & id & " AND IsPrimary = 1"))

        ' Another address replaces the primary one; the first address given again is marked primary.
        WC_ProfileEmailManager.UpdateOrInsertEmailAsPrimaryEmail("ann@work.example", id, Nothing, Nothing)
        Assert.Equal("ann@work.example", Scalar("SELECT EmailAddress FROM ProfileEmailAddress WHERE ProfileID = " & id & " AND IsPrimary = 1"))
        Assert.Equal(1, Scalar("SELECT COUNT(*) FROM ProfileEmailAddress WHERE ProfileID = " & id))
    End Sub

    <Fact>
    Public Sub CustomFieldValueIsSavedAndReplaced()
        Dim id As Integer = NewProfile("Cal", "")
        Dim field As New IG_ProfileCustomFields With {.ProfileID = id, .CustomFieldID = 1, .Value = "Blue"}
        Assert.Equal("Profile Custom Field Value Saved", field.InsertProfileCustomField())
        field.Value = "Green"
        Assert.Equal("Profile Custom Field Value Saved", field.InsertProfileCustomField())
        Assert.Equal("Green", Scalar("SELECT FieldValue FROM PROFILECUSTOMFIELDS WHERE CustomFieldID = 1 AND ProfileID = " & id))
        Assert.Equal(1, Scalar("SELECT COUNT(*) FROM PROFILECUSTOMFIELDS WHERE ProfileID = " & id))
    End Sub

    <Fact>
    Public Sub PersonalisedMessageTakesTheProfilesAndMainContactsNames()
        Dim org As Integer = NewProfile("Org", "")
        Dim contact As Integer = NewProfile("Dana", "")
        Dim alone As Integer = NewProfile("Eli", "")
        Scalar("INSERT INTO ProfileRelations (ProfileID, RelProfileID, MainContact) VALUES (" & org & ", " & contact & ", 1)")
        Scalar("INSERT INTO COM_CommunicationQueue (MessageID, ProfileID) VALUES (77, " & org & ") INSERT INTO COM_CommunicationQueue (MessageID, ProfileID) VALUES (77, " & alone & ")")

        Dim queue As New WC_Comm.dsMessageQueue
        Dim row As WC_Comm.dsMessageQueue.COM_MessageQueueRow = CType(queue.COM_MessageQueue.NewRow(), WC_Comm.dsMessageQueue.COM_MessageQueueRow)
        row.MessageID = 77
        row.ReplaceGeneralInfoAndMainContactInfo = False
        queue.COM_MessageQueue.Rows.Add(row)
        Dim comm As New WC_Comm.WC_Communication With {.ConnectionString = mstr_ConnectionString}

        Assert.Equal("Dear Eli", comm.GetPersonalizationDynamicText("Dear [[FIRSTNAME]]", alone, row, "", False))
        row.ReplaceGeneralInfoAndMainContactInfo = True
        Assert.Equal("Dear Dana", comm.GetPersonalizationDynamicText("Dear [[FIRSTNAME]]", org, row, "", False))
    End Sub

    <Fact>
    Public Sub CardTransactionWithBlankNumbersIsStoredAndReadForRefund()
        Dim tran As New WC_CreditCardTransaction With {.TranDate = New Date(2031, 5, 6, 7, 8, 9), .Amount = 40.5, .Succeeded = True, .TransactionID = "",
            .PaymentTransactionID = "", .CardNumLast4Digits = "4242", .CreditCardContactInfo = New WC_CreditCardContactInfo()}
        Dim manager As New WC_CreditCardTransactionManager With {.ConnectionString = mstr_ConnectionString}
        manager.Insert(tran)
        Assert.Equal(0, Scalar("SELECT PaymentTransactionID FROM CC_Transaction WHERE ID = " & tran.ID))

        Dim read As WC_CreditCardTransaction = manager.GetCC_Transaction(tran.ID)
        Assert.Equal(tran.ID, read.ID)
        Assert.Equal("4242", read.CardNumLast4Digits)
        Assert.Equal(40.5, read.Amount)
        Assert.Equal(New Date(2031, 5, 6, 7, 8, 9), read.TranDate)
    End Sub

    <Fact>
    Public Sub DataQueryOffersTheViewsAndTheirFields()
        Dim manager As New WC_DataQueryFieldManager
        Dim views As List(Of WC_NameValue) = manager.GetAllTableViews()
        Assert.Contains(views, Function(v) v.Name = "Profile_View")
        Assert.DoesNotContain(views, Function(v) v.Name = "Profile")
        Dim fields As List(Of WC_DataQueryField) = manager.GetAllFieldsForTable("Profile_View")
        Assert.True(fields.Count > 10)
        Assert.All(fields, Sub(f) Assert.Equal("Profile_View", f.TableName))
    End Sub

    <Fact>
    Public Sub MenuItemEditorOffersNoParentFromTheItemsOwnBranch()
        Dim root As Integer = CInt(Scalar("INSERT INTO WebMenu (ParentMenuID, MenuText) VALUES (0, 'Root') SELECT SCOPE_IDENTITY()"))
        Dim item As Integer = CInt(Scalar("INSERT INTO WebMenu (ParentMenuID, MenuText) VALUES (" & root & ", 'Item') SELECT SCOPE_IDENTITY()"))
        Scalar("INSERT INTO WebMenu (ParentMenuID, MenuText) VALUES (" & item & ", 'Child of item')")
        Scalar("INSERT INTO WebMenu (ParentMenuID, MenuText) VALUES (" & root & ", 'Sibling')")
        Dim oldContext As System.ComponentModel.LicenseContext = System.ComponentModel.LicenseManager.CurrentContext
        System.ComponentModel.LicenseManager.CurrentContext = New System.ComponentModel.Design.DesigntimeLicenseContext()
        Try
            ' The screen is a WinForms form, which this project does not reference: it is reached through reflection.
            Dim form As Object = Activator.CreateInstance(GetType(IG_Invoice).Assembly.GetType("Belbenix.frmWebMenuItemEditor", True))
            form.GetType().GetProperty("WebMenuID").SetValue(form, item, Nothing)
            Dim mode As Reflection.PropertyInfo = form.GetType().GetProperty("WebMenuEditMode")
            mode.SetValue(form, [Enum].Parse(mode.PropertyType, "EditWebMenuItem"), Nothing)
            Try
                form.GetType().GetMethod("GetParentMenuItems", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form, Nothing)
            Catch ex As Reflection.TargetInvocationException
                System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            End Try
            Dim parents As DataTable = CType(form.GetType().GetProperty("dsParentMenus", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(form, Nothing), DataSet).Tables(0)
            Dim texts As String() = parents.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("MenuText"))).ToArray()
            Assert.Equal(New String() {"No Parent Menu (This is a root menu)", "Root", "Sibling"}, texts)
            CType(form, IDisposable).Dispose()
        Finally
            System.ComponentModel.LicenseManager.CurrentContext = oldContext
        End Try
    End Sub

    <Fact>
    Public Sub GPJournalEntryNumberComesBackFromTheProceduresOutput()
        ' GP's own numbering procedure and setup table, as a GP company database holds them.
        Scalar("CREATE TABLE GL40000 (NJRNLENT int)")
        Scalar("INSERT INTO GL40000 (NJRNLENT) VALUES (1207)")
        Scalar("CREATE PROCEDURE taGetNextJournalEntry @I_vInc_Dec tinyint = 1, @O_vJournalEntryNumber char(21) = '' OUTPUT, @O_iErrorState int = 0 OUTPUT AS " &
               "BEGIN SELECT @O_vJournalEntryNumber = NJRNLENT FROM GL40000 " &
               "IF @I_vInc_Dec = 1 UPDATE GL40000 SET NJRNLENT = NJRNLENT + 1 ELSE UPDATE GL40000 SET NJRNLENT = NJRNLENT - 1 " &
               "SELECT @O_iErrorState = 0 END")
        Dim gp As New IG_MicrosoftDynamics_GP(mstr_ConnectionString)
        Assert.Equal(1207, gp.GetNextJournalEntryNumber())
        Assert.Equal(1208, gp.GetNextJournalEntryNumber())
    End Sub
End Class
