Imports BelreNo

''' <summary>
''' The Entity Categories tab of frmCategoryCodes (entity management licence): for the chosen entity,
''' the listing categories it uses are checked (WC_CategoryManager.GetCategoriesForEntity); Save stores the
''' checked ones as the entity's categories (SetCategoriesForEntity). Refresh reloads the lists.
''' </summary>
Public Class ucEntityCategories

    Private mbol_Loading As Boolean = False

    Public Overrides Sub Refresh()
        MyBase.Refresh()
        If Me.DesignMode Then Exit Sub
        LoadEntities()
    End Sub

    Private Sub ucEntityCategories_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.DesignMode Then Exit Sub
        LoadEntities()
    End Sub

    Private Sub LoadEntities()
        Try
            mbol_Loading = True
            Dim objEntity As New IG_Entity
            objEntity.DataBindDropDownListToEntityTable(ddEntity)
            mbol_Loading = False
            LoadCategories()
        Catch ex As Exception
            mbol_Loading = False
            RecordError(ex)
        End Try
    End Sub

    Private Sub ddEntity_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddEntity.SelectedIndexChanged
        If mbol_Loading Then Exit Sub
        Try
            LoadCategories()
        Catch ex As Exception
            RecordError(ex)
        End Try
    End Sub

    Private Function SelectedEntityID() As Integer
        If ddEntity.SelectedValue Is Nothing OrElse Not IsNumeric(ddEntity.SelectedValue) Then Return 0
        Return CInt(ddEntity.SelectedValue)
    End Function

    Private Sub LoadCategories()
        lstCategories.Items.Clear()
        lstCategories.DisplayMember = "Name"
        Dim int_EntityID As Integer = SelectedEntityID()
        If int_EntityID <= 0 Then Exit Sub
        Dim objCategoryManager As New WC_CategoryManager
        Dim lst_EntityCategoryIDs As List(Of Integer) = objCategoryManager.GetCategoriesForEntity(int_EntityID).Select(Function(c) c.ListingCategory_CategoryID).ToList()
        Dim dt As New DataTable
        Dim objData As New IG_Data("")
        objData.GetDataAdapter("Select Category, CategoryID From ListingCategory Order By Category ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(dt)
        objData.Dispose()
        For Each dr As DataRow In dt.Rows
            Dim item As New WelviNo.WC_NameValue
            item.Name = dr("Category").ToString
            item.Value = dr("CategoryID").ToString
            lstCategories.Items.Add(item, lst_EntityCategoryIDs.Contains(CInt(dr("CategoryID"))))
        Next
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim int_EntityID As Integer = SelectedEntityID()
        If int_EntityID <= 0 Then
            MessageBox.Show("Please select an entity.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lst_CategoryIDs As New List(Of Integer)
            For Each item As WelviNo.WC_NameValue In lstCategories.CheckedItems
                lst_CategoryIDs.Add(CInt(item.Value))
            Next
            Dim objCategoryManager As New WC_CategoryManager
            objCategoryManager.SetCategoriesForEntity(lst_CategoryIDs, int_EntityID)
            MessageBox.Show("Entity categories saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            RecordError(ex)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RecordError(ByVal ex As Exception)
        Dim logError As New IG_Error
        logError.ErrorDate = System.DateTime.Now.ToString
        logError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
        logError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
        logError.StackTrace = ex.StackTrace
        logError.ErrorMessage = ex.Message
        If Not ex.InnerException Is Nothing Then logError.InnerException = ex.InnerException.ToString
        logError.FormName = Me.Name
        logError.RecordError()
        MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

End Class
