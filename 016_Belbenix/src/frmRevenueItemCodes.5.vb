Imports TelviTo
Imports TelviTo.Intacct.API21
Imports WelviNo
Imports Belbenix.Belbenix_Utilities
Imports BelreNo
Imports System.Threading
Imports TeltaTia.QuickBooksOnline.Dto

Partial Public Class frmRevenueItemCodes
  Inherits WC_WindowsForm

  ''' <summary>
  ''' Tells the on-plan/on-order check which change is being attempted. This form passes the
  ''' inactivation and modification members.
  ''' </summary>
  Private Enum TaxRevenueItemActionEnum As Integer
    TaxRIDeletion = 0
    TaxRIInactivation = 1
    TaxableRIDeletion = 2
    TaxableRIInactivation = 3
    TaxRIDissociation = 4
    TaxRIAssociation = 5
    TaxRIModification = 6
    TaxableRIModification = 7
  End Enum

  ''' <summary>
  ''' Empty item text leaves the assigned list empty and keeps the previous mary_AssignedTaxItems.
  ''' Non-numeric text makes CInt throw.
  ''' </summary>
  Public Sub LoadTaxData()
    listAddedTaxItems.Items.Clear()
    listAvailableTaxItems.Items.Clear()

    Dim ary_RevItemNums As New ArrayList

    Try
      If txtItemNum.Text <> "" Then
        mint_RevenueItemNum = CInt(txtItemNum.Text)
        ary_RevItemNums = GetAssignedTaxItems()

        mary_AssignedTaxItems = ary_RevItemNums
      End If

      ' Skipped for an empty list, because "In ()" with nothing inside is not valid SQL.
      If ary_RevItemNums.Count > 0 Then
        LoadAssignedTaxItems(ary_RevItemNums)
      End If

      ' Assigned items are excluded here, so a tax item appears in only one of the two lists.
      LoadAvailableTaxItems(ary_RevItemNums)

    Catch ex As Exception
      Throw ex
    End Try
  End Sub

  ''' <summary>
  ''' Label29 captions both class pickers, so it is shown for either QuickBooks type and hidden
  ''' otherwise.
  ''' </summary>
  Private Sub ShowHideClassDropDown(ByVal AccountingPackageID As Integer)

    Dim obj_AccountingPackage As New WC_AccountingPackage
    Dim obj_AccountingPackageManager As New WC_AccountingPackageManager

    obj_AccountingPackage = obj_AccountingPackageManager.GetAccountingPackage(AccountingPackageID)

    If obj_AccountingPackage.PackageType = WelviNo.WC_AccountingPackage.AccountingPackageType.Quickbooks Then
      ddClassType.Visible = True
      Label29.Visible = True

      ddQboClass.Visible = False
    ElseIf obj_AccountingPackage.PackageType = WelviNo.WC_AccountingPackage.AccountingPackageType.QuickbooksOnline Then
      ddQboClass.Visible = True
      Label29.Visible = True

      ddClassType.Visible = False
    Else
      ddClassType.Visible = False
      ddQboClass.Visible = False
      Label29.Visible = False
    End If

  End Sub

  ''' <summary>
  ''' The dropdowns stay hidden and the "loading" labels stay shown until the background load
  ''' reports back. Failure labels are reset on every switch.
  ''' </summary>
  Private Sub SetupOrTearDownIntacctFields()
    Dim SelectedIsIntacct As Boolean = SelectedAccountingPackageIsIntacct()

    lblIntacctDepartments.Visible = SelectedIsIntacct
    lblLoadingIntacctDepartments.Visible = SelectedIsIntacct
    lblLoadingIntacctDepartmentsFailed.Visible = False
    ddIntacctDepartments.Visible = False

    lblIntacctLocations.Visible = SelectedIsIntacct
    lblLoadingIntacctLocations.Visible = SelectedIsIntacct
    lblLoadingIntacctLocationsFailed.Visible = False
    ddIntacctLocations.Visible = False

    If SelectedIsIntacct Then
      mobj_IntacctInterfaceForCurrenltlySelectedAccount = New WC_Intacct(mobj_SelectedAccountingPackage.Intacct_CustomerID, mobj_SelectedAccountingPackage.Intacct_UserID, mobj_SelectedAccountingPackage.Intacct_Password)
      LoadAllIntacctInfoForSelectedRevenueItemASYNC()
    Else
      mobj_IntacctInterfaceForCurrenltlySelectedAccount = Nothing
    End If
  End Sub

  Private Sub LoadAllIntacctInfoForSelectedRevenueItemASYNC()
    ' Starts a seperate thread.
    Dim MyThread As Thread
    ' The lambda captures this local, so the completion handlers compare against the ID from spawn
    ' time rather than the field.
    Dim intCurrentlySelectedAcctPckg As Integer = mobj_SelectedAccountingPackage.AccountingPackageID ' Pass in the current Accounting package ID, because mobj_SelectedAccountingPackage may change between whether we spawn the async task and starting it in the background at an indeterminate time in the future
    MyThread = New System.Threading.Thread(New System.Threading.ThreadStart(Sub() LoadAllIntacctInfoForSelectedRevenueItem(intCurrentlySelectedAcctPckg)))
    ' A background thread does not keep the process alive after the form and application close.
    MyThread.IsBackground = True
    MyThread.Start()
  End Sub

  Private Sub LoadAllIntacctInfoForSelectedRevenueItem(ByVal intSelectedAcctPckgIDWhenSpawned As Integer)
    Dim DepartmentsToList As List(Of TelviTo.Intacct.API21.department)
    Dim LocationsToList As List(Of TelviTo.Intacct.API21.location)

    mbol_IntacctRemoteDataLoaded = False
    Try
      DepartmentsToList = mobj_IntacctInterfaceForCurrenltlySelectedAccount.GetIntacctDepartments(False)

      If mobj_IntacctInterfaceForCurrenltlySelectedAccount IsNot Nothing Then
        LocationsToList = mobj_IntacctInterfaceForCurrenltlySelectedAccount.GetIntacctLocations(False)
        mbol_IntacctRemoteDataLoaded = True
      End If
    Catch ex As Exception
      ' BeginInvoke runs the handler on the UI thread, which owns the controls. It is skipped once
      ' the form is disposed, since the handle is then gone.
      If Not Me.IsDisposed Then
        Me.BeginInvoke(Sub() HandleIntacctInfoLoadASYNCFailed(intSelectedAcctPckgIDWhenSpawned, ex))
      End If
      Exit Sub
    End Try

    If Not Me.IsDisposed Then
      Me.BeginInvoke(Sub() HandleIntacctInfoLoadASYNCComplete(DepartmentsToList, LocationsToList, intSelectedAcctPckgIDWhenSpawned))
    End If
  End Sub

  Private Sub HandleIntacctInfoLoadASYNCComplete(ByVal Departments As List(Of TelviTo.Intacct.API21.department), ByVal Locations As List(Of TelviTo.Intacct.API21.location), ByVal intSelectedAcctPckgIDWhenSpawned As Integer)
    If mobj_SelectedAccountingPackage Is Nothing OrElse mobj_SelectedAccountingPackage.AccountingPackageID <> intSelectedAcctPckgIDWhenSpawned Then
      Exit Sub 'don't update the text fields we loaded if the user has moved on and isn't viewing the proper text a.k.a. the text on the screen isn't the text that "would be" loaded
    End If
    ' The package ID can still match after the package record changes type, so the Intacct test is
    ' repeated here.
    If Not SelectedAccountingPackageIsIntacct() Then
      Exit Sub 'don't update the text fields we loaded if the user has moved on and isn't viewing the proper text a.k.a. the text on the screen isn't the text that "would be" loaded
    End If

    PopulateIntacctDepartmentDropdown(Departments)
    PopulateIntacctLocationDropdown(Locations)

    ddIntacctDepartments.Visible = True
    lblLoadingIntacctDepartments.Visible = False
    ddIntacctLocations.Visible = True
    lblLoadingIntacctLocations.Visible = False

    PreselectIntacctDropdownValuesForCurrentRevenueItem()
  End Sub

  ''' <summary>
  ''' With no exception, only the labels change and no message is shown.
  ''' </summary>
  Private Sub HandleIntacctInfoLoadASYNCFailed(ByVal intSelectedAcctPckgIDWhenSpawned As Integer, Optional ByVal FailureException As Exception = Nothing)
    If mobj_SelectedAccountingPackage Is Nothing OrElse mobj_SelectedAccountingPackage.AccountingPackageID <> intSelectedAcctPckgIDWhenSpawned Then
      Exit Sub 'don't update the text fields we loaded if the user has moved on and isn't viewing the proper text a.k.a. the text on the screen isn't the text that "would be" loaded
    End If
    If Not SelectedAccountingPackageIsIntacct() Then
      Exit Sub 'don't update the text fields we loaded if the user has moved on and isn't viewing the proper text a.k.a. the text on the screen isn't the text that "would be" loaded
    End If

    lblLoadingIntacctDepartments.Visible = False
    lblLoadingIntacctDepartmentsFailed.Visible = True
    lblLoadingIntacctLocations.Visible = False
    lblLoadingIntacctLocationsFailed.Visible = True

    ' Ticks are 100-nanosecond units, so dividing by 10,000,000 gives seconds. An error message is
    ' shown at most once every 20 seconds; for example, a failure 25,000,000 ticks (2.5 s) after
    ' the last shown one only flips the labels. The first failure always shows, because the field
    ' starts at 0.
    If FailureException IsNot Nothing AndAlso (DateTime.Now.Ticks - mbol_ShowedLastIntacctErrorSeconds) / 10000000 >= 20 Then
      mbol_ShowedLastIntacctErrorSeconds = DateTime.Now.Ticks
      MessageBox.Show(FailureException.Message)
    End If
  End Sub

  Public Sub PopulateIntacctDepartmentDropdown(ByVal Departments As List(Of TelviTo.Intacct.API21.department))
    If Departments Is Nothing Then
      Departments = New List(Of TelviTo.Intacct.API21.department)
    End If

    Dim dept As New TelviTo.Intacct.API21.department()
    dept.departmentid = ""
    dept.title = "-- Select One --"
    ' Mutates the caller's list. The placeholder with an empty ID at index 0 is what the preselect
    ' falls back to when no mapping matches.
    Departments.Insert(0, dept)

    ddIntacctDepartments.DataSource = Departments
    ddIntacctDepartments.DisplayMember = "title"
  End Sub

  Public Sub PopulateIntacctLocationDropdown(ByVal Locations As List(Of TelviTo.Intacct.API21.location))
    If Locations Is Nothing Then
      Locations = New List(Of TelviTo.Intacct.API21.location)
    End If

    Dim loc As New TelviTo.Intacct.API21.location()
    loc.locationid = ""
    loc.name = "-- Select One --"
    Locations.Insert(0, loc)

    ddIntacctLocations.DataSource = Locations
    ddIntacctLocations.DisplayMember = "name"
  End Sub

  Private Sub PreselectIntacctDropdownValuesForCurrentRevenueItem()
    If Not SelectedAccountingPackageIsIntacct() Then
      Exit Sub
    End If

    Dim intCurrentRevenueItem As Integer = 0
    ' Empty or non-numeric item text leaves this at 0, which skips the mapping lookups entirely.
    If IsNumeric(txtItemNum.Text) Then
      intCurrentRevenueItem = CInt(txtItemNum.Text)
    End If

    ' Index 0 is the "-- Select One --" placeholder. It stays selected when the item is unsaved,
    ' has no mapping, or maps to an ID not in the list.
    Dim intPreselectDepartmentIndex As Integer = 0
    Dim intPreselectLocationIndex As Integer = 0
    If intCurrentRevenueItem > 0 Then
      Dim objRIMgr As New WC_RevenueItemManager

      If ddIntacctDepartments.DataSource IsNot Nothing Then
        Dim objExternalSystemRefRecord As WC_ExternalSystemMap = objRIMgr.GetExternalReferenceToIntacctDepartmentForRevenueItemNum(intCurrentRevenueItem)
        ' Relies on DataSource being the typed list set by PopulateIntacctDepartmentDropdown. Any
        ' other source type throws InvalidCastException.
        Dim departmentsForDropdown As List(Of TelviTo.Intacct.API21.department) = DirectCast(ddIntacctDepartments.DataSource, List(Of TelviTo.Intacct.API21.department))
        If objExternalSystemRefRecord IsNot Nothing AndAlso objExternalSystemRefRecord.ExternalID IsNot Nothing Then
          Dim strExternalRefernceToPreSelect As String = objExternalSystemRefRecord.ExternalID
          Dim intIndex As Integer
          For intIndex = 0 To departmentsForDropdown.Count - 1
            If departmentsForDropdown(intIndex).departmentid = strExternalRefernceToPreSelect Then
              intPreselectDepartmentIndex = intIndex
              Exit For
            End If
          Next
        End If
      End If

      If ddIntacctLocations.DataSource IsNot Nothing Then
        Dim objExternalSystemRefRecord As WC_ExternalSystemMap = objRIMgr.GetExternalReferenceToIntacctLocationForRevenueItemNum(intCurrentRevenueItem)
        Dim locationsForDropdown As List(Of TelviTo.Intacct.API21.location) = DirectCast(ddIntacctLocations.DataSource, List(Of TelviTo.Intacct.API21.location))
        If objExternalSystemRefRecord IsNot Nothing AndAlso objExternalSystemRefRecord.ExternalID IsNot Nothing Then
          Dim strExternalRefernceToPreSelect As String = objExternalSystemRefRecord.ExternalID
          Dim intIndex As Integer
          For intIndex = 0 To locationsForDropdown.Count - 1
            If locationsForDropdown(intIndex).locationid = strExternalRefernceToPreSelect Then
              intPreselectLocationIndex = intIndex
              Exit For
            End If
          Next
        End If
      End If
    End If

    ' Setting SelectedIndex to 0 on an empty combo box throws, so the assignment is guarded by the
    ' item count.
    If ddIntacctDepartments.Items.Count > 0 Then
      ddIntacctDepartments.SelectedIndex = intPreselectDepartmentIndex
    End If
    If ddIntacctLocations.Items.Count > 0 Then
      ddIntacctLocations.SelectedIndex = intPreselectLocationIndex
    End If
  End Sub

  Private Function GetAssignedTaxItems() As ArrayList
    Dim ary_RevItemNums As New ArrayList

    Try
      ' SqlCommand1 is shared, so CommandText is overwritten by each loader. The connection is
      ' opened and closed within each call.
      SqlCommand1.CommandText = "Select TaxItemNum From RevenueItemTaxItems Where ItemNum = " & mint_RevenueItemNum.ToString
      SqlConnection1.Open()

      Dim r As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader

      While r.Read
        ary_RevItemNums.Add(r.GetInt32(0))
      End While

      r.Close()
      SqlConnection1.Close()

    Catch ex As Exception
      Throw ex
    End Try

    Return ary_RevItemNums
  End Function

  Private Sub LoadAssignedTaxItems(ByVal ary As ArrayList)
    Dim ig_data As New IG_Data("")

    Try
      SqlCommand1.CommandText = "Select ItemNum, ItemName From RevenueItems Where ItemNum In (" & ig_data.ConvertArraylistToCommaSeperatedString(ary) & ")"
      SqlConnection1.Open()

      Dim r As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader

      While r.Read
        ' Entries are formatted as "ItemNum ItemName", with the number first and separated by a
        ' single space.
        listAddedTaxItems.Items.Add(r.GetInt32(0).ToString & " " & r.GetString(1))
      End While

      r.Close()
      SqlConnection1.Close()

    Catch ex As Exception
      Throw ex
    End Try
  End Sub

  Private Sub LoadAvailableTaxItems(ByVal ary As ArrayList)
    Dim ig_data As New IG_Data("")

    Try
      ' Same reason as for assigned items: an empty "Not In ()" would be invalid SQL, so the
      ' exclusion is added only when something is assigned.
      If ary.Count > 0 Then
        ' Candidates are limited to tax-type items (TaxType = 1) under the currently selected
        ' accounting package.
        SqlCommand1.CommandText = "Select ItemNum, ItemName From RevenueItems Where TaxType = 1 And AccountingPackageID = " & CInt(ddAccountingPackage.SelectedValue.ToString).ToString & " And ItemNum Not In (" & ig_data.ConvertArraylistToCommaSeperatedString(ary) & ")"
      Else
        SqlCommand1.CommandText = "Select ItemNum, ItemName From RevenueItems Where TaxType = 1 And AccountingPackageID = " & CInt(ddAccountingPackage.SelectedValue.ToString).ToString
      End If

      SqlConnection1.Open()

      Dim r As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader

      While r.Read
        listAvailableTaxItems.Items.Add(r.GetInt32(0).ToString & " " & r.GetString(1))
      End While

      r.Close()
      SqlConnection1.Close()

    Catch ex As Exception
      Throw ex
    End Try
  End Sub

  Private Sub chkInactive_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkInactive.CheckedChanged
    ' Changes made while the form fills its fields must not trigger the on-plan/on-order lookup.
    If mbol_InitialLoad Then Exit Sub

    'get rev item to be modified
    Dim x As Integer = 0
    Dim row As Xceed.Grid.DataRow
    ' Uses the first selected grid row as the original values to compare against. With no
    ' selection, no check is made.
    While x <= dgCodes.DataRows.Count - 1
      If dgCodes.DataRows(x).IsSelected Then
        row = dgCodes.DataRows(x)
        Exit While
      End If
      x += 1
    End While

    If row Is Nothing Then Exit Sub
    'compare original value and form value
    'if value has changed DO check below.  if value is the same, then don't check.
    If chkInactive.Checked = True And CBool(row.Cells("Inactive").Value) = False Then
      'if revenue item is tax type or taxable, then check that it's not on a plan or order.

      'check if changing from active to inactive
      If chkTaxable.Checked = True Then
        Me.Cursor = Cursors.WaitCursor
        Dim bol_onPlanOrOrder As Boolean = IsTaxRevenueItemOnARB(TaxRevenueItemActionEnum.TaxableRIInactivation)
        If bol_onPlanOrOrder = True Then
          'cant inactivate taxable revenue item used on a plan or order
          chkInactive.Checked = False
        End If
        Me.Cursor = Cursors.Default
      ElseIf chkTaxType.Checked = True Then
        Me.Cursor = Cursors.WaitCursor
        Dim bol_onPlanOrOrder As Boolean = IsTaxRevenueItemOnARB(TaxRevenueItemActionEnum.TaxRIInactivation)
        If bol_onPlanOrOrder = True Then
          'cant inactivate tax-type revenue item used on a plan or order
          chkInactive.Checked = False
        End If
        Me.Cursor = Cursors.Default
      End If
    End If
  End Sub

  Private Sub txtTaxFlatAmount_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtTaxFlatAmount.TextChanged
    If mbol_InitialLoad Then Exit Sub

    'get rev item to be modified
    Dim x As Integer = 0
    Dim row As Xceed.Grid.DataRow
    While x <= dgCodes.DataRows.Count - 1
      If dgCodes.DataRows(x).IsSelected Then
        row = dgCodes.DataRows(x)
        Exit While
      End If
      x += 1
    End While

    If row Is Nothing Then Exit Sub
    ' Non-numeric text, such as an empty box or a lone "-" while typing, is ignored here rather
    ' than reverted.
    If Not IsNumeric(txtTaxFlatAmount.Text) Then Exit Sub
    'compare original value and form value
    'if value has changed DO check below.  if value is the same, then don't check.
    If CDbl(row.Cells("TaxFlatAmount").Value) <> CDbl(txtTaxFlatAmount.Text) Then
      'if tax flat amount has changed, then check that it's not on a plan or order.
      Me.Cursor = Cursors.WaitCursor
      Dim bol_onPlanOrOrder As Boolean = IsTaxRevenueItemOnARB(TaxRevenueItemActionEnum.TaxRIModification)
      If bol_onPlanOrOrder = True Then
        'cant modify tax flat amount for an on-plan or on-order tax revenue item.  reset to original value
        Me.Cursor = Cursors.Default
        ' Writing the original value raises TextChanged again. The values are now equal, so no
        ' second lookup runs.
        txtTaxFlatAmount.Text = row.Cells("TaxFlatAmount").Value.ToString
      End If
      Me.Cursor = Cursors.Default
    End If
  End Sub

  Private Sub txtTaxPercent_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtTaxPercent.TextChanged
    If mbol_InitialLoad Then Exit Sub

    'get rev item to be modified
    Dim x As Integer = 0
    Dim row As Xceed.Grid.DataRow
    While x <= dgCodes.DataRows.Count - 1
      If dgCodes.DataRows(x).IsSelected Then
        row = dgCodes.DataRows(x)
        Exit While
      End If
      x += 1
    End While

    If row Is Nothing Then Exit Sub
    If Not IsNumeric(txtTaxPercent.Text) Then Exit Sub
    'compare original value and form value
    'if value has changed DO check below.  if value is the same, then don't check.
    If CDbl(row.Cells("TaxPercent").Value) <> CDbl(txtTaxPercent.Text) Then
      'if tax percent amount has changed, then check that it's not on a plan or order.
      Me.Cursor = Cursors.WaitCursor
      Dim bol_onPlanOrOrder As Boolean = IsTaxRevenueItemOnARB(TaxRevenueItemActionEnum.TaxRIModification)
      If bol_onPlanOrOrder = True Then
        'cant modify tax percent amount for an on-plan or on-order tax revenue item.  reset to original value
        Me.Cursor = Cursors.Default
        txtTaxPercent.Text = row.Cells("TaxPercent").Value.ToString
      End If
      Me.Cursor = Cursors.Default
    End If
  End Sub

  Private Sub chkTaxable_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkTaxable.CheckedChanged
    If mbol_InitialLoad Then Exit Sub

    'if the taxable box is checked, then exit.
    If chkTaxable.Checked = True Then Exit Sub

    'get rev item to be modified
    Dim x As Integer = 0
    Dim row As Xceed.Grid.DataRow
    While x <= dgCodes.DataRows.Count - 1
      If dgCodes.DataRows(x).IsSelected Then
        row = dgCodes.DataRows(x)
        Exit While
      End If
      x += 1
    End While

    If row Is Nothing Then Exit Sub
    'compare original value and form value
    'if value has changed DO check below.  if value is the same, then don't check.
    If CBool(row.Cells("Taxable").Value) = True Then
      'if taxable is being turned off, then check that it's not on a plan or order.
      Me.Cursor = Cursors.WaitCursor
      Dim bol_onPlanOrOrder As Boolean = IsTaxRevenueItemOnARB(TaxRevenueItemActionEnum.TaxableRIModification)
      If bol_onPlanOrOrder = True Then
        'cant make an on-plan or on-order taxable revenue item non-taxable.  reset to original value
        Me.Cursor = Cursors.Default
        ' Re-checking the box raises this event again. It then exits at the Checked = True test
        ' above.
        chkTaxable.Checked = True
      End If
      Me.Cursor = Cursors.Default
    End If
  End Sub

End Class
