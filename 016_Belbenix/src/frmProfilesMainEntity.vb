' Shows and edits the single Entity record linked to one profile, and lists the profiles that
' share a chosen entity affiliation code. Loading calls GetSetUp, which sets up the grid's context
' menu, applies form defaults, reads the website root folder and then calls GetData. GetData runs
' again when the second tab is selected and after an entity is created. It fills DsEntity1, whose
' Entity table the form's binding context edits, and cmdSave writes those edits through SaveData
' inside one transaction. ProfileID must be set before the form loads, because the Entity query
' and the new-entity insert both read mint_ProfileID.
Imports System.Data.SqlClient
Imports BelreNo

Public Class frmProfilesMainEntity
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Profile key used by the Entity query and given as ProfileID to a newly created entity; it
    ''' stays 0 until the caller sets ProfileID.
    ''' </summary>
    Private mint_ProfileID As Integer = 0
    ''' <summary>
    ''' Filled once in GetSetUp and placed between the web root and the page path in both calendar
    ''' link handlers.
    ''' </summary>
    Private mstr_WebsiteRootFolder As String = ""

    ''' <summary>
    ''' Set this before the form loads, since Load triggers GetData; a later change has no effect
    ''' until GetData is called again.
    ''' </summary>
    Public Property ProfileID As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(value As Integer)
            mint_ProfileID = value
        End Set
    End Property

    ''' <summary>
    ''' A setup failure is recorded through IG_Error with user, database, stack trace and form name,
    ''' then shown in a message box instead of propagating further.
    ''' </summary>
    Private Sub frmProfilesMainEntity_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.GetSetUp()
        Catch ex As Exception
            Dim oError As New IG_Error

            oError.ErrorDate = Date.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                oError.InnerException = ex.InnerException.ToString
            End If
            oError.FormName = Me.Name
            oError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Order matters: the connection string and defaults are in place before GetData runs its
    ''' queries, and the root folder is stored before any calendar link can use it.
    ''' </summary>
    Private Sub GetSetUp()

        Try
            Me.dgEntityProfiles.ContextMenu = Me.mnuEntityProfiles

            Me.SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
            Dim oFormSetup As New FormSetUp
            oFormSetup.ApplyDefaults(Me)

            Dim oWebUtil As New IG_WebUtilities
            Me.mstr_WebsiteRootFolder = oWebUtil.GetWebsiteRootFolder

            Call Me.GetData()

        Catch ex As Exception
            ' Rethrown so the Load handler records and reports the failure.
            Throw ex
        End Try     'Try

    End Sub

    ''' <summary>
    ''' When the license lacks entity management, every entity step is skipped, but the hyperlink
    ''' formatting on the profiles grid still runs.
    ''' </summary>
    Public Sub GetData()

        Try
            If WC_WindowsFormApplication.GetProductLicenseManager.HasEntityManagement Then

                ' Both loaders fill their lists only when they are empty, so repeated GetData
                ' calls add no duplicate items.
                GetEntityAffCodes()
                GetEntityTypes()

                'Entity Table Data; A Profile can be associated with (1) Entity Record
                Me.DsEntity1.Clear()
                Dim oIG_Data As New IG_Data("")
                ' "top 1" keeps the read to one entity per profile; if no row matches this
                ' ProfileID, the entity group is disabled below.
                Dim AdoDataAdapter As SqlDataAdapter = oIG_Data.GetDataAdapter("Select top 1 * From Entity Where ProfileID = " & Me.mint_ProfileID.ToString, Nothing, Nothing, CommandType.Text, Nothing)
                AdoDataAdapter.Fill(Me.DsEntity1.Entity)
                ' An existing entity allows editing and blocks creating a second one.
                If Me.DsEntity1.Entity.Rows.Count > 0 Then
                    Me.grpEntity.Enabled = True
                    Me.lnkCreateEntity.Enabled = False
                Else
                    Me.grpEntity.Enabled = False
                    ' The count covers entities of all profiles, so creation is allowed only below
                    ' the licensed limit; with a limit of 5 and 5 entity rows, the link stays
                    ' disabled.
                    Dim intEntityCount As Integer = CInt(oIG_Data.ExecuteScalarCommand("select count(*) from entity", IG_Data.ExpectedType.NumberType, Nothing, Nothing))
                    Me.lnkCreateEntity.Enabled = WC_WindowsFormApplication.GetProductLicenseManager.GetNumberOfEntitiesAllowed > intEntityCount
                End If

                ' Clears the previous result so the grid does not keep a stale list while the
                ' profiles tab is not selected.
                If Me.dgEntityProfiles.DataSource IsNot Nothing Then
                    CType(Me.dgEntityProfiles.DataSource, DataTable).Clear()
                End If

                'Entity Profiles tab
                If Me.TabControl5.SelectedIndex = 1 Then
                    Dim dt As New DataTable
                    ' Quote characters are removed from the selected code before it is wrapped in
                    ' quotes for the SQL text; the blank first item gives '' and matches no
                    ' profile.
                    Dim AffCode As String = "'" & Me.ddEntityAffCode.Text.Replace("'", "") & "'"
                    ' A profile qualifies when an Affpro row links it to the chosen code; ISNULL
                    ' turns a missing row into an empty string, which the <> '' test excludes.
                    Dim strSQL As String = "Select * from Profile_View Where ISNULL((Select Top 1 Affpro.AffCode From Affpro Where AffPro.ProfileID = Profile_View.Profile_ProfileID " & _
                                           "and Affpro.AffCode = " & AffCode & "), '') <> ''"
                    AdoDataAdapter = oIG_Data.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)
                    AdoDataAdapter.Fill(dt)
                    Me.dgEntityProfiles.DataSource = dt
                    Me.dgEntityProfiles.DataMember = dt.TableName
                    ' Every column gets the same fixed width after each rebind.
                    For Each oColumn As Xceed.Grid.Column In Me.dgEntityProfiles.Columns
                        oColumn.Width = 200
                    Next
                End If

                ' Disposed only on the licensed path, the only path that creates this object.
                oIG_Data.Dispose()   'Dispose of object to return connection to pool

            End If

            Dim oGridUtilx As New IG_DataGridUtilities
            oGridUtilx.AddEmailAndURLHyperlinks(Me.dgEntityProfiles, Me)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' A blank first entry lets no code be chosen, followed by the affiliation codes flagged as
    ''' entities in ascending order; the reader is closed before the object is disposed.
    ''' </summary>
    Private Sub GetEntityAffCodes()

        Try
            If Me.ddEntityAffCode.Items.Count = 0 Then
                Me.ddEntityAffCode.Items.Add("")
                Dim oIG_Data As New IG_Data("")
                oIG_Data.OpenDataReader("Select AffCode From Affiliation Where IsEntity = 1 Order By AffCode Asc")
                While oIG_Data.DataReader.Read
                    Me.ddEntityAffCode.Items.Add(oIG_Data.DataReader.GetString(0))
                End While
                oIG_Data.CloseDataReader()
                oIG_Data.Dispose()          'Dispose of object to return connection to pool
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Builds a two-column table whose first row is "None" with ID 0, which matches the
    ''' EntityTypeID of 0 that lnkCreateEntity gives a new entity, then adds the EntityType rows
    ''' sorted by name.
    ''' </summary>
    Private Sub GetEntityTypes()

        Try
            If Me.ddEntityType.Items.Count = 0 Then
                Dim dtEntity As New DataTable
                Dim dcEntityType As New DataColumn("EntityType", GetType(String))
                Dim dcEntityTypeID As New DataColumn("EntityTypeID", GetType(Integer))
                dtEntity.Columns.Add(dcEntityType)
                dtEntity.Columns.Add(dcEntityTypeID)

                Dim drEntityType As DataRow = dtEntity.NewRow
                drEntityType(0) = "None"
                drEntityType(1) = 0
                dtEntity.Rows.Add(drEntityType)

                Dim oWC_DataSets As New IG_Data("")
                Dim AdoDataAdapter As SqlDataAdapter = oWC_DataSets.GetDataAdapter("Select EntityType, EntityTypeID From EntityType Order By EntityType Asc", Nothing, Nothing, CommandType.Text, Nothing)
                ' Fill places the query columns into the existing EntityType and EntityTypeID
                ' columns by name, so the "None" row stays first.
                AdoDataAdapter.Fill(dtEntity)
                oWC_DataSets.Dispose()

                Me.ddEntityType.DataSource = dtEntity
                Me.ddEntityType.DisplayMember = "EntityType"
                Me.ddEntityType.ValueMember = "EntityTypeID"
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' EndCurrentEdit first commits any edit still pending in the bound controls; without it, a
    ''' value typed into the focused field would not count as a change.
    ''' </summary>
    Public Sub SaveData(Connection As SqlConnection, Transaction As SqlTransaction)

        Me.BindingContext(Me.DsEntity1, "Entity").EndCurrentEdit()

        ' With no pending changes, the adapter is not used and nothing is written.
        If Me.DsEntity1.HasChanges Then
            ' The commands are tied to the caller's transaction, so the update is committed or
            ' dropped together with it.
            Me.daEntity.UpdateCommand.Connection = Connection
            Me.daEntity.UpdateCommand.Transaction = Transaction
            Me.daEntity.InsertCommand.Transaction = Transaction
            Me.daEntity.Update(Me.DsEntity1, "Entity")
        End If

    End Sub

    ''' <summary>
    ''' Collects the ProfileIDs of all selected grid rows first, then opens each through IG_Profile
    ''' in grid order; two selected rows give two calls.
    ''' </summary>
    Private Sub MenuItem51_Click(sender As Object, e As EventArgs) Handles MenuItem51.Click

        Try
            Dim intProfileID As Integer = 0
            Dim oRow As Xceed.Grid.DataRow
            Dim alSelectedProfileID As New ArrayList
            For Each oRow In Me.dgEntityProfiles.DataRows
                If oRow.IsSelected Then
                    alSelectedProfileID.Add(CType(CType(oRow, Xceed.Grid.CellRow).Cells("Profile_ProfileId").Value, Integer))
                End If
            Next
            Dim oProfile As New IG_Profile
            For Each intProfileID In alSelectedProfileID
                oProfile.AddProfileToProfileMainForm(intProfileID, True, -1)
            Next
            oProfile = Nothing

        Catch ex As Exception
            Dim oError As New IG_Error

            oError.ErrorDate = Date.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                oError.InnerException = ex.InnerException.ToString
            End If
            oError.FormName = Me.Name
            oError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads when the user switches to the second tab, so the list reflects the currently
    ''' selected affiliation code.
    ''' </summary>
    Private Sub TabControl5_SelectedTabChanges(sender As Object, e As EventArgs) Handles TabControl5.SelectedIndexChanged
        If TabControl5.SelectedIndex = 1 Then
            Call GetData()
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, inserts an entity for this profile with blank text fields and type 0,
    ''' then calls GetData, which finds the new row, enables the group and disables this link.
    ''' </summary>
    Private Sub lnkCreateEntity_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCreateEntity.LinkClicked

        Try
            Dim oResult As DialogResult = MessageBox.Show("Are you sure you want to make this Profile as an Entity?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If oResult = Windows.Forms.DialogResult.Yes Then
                Dim oEntity As New IG_Entity
                oEntity.AffCode = ""
                oEntity.Descr = ""
                oEntity.EntityTypeID = 0
                oEntity.LogoURL = ""
                oEntity.NationalID = ""
                oEntity.ProfileID = Me.mint_ProfileID
                oEntity.InsertEntity()
                Call Me.GetData()
                MessageBox.Show("Entity Record Created.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            Dim oError As New IG_Error

            oError.ErrorDate = Date.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                oError.InnerException = ex.InnerException.ToString
            End If
            oError.FormName = Me.Name
            oError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The URL joins the web root, the site folder, the page path and the entity ID from the text
    ''' box; Process.Start passes it to the shell, which opens it with the registered handler.
    ''' </summary>
    Private Sub lnkEntitySmallCalendarLink_LinkClicked(ByVal sender As Object, ByVal e As EventArgs) Handles lnkEntitySmallCalendarLink.Click
        Try
            Dim str As String = WC_ApplicationManager.ApplicationInstance.WebRoot & Me.mstr_WebsiteRootFolder & "/WCPages/WCEvents/EventCalendarSmall.aspx?EntityID=" & Me.txtEntityID.Text
            System.Diagnostics.Process.Start(str)
        Catch ex As Exception
            Dim oError As New IG_Error

            oError.ErrorDate = Date.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                oError.InnerException = ex.InnerException.ToString
            End If
            oError.FormName = Me.Name
            oError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Built the same way as the small calendar link, but pointing to the larger calendar page.
    ''' </summary>
    Private Sub lnkEntityLargeCalendarLink_LinkClicked(sender As Object, e As EventArgs) Handles lnkEntityLargeCalendarLink.Click

        Try
            Dim str As String = WC_ApplicationManager.ApplicationInstance.WebRoot & Me.mstr_WebsiteRootFolder & "/WCPages/WCEvents/EventCalendarLarger.aspx?EntityID=" & Me.txtEntityID.Text
            System.Diagnostics.Process.Start(str)
        Catch ex As Exception
            Dim oError As New IG_Error

            oError.ErrorDate = Date.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                oError.InnerException = ex.InnerException.ToString
            End If
            oError.FormName = Me.Name
            oError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' After confirmation, opens a connection on a new IG_Data, starts a transaction, saves through
    ''' SaveData and commits; any exception goes to the logging path below.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click

        Try
            Dim oResult As New DialogResult

            oResult = MessageBox.Show("Are you sure you want to save the entity changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If oResult = Windows.Forms.DialogResult.Yes Then
                Dim objData As New IG_Data("")

                objData.Connection.Open()
                Dim oTrans As SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

                Me.SaveData(objData.Connection, oTrans)

                ' Reached only when SaveData returned without an exception.
                oTrans.Commit()

                objData.Dispose()

                MessageBox.Show("Entity Record Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            Dim oError As New IG_Error

            oError.ErrorDate = Date.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                oError.InnerException = ex.InnerException.ToString
            End If
            oError.FormName = Me.Name
            oError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

End Class
