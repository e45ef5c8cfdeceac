' Edits the CCGateways table in a data grid. On load it applies the form defaults and binds the
' entity and gateway-type combo columns to lookup tables. It then fills the dataset with every
' gateway row sorted by Name and sets which cells each row may edit. FormatGridViewRow holds the
' one rule that enables only the credential cells that match a row's GatewayTypeID; it runs after
' the fill, after any cell change and after a new row is added. New rows are capped by the product
' license and stay local until SaveData pushes all pending changes through the table adapter.
Imports WelviNo
Imports BelreNo

Public Class frmCCGateways
#Region "Load"
    ''' <summary>
    ''' GetDropDownData runs before GetData so the combo columns already have their lookup lists
    ''' when rows arrive; a combo cell whose value is not in its list raises the grid's DataError
    ''' event.
    ''' </summary>
    Private Sub frmAccountingPackages_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Fs As FormSetUp
        Try
            Fs = New FormSetUp
            Fs.ApplyDefaults(Me)
            GetDropDownData()
            GetData()
        Catch ex As Exception
            Dim ErrorRecord As IG_Error
            ErrorRecord = New IG_Error
            ErrorRecord.ErrorDate = DateTime.Now.ToString
            ErrorRecord.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            ErrorRecord.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ErrorRecord.StackTrace = ex.StackTrace
            ErrorRecord.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then ErrorRecord.InnerException = ex.InnerException.ToString
            ErrorRecord.FormName = Me.Name
            ErrorRecord.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the designer dataset table behind the grid with every CCGateways row ordered by Name.
    ''' The IG_Data connection is disposed as soon as the fill is done, before formatting.
    ''' </summary>
    Private Sub GetData()
        Dim Data As IG_Data
        Dim Da As System.Data.SqlClient.SqlDataAdapter

        Try
            Data = New IG_Data("")
            Da = Data.GetDataAdapter("Select * From CCGateways Order by Name", Nothing, Nothing, CommandType.Text, Nothing)
            Da.Fill(DsCCGateways21.CCGateways)

            Data.Dispose()

            ' Formatting must follow the fill because FormatGridViewRow reads each row's
            ' GatewayTypeIDColumn value; on an empty table the loop does nothing.
            FormatGridView()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Binds the two combo columns. EntityIDColumn shows EntityName and stores EntityID, and
    ''' GatewayTypeIDColumn shows GatewayTypeName and stores GatewayTypeNumber. The stored number is
    ''' what FormatGridViewRow switches on, so choosing the item whose GatewayTypeNumber is 2 leaves
    ''' only that row's TPN cells editable.
    ''' </summary>
    Private Sub GetDropDownData()
        Dim Entities As IG_Entity
        Dim EntitiesTable As DataTable
        Dim GatewayTypesTable As DataTable

        Try
            Entities = New IG_Entity
            EntitiesTable = Entities.GetEntitys

            ' These column names must match the Name values of the grid's columns; if a column is
            ' renamed, these casts fail during load.
            CType(dgCCGateways.Columns.Item("EntityIDColumn"), DataGridViewComboBoxColumn).DataSource = EntitiesTable
            CType(dgCCGateways.Columns.Item("EntityIDColumn"), DataGridViewComboBoxColumn).DisplayMember = "EntityName"
            CType(dgCCGateways.Columns.Item("EntityIDColumn"), DataGridViewComboBoxColumn).ValueMember = "EntityID"

            GatewayTypesTable = New DataTable
            ' The gateway-type list comes from the application's command object rather than from
            ' IG_Data, so it loads separately from the gateway table.
            GatewayTypesTable = WC_WindowsFormApplication.GetWPFCommandObject().GatewayType_GetGatewayTypes()

            CType(dgCCGateways.Columns.Item("GatewayTypeIDColumn"), DataGridViewComboBoxColumn).DataSource = GatewayTypesTable
            CType(dgCCGateways.Columns.Item("GatewayTypeIDColumn"), DataGridViewComboBoxColumn).DisplayMember = "GatewayTypeName"
            CType(dgCCGateways.Columns.Item("GatewayTypeIDColumn"), DataGridViewComboBoxColumn).ValueMember = "GatewayTypeNumber"
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region
#Region "Save"
    ''' <summary>
    ''' The cursor is reset after the Try block, so it returns to normal both after a successful
    ''' save and after a logged failure.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            SaveData()

        Catch ex As Exception
            Dim ErrorRecord As IG_Error
            ErrorRecord = New IG_Error
            ErrorRecord.ErrorDate = DateTime.Now.ToString
            ErrorRecord.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            ErrorRecord.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ErrorRecord.StackTrace = ex.StackTrace
            ErrorRecord.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then ErrorRecord.InnerException = ex.InnerException.ToString
            ErrorRecord.FormName = Me.Name
            ErrorRecord.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' EndEdit first commits the value still being edited in the current row to the DataTable;
    ''' without it, the last cell typed would be left out of Update. Update then sends every added,
    ''' modified and deleted row in the table to the database. The success message appears only if
    ''' Update did not throw, and a failure goes to the caller's handler.
    ''' </summary>
    Private Sub SaveData()
        Dim Data As IG_Data

        Try
            CCGatewaysBindingSource.EndEdit()
            Data = New IG_Data("")
            ' The adapter is given a new IG_Data connection on every save, so the update goes to
            ' the database that IG_Data connects to.
            CcGatewaysTableAdapter1.Connection = Data.Connection
            CcGatewaysTableAdapter1.Update(DsCCGateways21.CCGateways)
            Data.Dispose()
            MessageBox.Show("Credit Card Gateways Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Acts on the single row at the binding source's Current position. Removing it marks the
    ''' DataRow as deleted, or drops it outright if it was never saved. Unlike cmdDelete, nothing is
    ''' written until Save is clicked.
    ''' </summary>
    Private Sub DeleteSelectRowsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteSelectRowsToolStripMenuItem.Click
        CCGatewaysBindingSource.RemoveAt(CCGatewaysBindingSource.Position)
        CCGatewaysBindingSource.EndEdit()
    End Sub
    ''' <summary>
    ''' Grid data errors, such as a combo value missing from its list or a value that will not
    ''' convert to the column type, are shown with their context instead of the grid's default error
    ''' dialog.
    ''' </summary>
    Private Sub dgAccountingPackages_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgCCGateways.DataError
        MessageBox.Show(e.Exception.Message & vbCrLf & "Context:  " & e.Context.ToString)
    End Sub
    ''' <summary>
    ''' Reformats every row, not only the one that changed, so switching a row's gateway type at
    ''' once changes which credential cells are editable. The DBNull test guards the CInt, which
    ''' would throw while no type is chosen yet.
    ''' </summary>
    Private Sub dgAccountingPackages_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgCCGateways.CellValueChanged
        Dim Row As DataGridViewRow
        Dim IG_network As IG_NetworkInformation


        Try
            For Each Row In dgCCGateways.Rows
                FormatGridViewRow(Row)
                If Not TypeOf Row.Cells("GatewayTypeIDColumn").Value Is System.DBNull Then
                    ' For a type-3 row whose PayPalIP cell holds String.Empty, the local IP
                    ' address from IG_NetworkInformation is written into that cell. This write
                    ' raises CellValueChanged again and re-enters this handler for all rows.
                    If CInt(Row.Cells("GatewayTypeIDColumn").Value) = 3 And Row.Cells("PayPalIPDataGridViewTextBoxColumn").Value Is String.Empty Then
                        IG_network = New IG_NetworkInformation
                        Row.Cells("PayPalIPDataGridViewTextBoxColumn").Value = IG_network.LocalIPAddress
                    End If
                End If
            Next
        Catch ex As Exception
            Dim ErrorRecord As IG_Error
            ErrorRecord = New IG_Error
            ErrorRecord.ErrorDate = DateTime.Now.ToString
            ErrorRecord.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            ErrorRecord.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ErrorRecord.StackTrace = ex.StackTrace
            ErrorRecord.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then ErrorRecord.InnerException = ex.InnerException.ToString
            ErrorRecord.FormName = Me.Name
            ErrorRecord.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same loop as the CellValueChanged handler, once after the fill; any change to the
    ''' type-3 IP rule has to be made in both places.
    ''' </summary>
    Private Sub FormatGridView()
        Dim Row As DataGridViewRow
        Dim IG_network As IG_NetworkInformation

        Try

            For Each Row In dgCCGateways.Rows
                FormatGridViewRow(Row)
                If Not TypeOf Row.Cells("GatewayTypeIDColumn").Value Is System.DBNull Then
                    If CInt(Row.Cells("GatewayTypeIDColumn").Value) = 3 And Row.Cells("PayPalIPDataGridViewTextBoxColumn").Value Is String.Empty Then
                        IG_network = New IG_NetworkInformation
                        Row.Cells("PayPalIPDataGridViewTextBoxColumn").Value = IG_network.LocalIPAddress
                    End If
                End If
            Next
        Catch ex As Exception
            Dim ErrorRecord As IG_Error
            ErrorRecord = New IG_Error
            ErrorRecord.ErrorDate = DateTime.Now.ToString
            ErrorRecord.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            ErrorRecord.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ErrorRecord.StackTrace = ex.StackTrace
            ErrorRecord.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then ErrorRecord.InnerException = ex.InnerException.ToString
            ErrorRecord.FormName = Me.Name
            ErrorRecord.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Sets each cell by the row's GatewayTypeID. The cells for the selected gateway become
    ''' editable with a Window background, and every other credential cell becomes read-only with a
    ''' Control background. A DBNull type leaves the row untouched. For example, a type-2 row ends
    ''' with TPNVendorCode, TPNPassword and TPNEncryptKey editable and white, and its AuthNet and
    ''' PayPal cells grey. The two AuthNet checkbox cells have their read-only state changed but
    ''' never their background colour.
    ''' </summary>
    Private Sub FormatGridViewRow(ByVal Row As DataGridViewRow)
        Dim WCSS As TeltaTia.WC_SystemSettings
        Dim SM As BelreNo.WC_SystemSettingsManager

        Try
            If Not TypeOf Row.Cells("GatewayTypeIDColumn").Value Is System.DBNull Then
                Select Case CInt(Row.Cells("GatewayTypeIDColumn").Value)
                    ' Type 0 gets the same treatment as Case Else below: all ten credential cells
                    ' are locked.
                    Case 0
                        Row.Cells("AuthNetAPILoginDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("AuthNetPasswordDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("AuthNetAPITranKeyDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("AuthNet_ARBCheckBoxColumn").ReadOnly = True
                        Row.Cells("AuthNet_eCheckCheckBoxColumn").ReadOnly = True
                        Row.Cells("TPNVendorCodeDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("TPNPasswordDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("TPNEncryptKeyDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("PayPalUsernameDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("PayPalIPDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("AuthNetAPILoginDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("AuthNetPasswordDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("AuthNetAPITranKeyDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("TPNVendorCodeDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("TPNPasswordDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("TPNEncryptKeyDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("PayPalUsernameDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("PayPalIPDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                    Case 1  'Only AuthorizeNet Gateway
                        Row.Cells("AuthNetAPILoginDataGridViewTextBoxColumn").ReadOnly = False
                        Row.Cells("AuthNetPasswordDataGridViewTextBoxColumn").ReadOnly = False
                        Row.Cells("AuthNetAPITranKeyDataGridViewTextBoxColumn").ReadOnly = False

                        ' Only type 1 reads the system settings. GetSettingsList(0) is fetched
                        ' again for every type-1 row on every pass, so each formatting loop makes
                        ' one settings lookup per such row.
                        WCSS = New TeltaTia.WC_SystemSettings
                        SM = New BelreNo.WC_SystemSettingsManager

                        WCSS = SM.GetSettingsList(0)

                        ' ARBEnabled turns the ARB and eCheck checkboxes on or off together. While
                        ' they are read-only, any value already stored in them is kept and still
                        ' saved.
                        If WCSS.ARBEnabled = True Then
                            Row.Cells("AuthNet_ARBCheckBoxColumn").ReadOnly = False
                            Row.Cells("AuthNet_eCheckCheckBoxColumn").ReadOnly = False
                        Else
                            Row.Cells("AuthNet_ARBCheckBoxColumn").ReadOnly = True
                            Row.Cells("AuthNet_eCheckCheckBoxColumn").ReadOnly = True
                        End If
                        Row.Cells("TPNVendorCodeDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("TPNPasswordDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("TPNEncryptKeyDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("PayPalUsernameDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("PayPalIPDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("AuthNetAPILoginDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Window
                        Row.Cells("AuthNetPasswordDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Window
                        Row.Cells("AuthNetAPITranKeyDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Window
                        Row.Cells("TPNVendorCodeDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("TPNPasswordDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("TPNEncryptKeyDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("PayPalUsernameDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("PayPalIPDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                    Case 2  'TPN
                        Row.Cells("AuthNetAPILoginDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("AuthNetPasswordDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("AuthNetAPITranKeyDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("AuthNet_ARBCheckBoxColumn").ReadOnly = True
                        Row.Cells("AuthNet_eCheckCheckBoxColumn").ReadOnly = True
                        Row.Cells("TPNVendorCodeDataGridViewTextBoxColumn").ReadOnly = False
                        Row.Cells("TPNPasswordDataGridViewTextBoxColumn").ReadOnly = False
                        Row.Cells("TPNEncryptKeyDataGridViewTextBoxColumn").ReadOnly = False
                        Row.Cells("PayPalUsernameDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("PayPalIPDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("AuthNetAPILoginDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("AuthNetPasswordDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("AuthNetAPITranKeyDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("TPNVendorCodeDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Window
                        Row.Cells("TPNPasswordDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Window
                        Row.Cells("TPNEncryptKeyDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Window
                        Row.Cells("PayPalUsernameDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("PayPalIPDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                    Case 3  'PayPal
                        Row.Cells("AuthNetAPILoginDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("AuthNetPasswordDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("AuthNetAPITranKeyDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("AuthNet_ARBCheckBoxColumn").ReadOnly = True
                        Row.Cells("AuthNet_eCheckCheckBoxColumn").ReadOnly = True
                        Row.Cells("TPNVendorCodeDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("TPNPasswordDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("TPNEncryptKeyDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("PayPalUsernameDataGridViewTextBoxColumn").ReadOnly = False
                        Row.Cells("PayPalIPDataGridViewTextBoxColumn").ReadOnly = False
                        Row.Cells("AuthNetAPILoginDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("AuthNetPasswordDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("AuthNetAPITranKeyDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("TPNVendorCodeDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("TPNPasswordDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("TPNEncryptKeyDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("PayPalUsernameDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Window
                        Row.Cells("PayPalIPDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Window
                    ' Covers any GatewayTypeNumber not listed above, so an unknown type never
                    ' leaves a credential cell editable.
                    Case Else
                        Row.Cells("AuthNetAPILoginDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("AuthNetPasswordDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("AuthNetAPITranKeyDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("AuthNet_ARBCheckBoxColumn").ReadOnly = True
                        Row.Cells("AuthNet_eCheckCheckBoxColumn").ReadOnly = True
                        Row.Cells("TPNVendorCodeDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("TPNPasswordDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("TPNEncryptKeyDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("PayPalUsernameDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("PayPalIPDataGridViewTextBoxColumn").ReadOnly = True
                        Row.Cells("AuthNetAPILoginDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("AuthNetPasswordDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("AuthNetAPITranKeyDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("TPNVendorCodeDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("TPNPasswordDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("TPNEncryptKeyDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("PayPalUsernameDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                        Row.Cells("PayPalIPDataGridViewTextBoxColumn").Style.BackColor = SystemColors.Control
                End Select

            End If


        Catch ex As Exception
            ' A failure is logged and shown, and control returns to the calling loop, which moves
            ' on to the next row. A bad column name would therefore show one message box per row.
            Dim ErrorRecord As IG_Error
            ErrorRecord = New IG_Error
            ErrorRecord.ErrorDate = DateTime.Now.ToString
            ErrorRecord.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            ErrorRecord.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ErrorRecord.StackTrace = ex.StackTrace
            ErrorRecord.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then ErrorRecord.InnerException = ex.InnerException.ToString
            ErrorRecord.FormName = Me.Name
            ErrorRecord.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
#End Region
#Region "New"
    ''' <summary>
    ''' Counts come from Rows.Count, which includes rows added but not yet saved and rows marked
    ''' deleted but not yet saved. For example, with two gateways allowed, one saved row plus one
    ''' unsaved new row gives a count of 2, so a third row is refused.
    ''' </summary>
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Dim Results As dsCCGateways2.CCGatewaysRow
        Dim PS As BelreNo.WC_ProductLicenseManager
        Dim Row As DataGridViewRow
        Dim NumberOfGatewaysAllowed As Integer

        Try
            PS = WC_WindowsFormApplication.GetProductLicenseManager()
            ' With HasSyvaTixCore the cap is 1, whatever
            ' GetNumberOfCreditCardGatewaysAllowed returns.
            If PS.HasSyvaTixCore = True Then
                If DsCCGateways21.CCGateways.Rows.Count >= 1 Then
                    MessageBox.Show("You may only create 1 credit card gateway.  Please contact your relationship manager if you require more than one.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If

            ' The license count is checked even when the first cap has passed. With
            ' HasSyvaTixCore, both checks must pass.
            NumberOfGatewaysAllowed = PS.GetNumberOfCreditCardGatewaysAllowed

            ' The >= test makes NumberOfGatewaysAllowed the maximum total. A licensed value of 0
            ' or less blocks every new row.
            If DsCCGateways21.CCGateways.Rows.Count >= NumberOfGatewaysAllowed Then
                MessageBox.Show(String.Format("You may only create {0} credit card gateway(s).  Please contact your relationship manager if you require more than this.", NumberOfGatewaysAllowed), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Every text column starts as an empty string and both checkboxes as False, so no
            ' credential column starts as DBNull. GatewayTypeID 1 means the new row opens with
            ' only the AuthNet login, password and transaction key editable. Its PayPalIP is
            ' empty, but the type-3 IP fill applies only after the type is changed to 3.
            Results = DsCCGateways21.CCGateways.NewCCGatewaysRow()
            Results.EntityID = 0
            Results.Name = ""
            Results.GatewayTypeID = 1
            Results.AuthNet_APILogin = ""
            Results.AuthNet_APITranKey = ""
            Results.AuthNet_Password = ""
            Results.TPN_EncryptKey = ""
            Results.TPN_Password = ""
            Results.TPN_VendorCode = ""
            Results.PayPal_IP = ""
            Results.PayPal_Username = ""
            Results.AuthNet_eCheck = False
            Results.AuthNet_ARB = False
            ' The row is added only to the local table and reaches the database on the next save.
            ' All rows are then reformatted, because the row the grid gains through binding has no
            ' formatting yet.
            DsCCGateways21.CCGateways.Rows.Add(Results)
            For Each Row In dgCCGateways.Rows
                FormatGridViewRow(Row)
            Next
        Catch ex As Exception
            Dim ErrorRecord As IG_Error
            ErrorRecord = New IG_Error
            ErrorRecord.ErrorDate = DateTime.Now.ToString
            ErrorRecord.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            ErrorRecord.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ErrorRecord.StackTrace = ex.StackTrace
            ErrorRecord.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then ErrorRecord.InnerException = ex.InnerException.ToString
            ErrorRecord.FormName = Me.Name
            ErrorRecord.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
#End Region
#Region "Delete"
    ''' <summary>
    ''' Deletes the current row and saves at once, so any other pending edits in the table go out in
    ''' the same Update. With no current row, Current is Nothing and reading Row throws; that is
    ''' logged and shown. If the save fails, the row stays marked as deleted in the local table.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Try
            CType(CCGatewaysBindingSource.Current, DataRowView).Row.Delete()
            SaveData()
        Catch ex As Exception
            Dim ErrorRecord As IG_Error
            ErrorRecord = New IG_Error
            ErrorRecord.ErrorDate = DateTime.Now.ToString
            ErrorRecord.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            ErrorRecord.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ErrorRecord.StackTrace = ex.StackTrace
            ErrorRecord.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then ErrorRecord.InnerException = ex.InnerException.ToString
            ErrorRecord.FormName = Me.Name
            ErrorRecord.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Each of the three link handlers passes a fixed web address to Process.Start, which opens it
    ''' in the system's default browser; none of them touches the grid or the dataset.
    ''' </summary>
    Private Sub lnkTPN_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTPN.LinkClicked

        Try
            System.Diagnostics.Process.Start("http://www.processing.net/")
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim url As String
        url = "https://lestat.processing.net/cgi-bin/vendortools/menu"
        System.Diagnostics.Process.Start(url)
    End Sub

    ''' <summary>
    ''' Only launches the browser. The PayPal cells in the grid are filled in by hand or, for
    ''' PayPalIP, by the type-3 rule in the formatting loops.
    ''' </summary>
    Private Sub lnkPayPal_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkPayPal.LinkClicked
        Dim url As String
        url = "https://www.paypal.com/cgi-bin/webscr?cmd=_registration-run"
        System.Diagnostics.Process.Start(url)
    End Sub
End Class
