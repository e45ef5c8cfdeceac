''' <summary>
''' Lets the user choose which tax items are linked to one revenue item. The caller sets
''' RevenueItemNum, RevenueItemName and AccountingPackageID and then calls LoadTaxData, because
''' every query is built from those fields. LoadTaxData reads the current links, shows them in the
''' added list, and fills the available list with tax-type items from the same accounting package
''' that are not yet linked. Add and Remove move the selected entries between the two lists. Save
''' deletes the links read at load time and then inserts one link for each entry left in the added
''' list.
''' </summary>
Public Class frmRevenueTaxItems
    Inherits WC_WindowsForm


    Dim mint_RevenueItemNum As Integer
    Dim mstr_RevenueItemName As String
    Dim mint_AccountingPackageID As Integer
    ''' <summary>
    ''' Holds the tax item numbers read from the database by LoadTaxData, not the current list
    ''' contents. Save passes them to the delete step so the old links are cleared before the list
    ''' is written back.
    ''' </summary>
    Dim mary_AssignedTaxItems As New ArrayList

#Region "Properties"

    Public Property RevenueItemNum() As Integer

        Get
            Return mint_RevenueItemNum
        End Get
        Set(ByVal Value As Integer)
            mint_RevenueItemNum = Value
        End Set
    End Property

    Public Property RevenueItemName() As String

        Get
            Return mstr_RevenueItemName
        End Get
        Set(ByVal Value As String)
            mstr_RevenueItemName = Value
        End Set
    End Property

    Public Property AccountingPackageID() As Integer

        Get
            Return mint_AccountingPackageID
        End Get
        Set(ByVal Value As Integer)
            mint_AccountingPackageID = Value
        End Set
    End Property

