' Lets the user choose an ad campaign agreement, move ad unit types between an available list and
' an assigned list, and save the assignment together with the agreement's ad quantity per unit
' type. On load the agreement drop-down is filled. Each agreement selection clears and refills
' both lists from the database and records the IDs that were assigned at that moment in
' mary_AssignedAdUnitTypeIDs. Saving deletes the availability rows for those recorded IDs, inserts
' one row per entry now in the assigned list, then updates the quantity. List entries are "ID
' Name" strings, and the ID is read back from the text before the first space.
Imports BelreNo

Public Class frmAdUnitTypeAvailability
    ''' <summary>
    ''' IDs assigned to the selected agreement as read from the database, not as edited in the list;
    ''' GetAvailableAdUnitTypes excludes them and cmdSave_Click deletes their rows before
    ''' reinserting.
    ''' </summary>
    Private mary_AssignedAdUnitTypeIDs As New ArrayList
    Private Sub frmAssignAdUnit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
      
        ' GetSetUp catches its own exceptions, so the cursor below is restored even when loading
        ' fails.
        GetSetUp()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub GetSetUp()
        Try
            Dim fs As New FormSetUp()
            fs.ApplyDefaults(Me)

            'Get Ad Campaign Agreements
            GetAgreements()

        Catch ex As Exception
            ' Exceptions rethrown by GetAgreements end here: the error is recorded with user,
            ' database, stack trace and form name, then shown to the user.
            Dim er As New IG_Error()
            er.ErrorDate = Date.Now.ToString
            er.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            er.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            er.StackTrace = ex.StackTrace
            er.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then er.InnerException = ex.InnerException.ToString
            er.FormName = Name
            er.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub GetAgreements()
        Try
            'Create new table
            Dim dt As New DataTable
            Dim dc1 As DataColumn = New DataColumn("AgreementID", GetType(System.Int32))
            Dim dc2 As DataColumn = New DataColumn("Descr", GetType(System.String))
            dt.Columns.Add(dc1)
            dt.Columns.Add(dc2)
            'Add Blank Option 
            Dim dr As DataRow = dt.NewRow()
            ' The blank row is added before Fill so it stays first, ahead of the rows sorted by
            ' Descr; ddAgreement_SelectedIndexChanged treats AgreementID 0 as no agreement and
            ' leaves the lists empty.
            dr("AgreementID") = 0
            dr("Descr") = ""
            dt.Rows.Add(dr)
            Dim dataTool As New IG_Data("")
            Dim da As SqlClient.SqlDataAdapter = dataTool.GetDataAdapter("Select AgreementID, Descr From AdCampaignAgreement Order By Descr ASC", Nothing, Nothing, CommandType.Text, Nothing)
            da.Fill(dt)
            dataTool.Dispose()

            ' ValueMember is set before DataSource so any SelectedIndexChanged raised by the
            ' binding sees SelectedValue as an AgreementID that CInt can convert.
            ddAgreement.ValueMember = "AgreementID"
            ddAgreement.DisplayMember = "Descr"
            ddAgreement.DataSource = dt
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Dispose()
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor

        'Save Changes
        Dim obj As Object
        Dim ary_DataString() As String
        Dim aut As New IG_AdUnitTypeAvailability
        Dim act As New IG_AdCampaignAgreement
        Try
            'If the arraylist has values, the agreement had ad unit types assigned when it was loaded
            If Not mary_AssignedAdUnitTypeIDs Is Nothing Then
                If mary_AssignedAdUnitTypeIDs.Count > 0 Then
                    'Delete the previously assigned AdUnitTypes
                    aut.AgreementID = CInt(ddAgreement.SelectedValue)
                    aut.DeleteAdUnitTypeAvailablities(mary_AssignedAdUnitTypeIDs)
                End If
            End If

            'Update the Ad Unit Type Availabilites
            For Each obj In lstAssignedAdUnitTypes.Items
                ' "12 Banner Ad" splits into "12", "Banner", "Ad"; only element 0 is used, so
                ' spaces in the type name do not affect the ID.
                ary_DataString = obj.ToString.Split(CChar(" "))
                aut.AgreementID = CInt(ddAgreement.SelectedValue)
                aut.AdUnitTypeID = CInt(ary_DataString(0))
                aut.InsertAdUnitTypeAvailablity()
            Next

            'Update the agreements
            act.AdQuantityPerUnitType = CInt(txtAdQuantityPerUnitType.Text)
            act.AgreementID = CInt(ddAgreement.SelectedValue)
            act.UpdateAdQuantityPerUnitType()

            MessageBox.Show("Changes Saved", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            Dim er As New IG_Error()
            er.ErrorDate = Date.Now.ToString
            er.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            er.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            er.StackTrace = ex.StackTrace
            er.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then er.InnerException = ex.InnerException.ToString
            er.FormName = Name
            er.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Placed after the Try block so the cursor is reset after both success and error.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub GetAssignedAdUnitTypes(ByVal intAgreementID As Integer)
        Try
            ' Cleared first so IDs from a previously selected agreement are not deleted on save.
            mary_AssignedAdUnitTypeIDs.Clear()
            ' Joins AdUnitTypeAvailability to AdUnitType to get the ID and name of each type
            ' assigned to this agreement.
            SqlCommand1.CommandText = "Select AdUnitType.AdUnitTypeID, AdUnitType.AdUnitType From AdUnitType, AdUnitTypeAvailability Where AdUnitTypeAvailability.AdUnitTypeID = AdUnitType.AdUnitTypeID And AdUnitTypeAvailability.AgreementID = " & intAgreementID.ToString
            SqlConnection1.Open()
            Dim rdAssign As System.Data.SqlClient.SqlDataReader = SqlCommand1.ExecuteReader()
            'Populate Assigned listboxes.
            Do While rdAssign.Read() = True
                ' Builds the "ID Name" text that cmdSave_Click splits to recover the ID.
                lstAssignedAdUnitTypes.Items.Add(rdAssign.GetInt32(0).ToString & " " & rdAssign.GetString(1))
                mary_AssignedAdUnitTypeIDs.Add(rdAssign.GetInt32(0))
            Loop
            rdAssign.Close() 'Close datareader
            SqlConnection1.Close() 'Close the Sql Connection
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    Private Sub GetAvailableAdUnitTypes()
        Try
            Dim dataTool As New IG_Data("")
            ' Reads mary_AssignedAdUnitTypeIDs, so this must run after GetAssignedAdUnitTypes. The
            ' Else branch avoids an empty NOT IN list when nothing is assigned; both branches
            ' return active types only.
            If mary_AssignedAdUnitTypeIDs.Count > 0 Then
                SqlCommand1.CommandText = "Select AdUnitTypeID, AdUnitType From AdUnitType Where AdUnitTypeID NOT IN (" & dataTool.ConvertArraylistToCommaSeperatedString(mary_AssignedAdUnitTypeIDs) & ") And Inactive = 0"
            Else
                SqlCommand1.CommandText = "Select AdUnitTypeID, AdUnitType From AdUnitType Where Inactive = 0"
            End If

            SqlConnection1.Open()
            Dim rdAvailable As System.Data.SqlClient.SqlDataReader = SqlCommand1.ExecuteReader()
            'Populate Available listboxes.
            Do While rdAvailable.Read() = True
                lstAvailableAdUnitTypes.Items.Add(rdAvailable.GetInt32(0).ToString & " " & rdAvailable.GetString(1))
            Loop
            rdAvailable.Close() 'Close datareader
            SqlConnection1.Close() 'Close the Sql Connection
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    Private Sub GetAdQuantityPerUnitType(ByVal intAgreementID As Integer)
        Try
            Dim dataTool As New IG_Data("")
            Dim sqlstr As String = "Select AdQuantityPerUnitType From AdCampaignAgreement Where AgreementID = " & intAgreementID.ToString
            ' The scalar is requested as a number and shown as text; cmdSave_Click converts it
            ' back with CInt.
            txtAdQuantityPerUnitType.Text = dataTool.ExecuteScalarCommand(sqlstr, IG_Data.ExpectedType.NumberType, Nothing, Nothing).ToString
            dataTool.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        'Move selected items from lstAvailable to lstAssigned.
        Do While lstAvailableAdUnitTypes.SelectedItems.Count <> 0
            lstAssignedAdUnitTypes.Items.Add(lstAvailableAdUnitTypes.SelectedItems.Item(0))
            lstAvailableAdUnitTypes.Items.Remove(lstAvailableAdUnitTypes.SelectedItems.Item(0))
        Loop
    End Sub

    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        'Move selected items from lstAssigned to lstAvailable.
        Do While lstAssignedAdUnitTypes.SelectedItems.Count <> 0
            lstAvailableAdUnitTypes.Items.Add(lstAssignedAdUnitTypes.SelectedItems.Item(0))
            lstAssignedAdUnitTypes.Items.Remove(lstAssignedAdUnitTypes.SelectedItems.Item(0))
        Loop
    End Sub

    Private Sub ddAgreement_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddAgreement.SelectedIndexChanged
        Try
            ' Both lists are cleared before the check so the blank option shows empty lists.
            lstAssignedAdUnitTypes.Items.Clear()
            lstAvailableAdUnitTypes.Items.Clear()
            ' The assigned list must be loaded first because the available query depends on the
            ' IDs it records.
            If CInt(ddAgreement.SelectedValue) <> 0 Then
                'Get Assigned Ad Units
                GetAssignedAdUnitTypes(CInt(ddAgreement.SelectedValue))
                'Get Available Ad Units
                GetAvailableAdUnitTypes()
                'Get Ad Quantity Per Unit Type
                GetAdQuantityPerUnitType(CInt(ddAgreement.SelectedValue))
            End If
        Catch ex As Exception
            Dim er As New IG_Error()
            er.ErrorDate = Date.Now.ToString
            er.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            er.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            er.StackTrace = ex.StackTrace
            er.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then er.InnerException = ex.InnerException.ToString
            er.FormName = Name
            er.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

End Class
