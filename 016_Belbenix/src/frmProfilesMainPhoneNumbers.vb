''' <summary>
''' Form that lists one profile's phone numbers in an Xceed grid and lets the user pick another
''' profile to inherit phone numbers from. On load it sets the connection string, applies form
''' defaults, fills the inherit dropdown and the grid through GetData, and then applies role
''' security, which can lock the inputs. ProfileID must be set before Load, because every query
''' filters on it. The grid's menu items add, delete and update phone rows, and GetData reloads
''' after a delete or an inherit save. Changing the dropdown also copies the choice into the
''' matching row of the open frmProfilesMain's profile table.
''' </summary>
Public Class frmProfilesMainPhoneNumbers
    Inherits WC_WindowsForm


    ''' <summary>
    ''' Profile whose phone numbers are shown; it stays 0 until the caller sets ProfileID, and every
    ''' query here uses it.
    ''' </summary>
    Private mint_ProfileID As Integer = 0
    Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_ProfileID = Value
        End Set
    End Property

    Private Sub frmProfilesMainPhoneNumbers_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try
            ' Set before GetSetUp so the queries in GetData run against the application's current
            ' database.
            Me.SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
            GetSetUp()
        Catch ex As Exception

            ' Any load failure is logged through IG_Error with user, database and form name, then
            ' shown; the form still opens with whatever had loaded.
            Dim igError As New IG_Error
            igError.ErrorDate = Now.ToString
            igError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            igError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            igError.StackTrace = ex.StackTrace
            igError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                igError.InnerException = ex.InnerException.ToString()
            End If
            igError.FormName = Me.Name
            igError.RecordError()


            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub GetSetUp()
        Me.dgPhoneNumbers.ContextMenu = Me.mnuPhone

        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)

        ' Security is applied after the data loads, so the read-only and disabled states are set
        ' last.
        GetData()
        SetPhoneTabSecurity()
    End Sub

    Sub GetData()
        Try
            Me.SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString

            ' Clearing and then adding a ProfileID 0 "None" row puts a no-inheritance choice ahead
            ' of the filled rows. For profile 12, the fill adds every profile that has a
            ' ProfileRelations row whose RelProfileid is 12.
            Me.DsInheritProfile2.Clear()
            Dim drDefault As DataRow = Me.DsInheritProfile2.Tables(0).NewRow
            drDefault("ProfileID") = 0
            drDefault("ASF") = "None"
            Me.DsInheritProfile2.Tables(0).Rows.Add(drDefault)
            Me.daInheritProfile.SelectCommand.CommandText = "Select Profile.ProfileID, ASF From Profile Inner Join ProfileRelations on Profile.ProfileID = ProfileRelations.ProfileID where RelProfileid = " & Me.mint_ProfileID.ToString & " Order By ASF ASC"
            Me.daInheritProfile.Fill(Me.DsInheritProfile2)

            Dim igProfile As New IG_Profile
            ' The stored inherit source is selected by value; a stored 0 selects the "None" row.
            Me.ddInheritPhone.SelectedValue = igProfile.GetInheritPhoneFromProfileID(Me.mint_ProfileID)
            igProfile = Nothing

            ' The PhoneType editor is attached before the grid is refilled, so reloaded rows use
            ' the current list of types.
            GetPhoneGridEditors()
            Me.DsProfilePhone1.Tables("ProfilePhone").Clear()
            Me.daProfilePhone.SelectCommand.CommandText = "Select * From ProfilePhone Where ProfileID = " & Me.mint_ProfileID.ToString
            Me.daProfilePhone.Fill(Me.DsProfilePhone1, "ProfilePhone")

        Catch ex As Exception
            ' Passes the error to the caller's handler in Load or the save click, which logs and
            ' shows it.
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Only top-level controls and their direct children are checked; text boxes nested deeper keep
    ''' their state.
    ''' </summary>
    Private Sub MakeTextBoxesReadOnly()
        Dim i As Integer
        Dim control2 As Control
        For i = 0 To Me.Controls.Count - 1

            If TypeOf (Me.Controls(i)) Is TextBox Then
                CType(Me.Controls(i), TextBox).ReadOnly = True
            Else
                For Each control2 In Me.Controls(i).Controls
                    If TypeOf (control2) Is TextBox Then
                        CType(control2, TextBox).ReadOnly = True
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub DisableComboBoxes()
        Dim i As Integer
        Dim control2 As Control
        For i = 0 To Me.Controls.Count - 1

            If TypeOf (Me.Controls(i)) Is ComboBox Then
                CType(Me.Controls(i), ComboBox).Enabled = False
            Else
                For Each control2 In Me.Controls(i).Controls
                    If TypeOf (control2) Is ComboBox Then
                        CType(control2, ComboBox).Enabled = False
                    End If
                Next
            End If
        Next
    End Sub

  
    ''' <summary>
    ''' After the user confirms, the dropdown's value is saved as the inherit source ("None" saves
    ''' 0), and GetData reloads the dropdown and the grid.
    ''' </summary>
    Private Sub cmdSaveInheritChanges_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveInheritChanges.Click
        Try

            Dim dr As DialogResult = MessageBox.Show("Are you sure you want to save the inherit address changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dr = Windows.Forms.DialogResult.Yes Then
                Dim igProfile As New IG_Profile()
                igProfile.UpdateInheritPhoneFrom(Me.mint_ProfileID, CInt(Me.ddInheritPhone.SelectedValue))

                GetData()
                MessageBox.Show("Changes Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            Dim igError As New IG_Error
            igError.ErrorDate = Now.ToString
            igError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            igError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            igError.StackTrace = ex.StackTrace
            igError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                igError.InnerException = ex.InnerException.ToString()
            End If
            igError.FormName = Me.Name
            igError.RecordError()


            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the grid as currently shown to an Excel file through IG_ExcelExport.
    ''' </summary>
    Private Sub cmdExcelPhoneNumbers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelPhoneNumbers.Click
        Dim ig As New IG_ExcelExport
        ig.CreateExcelFileFromXceedGrid(Me.dgPhoneNumbers)

        ig = Nothing
    End Sub

    Private Sub SetPhoneTabSecurity()
        Dim igUserSecurity As New IG_UserSecurity
        Dim iAT As Integer
        ' The security element name is passed exactly as written, leading spaces included.
        iAT = igUserSecurity.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Phone #'s Tab")
        Select Case iAT

            Case WC_AccessType.Hidden
                'nothing
            Case WC_AccessType.Read
                Me.MenuItem41.Enabled = False
                Me.MenuItem42.Enabled = False
                MakeTextBoxesReadOnly()
                DisableComboBoxes()
            Case WC_AccessType.Write
                'nothing
        End Select
        igUserSecurity = Nothing
    End Sub

    Private Sub MenuItem42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem42.Click
        Me.Cursor = Cursors.WaitCursor
        ' The confirmation is checked by comparing the DialogResult's text with "Yes".
        If MessageBox.Show("Are you sure you want to delete this phone number?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            Dim ig As New IG_ProfilePhone
            Dim dr As Xceed.Grid.DataRow

            ' Each selected row overwrites the same object, so when several rows are selected only
            ' the last one's values are sent. The number is identified by profile, number, type
            ' and description, not by ProfilePhoneID.
            For Each dr In Me.dgPhoneNumbers.DataRows
                If dr.IsSelected = True Then
                    ig.ProfileID = Me.mint_ProfileID
                    ig.PhoneNumber = dr.Cells("Phone").Value.ToString
                    ig.PhoneType = dr.Cells("PhoneType").Value.ToString
                    ig.Descr = dr.Cells("Descr").Value.ToString
                End If
            Next
            ' Shows whatever text DeleteProfilePhoneNumber returns, then reloads the grid.
            MessageBox.Show(ig.DeleteProfilePhoneNumber, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ig = Nothing
            GetData()

        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem43.Click
        Dim dr As Xceed.Grid.DataRow

        For Each dr In Me.dgPhoneNumbers.DataRows
            ' EndEdit runs on every row, so pending cell edits are committed before the values are
            ' read.
            dr.EndEdit()
            If dr.IsSelected = True Then
                ' Each selected row is updated separately with its own ProfilePhoneID and today's
                ' short date, and its result message is shown; the grid is not reloaded
                ' afterwards.
                Dim ig As New IG_ProfilePhone
                ig.DateChanged = DateTime.Now.ToShortDateString
                ig.Descr = dr.Cells("Descr").Value.ToString
                ig.PhoneNumber = dr.Cells("Phone").Value.ToString
                ig.PhoneType = dr.Cells("PhoneType").Value.ToString
                ig.ProfileID = CInt(dr.Cells("ProfileID").Value)
                ig.ProfilePhoneID = CInt(dr.Cells("ProfilePhoneID").Value)

                MessageBox.Show(ig.UpdateProfilePhone, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ig = Nothing

            End If

        Next

    End Sub

    ''' <summary>
    ''' A new combo editor is built on each load, listing every phone type except 'Default' in
    ''' alphabetical order; DropDown style lets the user type a value that is not in the list.
    ''' </summary>
    Private Sub GetPhoneGridEditors()
        Dim ige As New Xceed.Grid.Editors.GridComboBox
        Me.dgPhoneNumbers.Columns("PhoneType").CellEditor = ige
        ige.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Dim igTypeGet As IG_Data = New IG_Data("")
        igTypeGet.OpenDataReader("Select PhoneType From PhoneType Where PhoneType <> 'Default' Order By PhoneType ASC")
        While igTypeGet.DataReader.Read
            ige.Items.Add(igTypeGet.DataReader.GetString(0))
        End While
        igTypeGet.CloseDataReader()
        igTypeGet.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the insert form as an MDI child of frmMain, prefilled with this profile's ID and its
    ''' ASF from Profile; the grid here is not refreshed when that form closes.
    ''' </summary>
    Private Sub MenuItem41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem41.Click
        Dim ig As New IG_Data("")
        Dim f As New Belbenix.frmProfilePhoneInsert
        f.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
        f.txtProfileID.Text = Me.mint_ProfileID.ToString
        f.lblASF.Text = ig.ExecuteScalarCommand("Select ASF From Profile Where ProfileID = " & Me.mint_ProfileID.ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
        f.WindowState = FormWindowState.Normal
        f.ShowInSelvaTix()
        ig.Dispose()
    End Sub

    ''' <summary>
    ''' Keeps frmProfilesMain's cached profile row in step with the dropdown. It also runs when
    ''' GetData sets SelectedValue.
    ''' </summary>
    Private Sub ddInheritPhone_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddInheritPhone.SelectedIndexChanged
        Try
            Dim dr As DataRow
            For Each dr In DirectCast(WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmProfilesMain"), frmProfilesMain).DsProfiles1.Tables("Profile").Rows
                If CInt(dr("ProfileID")) = Me.mint_ProfileID And Not Me.ddInheritPhone.SelectedValue Is Nothing Then
                    ' The value is written only when it differs, so rows whose value has not
                    ' changed are not marked as modified.
                    If Not CStr(dr("InheritPhoneFrom").ToString) = Me.ddInheritPhone.SelectedValue.ToString Then
                        dr("InheritPhoneFrom") = Me.ddInheritPhone.SelectedValue
                    End If
                End If
            Next
        Catch ex As Exception
            Dim igError As New IG_Error
            igError.ErrorDate = Now.ToString
            igError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            igError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            igError.StackTrace = ex.StackTrace
            igError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                igError.InnerException = ex.InnerException.ToString()
            End If
            igError.FormName = Me.Name
            igError.RecordError()


            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
End Class