#End Region

    Private Sub frmRevenueTaxItems_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oFormSetUp As New FormSetUp

        oFormSetUp.ApplyDefaults(Me)
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click

        ' Each pass takes SelectedItems(0) because removing an entry from Items also drops it from
        ' SelectedItems. The collection shrinks until it is empty, which a For Each over
        ' SelectedItems could not do while entries are being removed.
        While listAvailableTaxItems.SelectedItems.Count <> 0
            ' The entry is added to the target list before it is removed, so the same display
            ' string moves across unchanged.
            listAddedTaxItems.Items.Add(listAvailableTaxItems.SelectedItems(0))
            listAvailableTaxItems.Items.Remove(listAvailableTaxItems.SelectedItems(0))
        End While

    End Sub

    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click

        While listAddedTaxItems.SelectedItems.Count <> 0
            listAvailableTaxItems.Items.Add(listAddedTaxItems.SelectedItems(0))
            listAddedTaxItems.Items.Remove(listAddedTaxItems.SelectedItems(0))
        End While

    End Sub

    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click

        MyBase.Dispose()
        Me.Close()

    End Sub

    Public Sub LoadTaxData()

        Dim aryAssignedTaxItems As New ArrayList

        Try

            ' For item 12 named "Sales", the label reads "12 - Sales".
            Label1.Text = mint_RevenueItemNum & " - " & mstr_RevenueItemName

            'Get Assigned Tax Items...
            aryAssignedTaxItems = GetAssignedTaxItems()
            ' The same snapshot feeds both loaders. The assigned loader runs only when the
            ' snapshot is non-empty, so no IN list is ever built from nothing.
            mary_AssignedTaxItems = aryAssignedTaxItems

            'Load up...
            If aryAssignedTaxItems.Count > 0 Then
                'Added Tab Items...
                LoadAssignedTaxItems(aryAssignedTaxItems)
            End If

            'Available Items...

            LoadAvailableTaxItems(aryAssignedTaxItems)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Returns the TaxItemNum of every RevenueItemTaxItems row for the current revenue item.
    ''' GetInt32 requires that column to hold integers.
    ''' </summary>
    Private Function GetAssignedTaxItems() As ArrayList

        Dim aryAssignedTaxItems As New ArrayList
        Dim idrAssignedTaxItems As SqlClient.SqlDataReader

        Try
            'Get Tax Items already assigned...
            SqlCommand1.CommandText = "Select TaxItemNum From RevenueItemTaxItems Where ItemNum = " & mint_RevenueItemNum.ToString
            SqlConnection1.Open()
            idrAssignedTaxItems = SqlCommand1.ExecuteReader
            While idrAssignedTaxItems.Read
                aryAssignedTaxItems.Add(idrAssignedTaxItems.GetInt32(0))
            End While
            idrAssignedTaxItems.Close()
            SqlConnection1.Close()

        Catch ex As Exception
            Throw ex
        End Try

        Return aryAssignedTaxItems

    End Function

    ''' <summary>
    ''' Looks up names for the given numbers and lists each entry as number, space, name, so item 7
    ''' "VAT" becomes "7 VAT". Save depends on the number coming first.
    ''' </summary>
    Private Sub LoadAssignedTaxItems(ByVal ary As ArrayList)

        Dim idrAssignedTaxItems As SqlClient.SqlDataReader
        Dim oLocalIGData As New IG_Data("")

        Try

            SqlCommand1.CommandText = "Select ItemNum, ItemName From RevenueItems Where ItemNum In (" & oLocalIGData.ConvertArraylistToCommaSeperatedString(ary) & ")"
            SqlConnection1.Open()
            idrAssignedTaxItems = SqlCommand1.ExecuteReader
            While idrAssignedTaxItems.Read
                listAddedTaxItems.Items.Add(idrAssignedTaxItems.GetInt32(0).ToString & " " & idrAssignedTaxItems.GetString(1))
            End While
            idrAssignedTaxItems.Close()
            SqlConnection1.Close()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub LoadAvailableTaxItems(ByVal ary As ArrayList)

        Dim idrAvailableTaxItems As SqlClient.SqlDataReader
        Dim oLocalIGData As New IG_Data("")

        Try

            'Load Available Tax Items 
            If ary.Count > 0 Then


                ' Leaves out items already in the assigned list so no entry appears in both boxes.
                ' The Else branch returns every tax-type item for the package when nothing is
                ' assigned.
                SqlCommand1.CommandText = "Select ItemNum, ItemName From RevenueItems Where TaxType = 1 And " & _
                                            "AccountingPackageID = " & mint_AccountingPackageID.ToString & " And ItemNum Not In (" & _
                                            oLocalIGData.ConvertArraylistToCommaSeperatedString(ary) & ")"
            Else
                'If nothing is already assigned then bring back all...
                SqlCommand1.CommandText = "Select ItemNum, ItemName From RevenueItems Where TaxType = 1 And " & _
                                         "AccountingPackageID = " & mint_AccountingPackageID.ToString

            End If
            SqlConnection1.Open()
            idrAvailableTaxItems = SqlCommand1.ExecuteReader
            While idrAvailableTaxItems.Read
                listAvailableTaxItems.Items.Add(idrAvailableTaxItems.GetInt32(0).ToString & " " & idrAvailableTaxItems.GetString(1))
            End While
            idrAvailableTaxItems.Close()
            SqlConnection1.Close()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Me.Cursor = Cursors.WaitCursor
        Dim Item As Object
        Dim oRevTaxItem As New IG_RevenueTaxItem
        Dim ary As String()

        Try

            'Delete mult...
            If mary_AssignedTaxItems IsNot Nothing Then
                oRevTaxItem.ItemNum = mint_RevenueItemNum
                ' Removes all links that existed at load time, so the insert loop below writes the
                ' full current set instead of a difference.
                oRevTaxItem.DeleteMultipleRevenueItemTaxItems(mary_AssignedTaxItems)
            End If

            'Now insert
            For Each Item In listAddedTaxItems.Items
                ' Splitting "7 Sales Tax" on spaces gives "7", "Sales" and "Tax". Only the first
                ' token is used, so names that contain spaces still parse.
                ary = Item.ToString.Split(CChar(" "))

                ' One object is reused for every insert, so both keys are set again on each pass
                ' before the insert call.
                oRevTaxItem.ItemNum = mint_RevenueItemNum
                oRevTaxItem.TaxItemNum = CInt(ary(0))
                oRevTaxItem.InsertRevenueItemTaxItem()
            Next

            MessageBox.Show("Changes Saved", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            ' The failure is logged with user, database, stack trace and form name, then shown to
            ' the user. The error is not rethrown, so the cursor is reset below on both paths.
            Dim Err As New IG_Error
            Err.ErrorDate = Date.Now.ToString
            Err.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            Err.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            Err.StackTrace = ex.StackTrace
            Err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                Err.InnerException = ex.InnerException.ToString
            End If
            Err.FormName = Me.Name
            Err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = Cursors.Default

    End Sub

End Class
