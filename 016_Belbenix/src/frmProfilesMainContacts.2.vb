' Shows one profile's contacts within a date range, its sales opportunities and its next scheduled
' contact date, and limits editing by the user's role. On load, GetSetup sets up menus and the
' connection, sets the start date and calls GetData. License checks may then hide the
' sales-opportunity panel, and role security is applied last. ProfileID must be set before the
' form loads, because GetData filters on it. GetData is public and also runs from the refresh
' button.
Option Strict On
Imports BelreNo

Partial Public Class frmProfilesMainContacts
    Inherits Belbenix.WC_WindowsForm

    ''' <summary>
    ''' Gets or Sets the ProfileID
    ''' </summary>
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_ProfileID = Value
        End Set
    End Property


    ''' <summary>
    ''' Any setup failure is recorded through IG_Error with the user, database, form name and stack
    ''' trace before the message is shown, so loading ends quietly instead of crashing.
    ''' </summary>
    Private Sub frnProfilesMainContacts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            GetSetup()
        Catch ex As Exception
            Dim c_error As New IG_Error
            c_error.ErrorDate = Date.Now.ToString
            c_error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            c_error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            c_error.StackTrace = ex.StackTrace
            c_error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                c_error.InnerException = ex.InnerException.ToString
            End If
            c_error.FormName = Me.Name
            c_error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub GetSetup()
        dgContacts.ContextMenu = mnuContacts
        dgSalesOpportunities.ContextMenu = mnuSalesOpportunity
        ' The connection string must be assigned before GetData runs, or the first fetch has no
        ' target.
        Me.SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        Dim [oF] As New FormSetUp
        [oF].ApplyDefaults(Me)
        ' The start date defaults to ninety days before now, while the end date keeps its designer
        ' default, so the first load shows about the last three months.
        Me.dteContactStartDate.Value = Date.Now.AddDays(-90)
        GetData()

        Dim c_productLicenseManager As WC_ProductLicenseManager = DirectCast(WC_WindowsFormApplication.GetProductLicenseManager(), WC_ProductLicenseManager)
        ' Either license condition hides the sales-opportunity half of the splitter and disables
        ' the three related menu items.
        If c_productLicenseManager.HasSyvaTixCore() OrElse Not c_productLicenseManager.HasSalesOpportunities() Then
            Me.MenuItem14.Enabled = False
            Me.MenuItem16.Enabled = False
            Me.MenuItem40.Enabled = False
            Me.SplitContainer1.Panel2Collapsed = True
        End If

        ' This procedure will open the tabs for the logged in user and userroles 
        SetContactsTabSecurity()

    End Sub

    Private Sub cmdContactRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContactRefresh.Click
        GetData()
    End Sub
    Private Sub SetContactsTabSecurity()

        Dim SecurityUser As New IG_UserSecurity

        ' An access value of 1 locks the form by disabling menu items, making text boxes read-only
        ' and disabling combo boxes. A value of 2, or any other value, leaves everything editable.
        Dim UserAccess As Integer = SecurityUser.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Contacts Tab")
        Select Case UserAccess

            Case 1
                DisableContextMenu(Me.mnuContacts)
                DisableContextMenu(Me.mnuSalesOpportunity)
                Call MakeTextBoxesReadOnly()
                Call DisableComboBoxes()

            Case 2

            Case Else
                'Do nothing.

        End Select
    End Sub

    Private Sub MakeTextBoxesReadOnly()
        Dim i As Integer = 0
        ' Only the form's direct controls and their immediate children are visited, so text boxes
        ' nested two or more containers deep stay editable.
        Do Until i > Me.Controls.Count - 1
            If TypeOf Me.Controls(i) Is System.Windows.Forms.TextBox Then
                CType(Me.Controls(i), System.Windows.Forms.TextBox).ReadOnly = True
            Else
                For Each ctrl As Control In Me.Controls(i).Controls
                    If TypeOf ctrl Is System.Windows.Forms.TextBox Then
                        CType(ctrl, System.Windows.Forms.TextBox).ReadOnly = True
                    End If
                Next
            End If
            i = i + 1
        Loop
    End Sub
    Private Sub DisableComboBoxes()
        Dim i As Integer = 0
        Do Until i > Me.Controls.Count - 1
            If TypeOf Me.Controls(i) Is System.Windows.Forms.ComboBox Then
                CType(Me.Controls(i), System.Windows.Forms.ComboBox).Enabled = False
            Else
                For Each ctrl As Control In Me.Controls(i).Controls
                    If TypeOf ctrl Is System.Windows.Forms.ComboBox Then
                        CType(ctrl, System.Windows.Forms.ComboBox).Enabled = False
                    End If
                Next
            End If
            i = i + 1
        Loop
    End Sub
    ''' <summary>
    ''' Every item is disabled except the grid-layout items, so even restricted users can still save
    ''' or reset their grid view.
    ''' </summary>
    Private Sub DisableContextMenu(ByVal ContextMenu As ContextMenu)
        Dim Count As Integer = 0
        Do Until Count > ContextMenu.MenuItems.Count - 1

            Select Case ContextMenu.MenuItems.Item(Count).Text
                Case "Save Grid State", "Restore Default Grid On Next Open"
                Case Else
                    ContextMenu.MenuItems.Item(Count).Enabled = False
            End Select
            Count = Count + 1
        Loop
    End Sub
    Public Sub GetData()

        Try
            ' The table is cleared before Fill, so a refresh replaces the old rows instead of
            ' appending to them.
            Me.DsContacts1.Tables("Contact").Clear()
            Dim cData As New IG_Data("")
            Dim sqltext As String = "Select * From Contact" & _
                                    " Where ProfileID = " & mint_ProfileID.ToString & _
                                    " AND ContactDate >= '" & Me.dteContactStartDate.Value.ToShortDateString & "'" & _
                                    " AND ContactDate < '" & Me.dteContactEndDate.Value.AddDays(1).ToShortDateString & "' Order By ContactDate Desc"
            cData.GetDataAdapter(sqltext, Nothing, Nothing, CommandType.Text, Nothing).Fill(DsContacts1, "Contact")
            cData.Dispose()

            Dim row As DataRow
            For Each row In Me.DsContacts1.Tables(0).Rows
                ' Rows tied to a bulk message have their description replaced in the dataset only,
                ' which points the user to the details.
                If CInt(row("MessageID")) > 0 Then
                    row.BeginEdit()
                    row("Descr") = "Bulk Communication - Open For Details"
                    row.EndEdit()
                End If
            Next

            ' This counts the rows one by one, so the total equals the number of rows in the
            ' Contact table.
            Dim i As Integer = 0
            For Each row In Me.DsContacts1.Tables("Contact").Rows
                i = i + 1
            Next
            txtTotalContacts.Text = i.ToString

            ' Sales opportunities are reloaded every time contacts are refreshed.
            Call GetSalesOpportunities()

            'Get the next scheduled communication date
            Dim oData As New IG_Data("")
            Dim str_SqlCmd As String = "Select NextContactDate From Profile Where ProfileID = " & mint_ProfileID.ToString
            Dim dte_NextContact As Date = CDate(oData.ExecuteScalarCommand(str_SqlCmd, IG_Data.ExpectedType.DateType, Nothing, Nothing))
            Me.dteNextContact.Value = dte_NextContact

        Catch ex As Exception
            ' The exception is rethrown so that the load handler's logging handles failures that
            ' occur during setup.
            Throw ex
        End Try

    End Sub

End Class
