' A lookup dialog for choosing a listing category and subcategory from the ListingCategory and
' ListingSubCategory tables. On load it fills the category list, tries to preselect the names
' shown on the owning frmListingsMain, and then loads the subcategories for the chosen category.
' Changing the category reloads the subcategory list. Pressing Select writes both selected IDs
' back into the owner's text boxes and closes the dialog. The code expects the form to be shown
' with a frmListingsMain owner.
Option Explicit On
Option Strict On
Imports BelreNo

Public Class frmCategoryLookup
    Inherits WC_WindowsForm
    ''' <summary>
    ''' Stays False while Load fills and preselects the categories, so
    ''' ddCategory_SelectedIndexChanged skips the subcategory reloads that filling and preselecting
    ''' would otherwise fire.
    ''' </summary>
    Private mbol_LoadDone As Boolean = False

    Private mstr_CallingForm As String = ""
    Public Property CallingFormName() As String
        Get
            Return mstr_CallingForm
        End Get
        Set(ByVal Value As String)
            mstr_CallingForm = Value
        End Set
    End Property

    Private Sub frmCategoryLookup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        GetCategories()
        Try
            ' The cast to frmListingsMain throws if the owner is missing or of another type. The
            ' empty Catch then keeps whatever selection the fill produced.
            Dim i As Int32 = ddCategory.FindStringExact(CType(Owner, frmListingsMain).lblCategoryName.Text)
            If (i > -1) Then
                ddCategory.SelectedIndex = i
            End If
        Catch ex As Exception
        End Try
        mbol_LoadDone = True
        ' Load calls this once itself, after the flag is set, because the preselection above ran
        ' while the change handler was still being skipped.
        GetSubCategories(CInt(ddCategory.SelectedValue.ToString))

        Try
            ' The subcategory preselection must come after GetSubCategories, because that call
            ' replaces the list's rows.
            Dim i As Int32 = ddSubCategory.FindStringExact(CType(Owner, frmListingsMain).lblSubCategoryName.Text)
            If (i > -1) Then
                ddSubCategory.SelectedIndex = i
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub frmCategoryLookup_close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        MyBase.Dispose()
    End Sub

    Public Sub GetCategories()
        Try
            ' Clearing first means a repeated call replaces the categories instead of appending
            ' duplicate rows.
            DsCategoryAndSubCategory1.Tables("ListingCategory").Clear()

            daListingCategory.SelectCommand.CommandText = "Select CategoryID, Category From ListingCategory Order By Category ASC"
            daListingCategory.Fill(DsCategoryAndSubCategory1, "ListingCategory")

        Catch TempError As Exception


            Dim err As New IG_Error
            err.ErrorDate = DateTime.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = TempError.StackTrace
            err.ErrorMessage = TempError.Message
            If TempError.InnerException IsNot Nothing Then
                err.InnerException = TempError.InnerException.ToString()
            End If
            err.FormName = Me.Name
            ' The failure is recorded with the user, database and form name before the message box
            ' shows it.
            err.RecordError()

            MessageBox.Show(TempError.Message + TempError.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    Public Sub GetSubCategories(ByVal iCategoryID As Integer)
        Try
            ' The old subcategories are cleared here because this runs again on every category
            ' change.
            DsCategoryAndSubCategory1.Tables("ListingSubCategory").Clear()
            Dim rowTemp As DataRow
            rowTemp = DsCategoryAndSubCategory1.Tables("ListingSubCategory").NewRow
            ' A "None" row with ID 0 is added before the fill, so the list offers a choice even
            ' when a category has no subcategories. For example, a category with 3 subcategories
            ' yields 4 rows, and choosing None sends 0 to the owner.
            rowTemp("SubCategoryID") = 0
            rowTemp("SubCategory") = "None"
            DsCategoryAndSubCategory1.Tables("ListingSubCategory").Rows.Add(rowTemp)
            ' The category ID is an Integer, so only digits are joined into the query text.
            daListingSubCategory.SelectCommand.CommandText = "Select SubCategoryID, SubCategory From ListingSubCategory Where CategoryID = " + iCategoryID.ToString + " Order By SubCategory ASC "
            daListingSubCategory.Fill(DsCategoryAndSubCategory1, "ListingSubCategory")
            If DsCategoryAndSubCategory1.Tables("ListingSubCategory").Rows.Count > 0 Then
                ' Selecting the first entry resets any subcategory chosen for the previous
                ' category.
                ddSubCategory.SelectedIndex = 0
            Else
                txtSubCatVAlue.Text = "0"
            End If
        Catch TempError As Exception


            Dim err As New IG_Error
            err.ErrorDate = DateTime.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = TempError.StackTrace
            err.ErrorMessage = TempError.Message
            If TempError.InnerException IsNot Nothing Then
                err.InnerException = TempError.InnerException.ToString()
            End If
            err.FormName = Me.Name
            err.RecordError()

            MessageBox.Show(TempError.Message + TempError.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Sub

    Private Sub ddCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddCategory.SelectedIndexChanged
        ' Events raised during Load are ignored here; Load loads the subcategories itself.
        If mbol_LoadDone Then
            If (Not ddCategory.SelectedValue Is Nothing) Then
                txtCatValue.Text = ddCategory.SelectedValue.ToString
            Else
                txtCatValue.Text = "0"
            End If

            GetSubCategories(CInt(ddCategory.SelectedValue.ToString))
        End If
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Try
            If (ddCategory.SelectedValue Is Nothing) Then
                MessageBox.Show("Please select a valid category.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            ' The owner receives IDs, not names. A subcategory of 0 stands for the None row.
            CType(Owner, frmListingsMain).txtCategoryID.Text = ddCategory.SelectedValue.ToString
            CType(Owner, frmListingsMain).txtSubCategoryID.Text = ddSubCategory.SelectedValue.ToString
            Me.Close()
        Catch TempError As Exception
            Throw TempError
        End Try
    End Sub

    Private Sub ddSubCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddSubCategory.SelectedIndexChanged
        ' Keeps txtSubCatVAlue in step with the list and falls back to "0" when nothing is
        ' selected.
        If Not ddSubCategory.SelectedValue Is Nothing Then
            txtSubCatVAlue.Text = ddSubCategory.SelectedValue.ToString
        Else
            txtSubCatVAlue.Text = "0"
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Closing also raises Closed, whose handler disposes the form.
        Me.Close()
    End Sub
End Class
