' Shows and edits the addresses of one profile in an Xceed grid, along with a dropdown that
' chooses which related profile this one inherits its addresses from. The caller sets ProfileID,
' and optionally the City, State, Zip, County and Country defaults, before the form loads. Load
' sets the connection string and runs GetSetUp, which applies form defaults, calls GetData and
' then applies role-based security. GetData refills the inherit-from list, the address-type editor
' and the address rows, and the delete and save handlers call it again afterwards so the grid
' matches the database. A change in the inherit-from dropdown is written into the Profile table of
' the open frmProfilesMain form's DsProfiles1 dataset, not saved from here.
Imports System
Imports Xceed.Grid
Imports Xceed.Grid.Editors
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports BelreNo

Public Class frmProfilesMainAddresses

    Inherits WC_WindowsForm


    ''' <summary>
    ''' Profile whose addresses are shown; every query on this form filters on it, so it must be set
    ''' before the form loads.
    ''' </summary>
    Private mint_ProfileID As Integer = 0
    ''' <summary>
    ''' These location defaults are read only by MenuItem32_Click, which uses them to prefill the
    ''' new-address form.
    ''' </summary>
    Private mstr_City As String = ""
    Private mstr_State As String = ""
    Private mstr_Zip As String = ""
    Private mstr_County As String = ""
    Private mstr_Country As String = ""
    Private mint_SelectedRowIndex As Integer = 0

#Region "Public Properties"
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_ProfileID = Value
        End Set
    End Property
    Public Property City() As String
        Get
            Return mstr_City
        End Get
        Set(ByVal Value As String)
            mstr_City = Value
        End Set
    End Property
    Public Property State() As String
        Get
            Return mstr_State
        End Get
        Set(ByVal Value As String)
            mstr_State = Value
        End Set
    End Property
    Public Property Zip() As String
        Get
            Return mstr_Zip
        End Get
        Set(ByVal Value As String)
            mstr_Zip = Value
        End Set
    End Property
    Public Property County() As String
        Get
            Return mstr_County
        End Get
        Set(ByVal Value As String)
            mstr_County = Value
        End Set
    End Property
    Public Property Country() As String
        Get
            Return mstr_Country
        End Get
        Set(ByVal Value As String)
            mstr_Country = Value
        End Set
    End Property
#End Region

#Region "Form Properties"
    'Defining a delegate to be used for cross-threading; we can use the invoke method of the form if necessary
    Public Delegate Sub SetSelectedValueCallback(ByVal intProfileID As Integer)
#End Region

#Region "Form Events"

    ''' <summary>
    ''' Errors during setup are recorded through IG_Error with the user, database and form name,
    ''' then shown in a message box instead of being passed on.
    ''' </summary>
    Private Sub frmProfilesMainAddresses_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            'Initialize the necessary components
            Me.SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
            GetSetUp()

        Catch ex As Exception

            Dim Err As New IG_Error
            With Err
                .ErrorDate = Date.Now.ToString
                .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then .InnerException = ex.InnerException.ToString
                .FormName = Name
                .RecordError()
            End With
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

    End Sub

    Private Sub GetSetUp()

        ' The grid's context menu carries the New, Save and Delete address items that
        ' SetAddressesTabSecurity may disable.
        dgAddresses.ContextMenu = mnuProfileAddress
        Dim formSetup As New FormSetUp()
        formSetup.ApplyDefaults(Me)
        Me.GetData()
        ' Security runs after the data load so its read-only and disabled settings apply to
        ' controls that are already filled.
        SetAddressesTabSecurity()

    End Sub

    ''' <summary>
    ''' When called off the UI thread, this wraps itself in a SetSelectedValueCallback and uses
    ''' Invoke to run on the form's thread, where InvokeRequired is false and the value is set
    ''' directly. Setting SelectedValue can raise SelectedIndexChanged, which copies the value into
    ''' frmProfilesMain's dataset.
    ''' </summary>
    Private Sub SetSelectedValue(ByVal intProfileID As Integer)

        'If this method is called from a thread different from the one under which ddInheritAddress was created, invoke it (thread-safe)
        If ddInheritAddress.InvokeRequired Then
            Dim d As New SetSelectedValueCallback(AddressOf SetSelectedValue)
            Me.Invoke(d, New Object() {intProfileID})
        Else
            ddInheritAddress.SelectedValue = intProfileID
        End If

    End Sub

#End Region

#Region "Data Related"

    ''' <summary>
    ''' Addresses Tab related
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub GetData()

        Try

            'Select the possible profiles that this profile can inherit addresses from
            DsInheritProfile1.Clear()
            ' A "None" item with ProfileID 0 is added after the Clear and before the Fill, so it
            ' heads the list once per load and a profile that inherits from nobody (value 0) still
            ' has an item to select.
            Dim newRowx As System.Data.DataRow = DsInheritProfile1.Tables(0).NewRow()
            newRowx("ProfileID") = 0
            newRowx("ASF") = "None"
            DsInheritProfile1.Tables(0).Rows.Add(newRowx)
            ' Lists the profiles linked through ProfileRelations whose RelProfileid is this
            ' profile, sorted by ASF for display.
            daInheritProfile.SelectCommand.CommandText = "Select Profile.ProfileID, ASF From Profile Inner Join ProfileRelations on Profile.ProfileID = ProfileRelations.ProfileID where RelProfileid = " & Me.mint_ProfileID.ToString & " Order By ASF ASC"
            daInheritProfile.Fill(DsInheritProfile1)

            'Set this form's profile inherit address
            Dim objProfile As New IG_Profile
            SetSelectedValue(objProfile.GetInheritAddressFromProfileID(Me.mint_ProfileID))

            'Set the grid's address type dropdown options
            GetAddressGridEditors()

            'Get this profile's addresses
            DsProfileAddress1.Tables("ProfileAddress").Clear()
            ' The table was cleared just before, so rows from an earlier load, including ones
            ' deleted since, do not stay in the grid.
            daProfileAddress.SelectCommand.CommandText = "Select * From ProfileAddress Where ProfileID = " & Me.mint_ProfileID.ToString
            daProfileAddress.Fill(DsProfileAddress1, "ProfileAddress")

            'Make the grid rows whose address type is default read-only so that users cannot update them
            Dim objRow As Xceed.Grid.DataRow
            ' The match ignores case, so a type stored as "Default" is also locked. Only existing
            ' rows can be DEFAULT, because GetAddressGridEditors leaves that type out of the
            ' editor's choices.
            For Each objRow In dgAddresses.DataRows
                'Give default address rows the control background color and make them read-only
                If objRow.Cells("AddressType").Value.ToString().ToUpper = "DEFAULT" Then
                    objRow.BeginEdit()
                    objRow.BackColor = SystemColors.Control
                    objRow.ReadOnly = True
                    objRow.EndEdit()
                End If

            Next

        Catch ex As Exception

            'Throw error
            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Exports the grid's contents through IG_ExcelExport.
    ''' </summary>
    Private Sub cmdExcelAddresses_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcelAddresses.Click

        Dim objExcel As New IG_ExcelExport()
        objExcel.CreateExcelFileFromXceedGrid(dgAddresses)
        objExcel = Nothing

    End Sub

    Private Sub GetAddressGridEditors()

        'Get the grid's address type dropdown options
        DsAddressType1.Clear()
        ' DEFAULT is left out so users cannot give a row the type that GetData locks as read-only.
        daAddressType.SelectCommand.CommandText = "Select * From AddressType Where AddressType <> 'DEFAULT' Order By AddressType ASC"
        daAddressType.Fill(DsAddressType1)
        ' A new combo box editor is built on each call and bound to the freshly filled
        ' DsAddressType1, with AddressTypeID stored and AddressType shown.
        Dim objAddressType As New GridComboBox
        dgAddresses.Columns("AddressTypeID").CellEditor = objAddressType
        With objAddressType
            .DropDownStyle = ComboBoxStyle.DropDownList
            .DataSource = DsAddressType1.Tables(0)
            .DisplayMember = "AddressType"
            .ValueMember = "AddressTypeID"
            ' Preselects the first type when any exist; an empty table leaves no selection.
            If .Items.Count > 0 Then .SelectedIndex = 0
        End With
        ' Removing before adding keeps at most one Leave subscription on the editor.
        RemoveHandler objAddressType.Leave, AddressOf dgAddressTypeID_Leave
        AddHandler objAddressType.Leave, AddressOf dgAddressTypeID_Leave

    End Sub

    Private Sub Delay(ByVal ms As Integer)
        Dim t As New Timer()
        t.Interval = ms
        t.Enabled = True
    End Sub

    ''' <summary>
    ''' When the type editor loses focus, the chosen ID and its name are copied into every selected
    ''' row, not only the edited cell. Selecting three rows therefore gives all three the same type.
    ''' </summary>
    Private Sub dgAddressTypeID_Leave(ByVal sender As Object, ByVal e As EventArgs)

        Delay(1000) '1 second delay

        'Set the selected rows' address type from the chosen dropdown value
        Dim objRow As Xceed.Grid.DataRow
        For Each objRow In dgAddresses.DataRows
            If objRow.IsSelected Then
                objRow.BeginEdit()
                ' CInt of a missing SelectedValue gives 0, and GetAddressType(0) then returns an
                ' empty string unless a type with ID 0 exists.
                objRow.Cells("AddressTypeID").Value = CInt(CType(sender, GridComboBox).SelectedValue)
                ' The AddressType text is looked up again so that it matches the ID. GetData's
                ' DEFAULT check and the grid display read this column.
                objRow.Cells("AddressType").Value = GetAddressType(CInt(CType(sender, GridComboBox).SelectedValue))
                objRow.EndEdit()
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns the name for an AddressTypeID. "top 1" means at most one row is read, and the result
    ''' is an empty string when no row matches.
    ''' </summary>
    Private Function GetAddressType(ByVal AddressTypeID As Integer) As String

        Dim strAddressType As String = ""

        Try

            Dim objData As New IG_Data("")
            objData.OpenDataReader("Select top 1 AddressType From AddressType Where AddressTypeID = " & AddressTypeID.ToString)
            While objData.DataReader.Read()
                strAddressType = objData.DataReader.GetString(0)
            End While
            objData.CloseDataReader()
            objData.Dispose()

        Catch ex As Exception

            Throw ex

        End Try

        Return strAddressType

    End Function

    ''' <summary>
    ''' Addresses Tab related
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetAddressesTabSecurity()

        Dim objSec As New IG_UserSecurity
        Dim intSecLevel As Integer = 0
        ' The security level comes from the user's role right whose name matches this literal. The
        ' comparison ignores case but keeps the literal's leading spaces.
        Dim query = WC_WindowsFormApplication.UserRoleRights.FirstOrDefault(Function(x) x.Name.ToLower() = "    Addresses Tab".ToLower())
        If query IsNot Nothing Then
            intSecLevel = CInt(query.Value)
        Else
            ' With no matching right the level is 2, which leaves every control as it is.
            intSecLevel = 2
        End If

        With Me
            ' Only level 1 changes the form; 0, 2 and any other value leave it unchanged.
            Select Case intSecLevel
                Case 0
                    'Do nothing
                Case 1
                    'Make all textboxes read-only
                    MakeTextBoxesReadOnly()
                    ' Level 1 locks editing on every front: text boxes, combo boxes (which can
                    ' include ddInheritAddress), the menu items, the named grid columns and the
                    ' whole grid.
                    DisableComboBoxes()
                    'Make the grid and its menu read only
                    .MenuItem32.Enabled = False 'New Address
                    .MenuItem34.Enabled = False 'Delete Address
                    .MenuItem33.Enabled = False 'Save Changes
                    .colAddress1.ReadOnly = True
                    .colAddress2.ReadOnly = True
                    .colAddressType.ReadOnly = True
                    .dgAddresses.ReadOnly = True
                Case 2
                    'Lock setting
                    'Do nothing
            End Select

        End With    'Me

    End Sub

    ''' <summary>
    ''' Checks top-level controls and their direct children only, so a text box nested two
    ''' containers deep keeps its current ReadOnly setting.
    ''' </summary>
    Private Sub MakeTextBoxesReadOnly()

        'Make all textboxes read-only; either directly on the form or within another control
        Dim intCtr As Integer = 0
        While intCtr <= Me.Controls.Count - 1
            If TypeOf (Me.Controls.Item(intCtr)) Is System.Windows.Forms.TextBox Then
                CType(Me.Controls.Item(intCtr), System.Windows.Forms.TextBox).ReadOnly = True
            Else
                Dim objControl As System.Windows.Forms.Control
                For Each objControl In Me.Controls(intCtr).Controls
                    If TypeOf objControl Is System.Windows.Forms.TextBox Then
                        CType(objControl, System.Windows.Forms.TextBox).ReadOnly = True
                    End If
                Next objControl
            End If
            intCtr = intCtr + 1
        End While

    End Sub

    ''' <summary>
    ''' Uses the same one-level walk as MakeTextBoxesReadOnly, but disables combo boxes rather than
    ''' making them read-only.
    ''' </summary>
    Private Sub DisableComboBoxes()

        'Disable all comboboxes; either directly on the form or within another control
        Dim intCtr As Integer = 0
        While intCtr <= Me.Controls.Count - 1
            If TypeOf (Me.Controls.Item(intCtr)) Is System.Windows.Forms.ComboBox Then
                CType(Me.Controls.Item(intCtr), System.Windows.Forms.ComboBox).Enabled = False
            Else
                Dim objControl As System.Windows.Forms.Control
                For Each objControl In Me.Controls(intCtr).Controls
                    If TypeOf objControl Is System.Windows.Forms.ComboBox Then
                        CType(objControl, System.Windows.Forms.ComboBox).Enabled = False
                    End If
                Next objControl
            End If
            intCtr = intCtr + 1
        End While

    End Sub

    ''' <summary>
    ''' Addresses Tab related; deletes selected rows
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MenuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem34.Click

        ' The wait cursor is reset at the end whether or not the user confirms.
        Cursor = Cursors.WaitCursor

        'Delete selected address rows
        If MessageBox.Show("Are you sure you want to delete this address?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString() = "Yes" Then
            Dim objRow As Xceed.Grid.DataRow
            ' Each selected row is deleted separately by its ID column, and the message returned
            ' by IG_ProfileAddress is shown for each one, so three selected rows give three
            ' message boxes.
            For Each objRow In dgAddresses.DataRows
                If objRow.IsSelected Then
                    'Delete the profile address record by passing its ID
                    Dim objProfileAddress As New IG_ProfileAddress
                    MessageBox.Show(objProfileAddress.DeleteProfilePhoneAddress(CInt(objRow.Cells("ID").Value)), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    objProfileAddress = Nothing
                End If
            Next objRow

            ' The deletes go to the database rather than to the grid rows, so the grid is reloaded
            ' once after the loop to drop them.
            GetData()
        End If

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Addresses Tab related; updates data using the daProfileAddress adapter and the DsProfileAddress1 dataset
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MenuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem33.Click

        Try

            'Make sure all changes are done to the current record
            Dim objRow As Xceed.Grid.DataRow
            ' Pending cell edits are ended on every row, and then on the binding's current record,
            ' so they reach the DataTable before HasChanges is checked. Without this, a value
            ' still being edited would not be saved.
            For Each objRow In dgAddresses.DataRows
                objRow.EndEdit()
            Next
            BindingContext(DsProfileAddress1, "ProfileAddress").EndCurrentEdit()
            If DsProfileAddress1.HasChanges = True Then
                ' The adapter sends the table's inserted, changed and deleted rows through its
                ' commands, and GetData then reloads the saved state.
                daProfileAddress.Update(DsProfileAddress1, "ProfileAddress")
                GetData()
            End If

        Catch ex As Exception

            Throw ex

        Finally

            'Close the database connection if it is open
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Addresses Tab related
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MenuItem32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem32.Click

        ' Opens frmProfileAddressInsert as a child of the main form, prefilled with this profile's
        ' ID, the location defaults and the profile's ASF from a scalar query. This grid is not
        ' refreshed here; the new address appears on the next GetData.
        Dim objData As New IG_Data("")
        Dim frmAddress As New frmProfileAddressInsert
        With frmAddress
            .MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
            .ShowInSelvaTix()
            .txtProfileID.Text = Me.mint_ProfileID.ToString
            .txtCity.Text = Me.mstr_City
            .ddState.Text = Me.mstr_State
            .txtZip.Text = Me.mstr_Zip
            .txtCounty.Text = Me.mstr_County
            .txtCountry.Text = Me.mstr_Country
            .lblASF.Text = objData.ExecuteScalarCommand("Select ASF From Profile Where ProfileID = " & Me.mint_ProfileID.ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
            .WindowState = FormWindowState.Maximized
        End With
        objData.Dispose()

    End Sub

    Private Sub cmdSaveInheritChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveInheritChanges.Click

        Try

        Catch ex As Exception

            Dim Err As New IG_Error
            With Err
                .ErrorDate = Date.Now.ToString
                .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then .InnerException = ex.InnerException.ToString
                .FormName = Name
                .RecordError()
            End With
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try


    End Sub

    ''' <summary>
    ''' Finds this profile's row in frmProfilesMain's DsProfiles1 Profile table and copies the
    ''' selected value into InheritAddressFrom. The value is written only when the two differ as
    ''' strings, so choosing the current value again (for example "0" against 0) leaves the row
    ''' unmodified. A Nothing SelectedValue, which can occur while the list is being refilled, is
    ''' skipped.
    ''' </summary>
    Private Sub ddInheritAddress_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddInheritAddress.SelectedIndexChanged

        Dim oDataRowSelectCRSFInspIDs As System.Data.DataRow
        'Save to main dataset for eventual save to the back-end
        Try

            For Each oDataRowSelectCRSFInspIDs In DirectCast(WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmProfilesMain"), frmProfilesMain).DsProfiles1.Tables("Profile").Rows
                If CType(oDataRowSelectCRSFInspIDs("ProfileID"), Integer) = Me.mint_ProfileID And ddInheritAddress.SelectedValue IsNot Nothing Then
                    If oDataRowSelectCRSFInspIDs("InheritAddressFrom").ToString <> ddInheritAddress.SelectedValue.ToString Then
                        oDataRowSelectCRSFInspIDs("InheritAddressFrom") = ddInheritAddress.SelectedValue
                    End If

                End If
            Next
        Catch ex As Exception
            ' The error is recorded and then thrown again, so the caller still sees the failure.
            Dim Err As New IG_Error
            With Err
                .ErrorDate = Date.Now.ToString
                .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then .InnerException = ex.InnerException.ToString
                .FormName = Name
                .RecordError()
            End With

            Throw ex

        End Try

    End Sub

#End Region

End Class
