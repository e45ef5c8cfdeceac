' Saves an editable layout container for a page, with its controls and their property values, into
' the PE_LayoutContainers, PE_Controls and PE_ControlProperties tables through the WC_Data helper.
' SaveLayoutContainerChanges is the main path. It resolves or creates the page row, finds or
' inserts the container row by name, deletes that container's old controls and properties, then
' writes them again from a DataTable, all inside one transaction. The string fields hold SQL
' literals that their setters have already quoted, and InsertPE_LayoutContainers and
' UpdatePE_LayoutContainers paste them straight into their statements.
Imports System.Data
Imports System.Data.SqlClient
Imports WelviNo
Public Class WC_PE_LayoutContainers

#Region "   Data Members"


    ''' <summary>
    ''' Zero until InsertPE_LayoutContainers stores the new row's ID or SaveLayoutContainerChanges
    ''' assigns the ID of an existing row. UpdatePE_LayoutContainers uses it in its Where clause.
    ''' </summary>
    Private mint_LayoutContainerID As Int32 = 0

    ''' <summary>
    ''' SaveLayoutContainerChanges sets this from the resolved page before the container row is
    ''' inserted or updated, so the row is written with that page.
    ''' </summary>
    Private mint_PageID As Int32 = 0

    ''' <summary>
    ''' Every string field starts as '' including the quotes, which is an empty SQL string literal,
    ''' so a field that was never set still produces valid SQL when pasted into the insert or
    ''' update.
    ''' </summary>
    Private mstr_LayoutContainerName As String = "''"

    Private mstr_LayoutContainerDescription As String = "''"

    Private mstr_LayoutDirectory As String = "''"

    Private mstr_LayoutFileName As String = "''"

    Private mstr_LayoutDescription As String = "''"

    Private mstr_LayoutDisplayName As String = "''"

    ''' <summary>
    ''' Pending and Approved are written into SQL as bare numbers. SaveLayoutContainerChanges treats
    ''' Approved = 0 as a pending edit and Approved = 1 as an approval.
    ''' </summary>
    Private mint_Pending As Int32 = 0

    Private mint_Approved As Int32 = 0

    Private mstr_PendingBy As String = "''"

    Private mstr_ApprovedBy As String = "''"

    Private mstr_ChangedBy As String = "''"

    ''' <summary>
    ''' Both date fields default to a quoted literal, so the insert always has a date value even
    ''' when none was set.
    ''' </summary>
    Private mstr_DateChanged As String = "'1/1/1900'"

    Private mstr_DateApproved As String = "'1/1/1900'"

#End Region


#Region "   Properties"


    Public Property LayoutContainerID() As Int32

        Get

            Return mint_LayoutContainerID

        End Get

        Set(ByVal value As Int32)

            mint_LayoutContainerID = value

        End Set

    End Property


    Public Property PageID() As Int32

        Get

            Return mint_PageID

        End Get

        Set(ByVal value As Int32)

            mint_PageID = value

        End Set

    End Property


    Public Property LayoutContainerName() As String

        Get

            Return mstr_LayoutContainerName

        End Get

        Set(ByVal value As String)

            ' The setter stores an SQL literal, not the raw text: it doubles each apostrophe and
            ' wraps the result in quotes, so setting Main's stores 'Main''s'. The getter returns
            ' that quoted form, and the SQL in this class strips apostrophes from it before
            ' reusing it as a name.
            mstr_LayoutContainerName = "'" & Replace(value, "'", "''") & "'"

        End Set

    End Property


    Public Property LayoutContainerDescription() As String

        Get

            Return mstr_LayoutContainerDescription

        End Get

        Set(ByVal value As String)

            mstr_LayoutContainerDescription = "'" & Replace(value, "'", "''") & "'"

        End Set

    End Property


    Public Property LayoutDirectory() As String

        Get

            Return mstr_LayoutDirectory

        End Get

        Set(ByVal value As String)

            mstr_LayoutDirectory = "'" & Replace(value, "'", "''") & "'"

        End Set

    End Property


    Public Property LayoutFileName() As String

        Get

            Return mstr_LayoutFileName

        End Get

        Set(ByVal value As String)

            mstr_LayoutFileName = "'" & Replace(value, "'", "''") & "'"

        End Set

    End Property


    Public Property LayoutDescription() As String

        Get

            Return mstr_LayoutDescription

        End Get

        Set(ByVal value As String)

            mstr_LayoutDescription = "'" & Replace(value, "'", "''") & "'"

        End Set

    End Property


    Public Property LayoutDisplayName() As String

        Get

            Return mstr_LayoutDisplayName

        End Get

        Set(ByVal value As String)

            mstr_LayoutDisplayName = "'" & Replace(value, "'", "''") & "'"

        End Set

    End Property


    Public Property Pending() As Int32

        Get

            Return mint_Pending

        End Get

        Set(ByVal value As Int32)

            mint_Pending = value

        End Set

    End Property


    Public Property Approved() As Int32

        Get

            Return mint_Approved

        End Get

        Set(ByVal value As Int32)

            mint_Approved = value

        End Set

    End Property


    Public Property PendingBy() As String

        Get

            Return mstr_PendingBy

        End Get

        Set(ByVal value As String)

            mstr_PendingBy = "'" & Replace(value, "'", "''") & "'"

        End Set

    End Property


    Public Property ApprovedBy() As String

        Get

            Return mstr_ApprovedBy

        End Get

        Set(ByVal value As String)

            mstr_ApprovedBy = "'" & Replace(value, "'", "''") & "'"

        End Set

    End Property


    Public Property ChangedBy() As String

        Get

            Return mstr_ChangedBy

        End Get

        Set(ByVal value As String)

            mstr_ChangedBy = "'" & Replace(value, "'", "''") & "'"

        End Set

    End Property


    Public Property DateChanged() As String

        Get

            Return mstr_DateChanged

        End Get

        Set(ByVal value As String)

            ' The date text is quoted like the other strings but is not parsed, so its format must
            ' be one the database accepts.
            mstr_DateChanged = "'" & Replace(value, "'", "''") & "'"

        End Set

    End Property


    Public Property DateApproved() As String

        Get

            Return mstr_DateApproved

        End Get

        Set(ByVal value As String)

            mstr_DateApproved = "'" & Replace(value, "'", "''") & "'"

        End Set

    End Property

#End Region


#Region "   Code for a real transaction class"

    ''' <summary>
    ''' Saves the container for the page at PageVirtualPath again from scratch. The instance's own
    ''' properties (the name, Approved and the layout fields) describe the container row. Each row
    ''' of ControlPropertyDataTable is either a web content edit or one property of a control. The
    ''' ChangedBy argument is applied only to web content edits.
    ''' </summary>
    Public Sub SaveLayoutContainerChanges(ByVal PageVirtualPath As String, ByVal ControlPropertyDataTable As DataTable, ByVal ChangedBy As String, Optional ByVal RestoreDefaults As Boolean = False)
        ' A Nothing path throws NullReferenceException from Trim before this check is made. Blank
        ' or whitespace-only paths raise the explicit exception.
        If PageVirtualPath.Trim = "" Then
            Throw New Exception("VirtualPath must be set")
        End If

        Dim oData As New WC_Data()
        Dim oGD As New WC_PE_GlobalControlProperties()

        ' Writes follow, so read-only credentials are turned off before the connection opens.
        oData.UseReadOnlyCredentialsWhenPossible = False
        oData.Connection.Open()

        ' Every insert, update and delete below that takes oTrans runs on this one transaction,
        ' and they become visible together at the Commit at the end.
        Dim oTrans As SqlTransaction = oData.Connection.BeginTransaction(System.Data.IsolationLevel.ReadUncommitted)

        ' The page lookup passes no connection, so it runs outside oTrans. A result of 0 means no
        ' page row matched, and one is then inserted inside the transaction.
        Dim intPageID As Integer = GetPageIDFromVirtualPath(PageVirtualPath, Nothing, Nothing)
        If intPageID = 0 Then
            Dim oPage As New WC_PE_Pages()
            oPage.VirtualPath = PageVirtualPath.Trim
            oPage.InsertPE_Pages(oData.Connection, oTrans)
            intPageID = oPage.PageID
        End If

        ' Stored on the instance because InsertPE_LayoutContainers and UpdatePE_LayoutContainers
        ' write mint_PageID into the row.
        Me.mint_PageID = intPageID

        Dim strSelectLayoutContainerID As String = ""
        ' A pending save only reuses an unapproved row with the same name, while an approving save
        ' takes the first row with that name whatever its Approved value. The name getter returns
        ' a quoted literal, so every apostrophe is stripped and the name is wrapped again: 'Main'
        ' becomes Main and then 'Main'.
        If Approved = 0 Then
            strSelectLayoutContainerID = "Select top 1 LayoutContainerID  From PE_LayoutContainers Where Approved = 0 And PageID = " & intPageID.ToString & " And LayoutContainerName = '" & LayoutContainerName.Replace("'", "") & "'"
        Else
            strSelectLayoutContainerID = "Select top 1 LayoutContainerID  From PE_LayoutContainers Where PageID = " & intPageID.ToString & " And LayoutContainerName = '" & LayoutContainerName.Replace("'", "") & "'"
        End If

        ' A result of 0 is taken to mean there is no container row yet for this page and name.
        Dim intLayoutContainerID As Integer = CInt(oData.ExecuteScalarCommand(strSelectLayoutContainerID, WC_Data.ExpectedType.NumberType, oData.Connection, oTrans))
        If intLayoutContainerID = 0 Then
            'This is the FIRST time an edit has been saved for this container.
            Me.InsertPE_LayoutContainers(oData.Connection, oTrans)
            ' InsertPE_LayoutContainers has just stored the new row's ID in LayoutContainerID.
            intLayoutContainerID = Me.LayoutContainerID
        Else
            'This is an UPDATE to a previous edit.
            Me.LayoutContainerID = intLayoutContainerID
            ' LayoutContainerID is assigned on the line before because the update's Where clause
            ' uses it.
            Me.UpdatePE_LayoutContainers(oData.Connection, oTrans)
        End If

        'Clear out old control data.
        Dim strDeleteControlProperties As String = "Delete From PE_ControlProperties Where ControlID in (Select ControlID From PE_Controls Where LayoutContainerID = " & intLayoutContainerID.ToString & ")"
        Dim strDeleteControls As String = "Delete From PE_Controls Where LayoutContainerID = " & intLayoutContainerID.ToString
        ' Properties are deleted before controls because their Where clause finds them through
        ' PE_Controls. If the controls were deleted first, the subquery would match nothing and
        ' the old properties would stay.
        oData.ExecuteDeleteCommand(strDeleteControlProperties, oData.Connection, oTrans)
        oData.ExecuteDeleteCommand(strDeleteControls, oData.Connection, oTrans)

        ' ClearValues(True, ...) selects rows with Approved = 0, so this removes the pending
        ' containers with this name on this page, along with their controls and properties. The
        ' row just saved already has Approved = 1 at this point and is not matched.
        If Me.Approved = 1 Then
            'If page is being approved, the first to do is delete all prior properties for the whole page. Moving this from the ControlProperty object saves extra db commits.
            'Due to HasPropertyValue logic, make sure this only happens when approving the entire layout container.
            Me.ClearValues(True, intPageID, Me.mstr_LayoutContainerName, oData.Connection, oTrans)
        End If

        ' ClearValues(False, ...) selects rows with Approved = 1, so it removes the approved
        ' containers with this name, including the row just saved when Approved is 1. The row loop
        ' below is then skipped, so no controls or properties are written.
        If RestoreDefaults = True Then
            'Clear all prior control data and this first save is the definitive save for defaults.
            Me.ClearValues(False, intPageID, Me.mstr_LayoutContainerName, oData.Connection, oTrans)
        End If

        ' A sentinel value, so that the first control row always starts a new control.
        Dim strPreviousControlName As String = "__NoControlName_"
        Dim intControlID As Integer = 0

        ' Captured once so every property row in this save carries the same timestamp text.
        Dim strDateChanged As String = Date.Now.ToString
        ' Property rows are stamped with this fixed value rather than with the ChangedBy argument.
        Dim strChangedBy As String = "Web"

        If Not RestoreDefaults Then


            Dim oCon As New WC_WebContentManager
            For Each oDR As DataRow In ControlPropertyDataTable.Rows
                ' Web content rows bypass the control tables and are saved through
                ' WC_WebContentManager.Update, which is given no connection or transaction instead
                ' of oTrans. These rows also leave strPreviousControlName unchanged.
                If oDR("IsWebContentControl") = True Then
                    Dim oWC As New WC_WebContent
                    oWC.ContentID = oDR("ContentID")
                    oWC.HTML = oDR("PropertyProposedValue").ToString.Trim
                    oWC.ChangedBy = ChangedBy
                    oWC.DateChanged = CDate(Date.Now.ToString)

                    oCon.Update(oWC, Nothing, Nothing)

                Else
                    Dim strRawControlName As String = oDR("RawControlName").ToString
                    Dim strControlDisplayName As String = oDR("ControlDisplayName").ToString
                    Dim strControlDescription As String = oDR("ControlDescription").ToString
                    Dim strRawControlType As String = oDR("RawControlType").ToString

                    Dim strRawPropertyName As String = oDR("RawPropertyName").ToString
                    Dim strPropertyDisplayName As String = oDR("PropertyDisplayName").ToString
                    Dim strPropertyDescription As String = oDR("PropertyDescription").ToString
                    Dim strRawPropertyType As String = oDR("RawPropertyType").ToString
                    Dim strPropertyValue As String = ""
                    Dim strPropertyValueLargeText As String = ""

                    ' The value is trimmed before it is measured. Up to 4000 characters it goes to
                    ' PropertyValue, anything longer goes to PropertyValue_LargeText, and the
                    ' other field stays empty. A 4001-character value lands only in the large-text
                    ' field.
                    If oDR("PropertyProposedValue").ToString.Trim.Length > 4000 Then
                        strPropertyValueLargeText = oDR("PropertyProposedValue").ToString.Trim
                    Else
                        strPropertyValue = oDR("PropertyProposedValue").ToString.Trim
                    End If


                    ' A new PE_Controls row is created whenever the control name differs from the
                    ' previous control row, compared case-insensitively after trimming, so all
                    ' rows for one control must be next to each other. Rows ordered A, A, B give
                    ' two controls, while A, B, A gives three.
                    If strPreviousControlName.ToLower.Trim <> strRawControlName.ToLower.Trim Then
                        Dim oContr As New WC_PE_Controls()
                        oContr.ControlName = strRawControlName
                        oContr.ControlType = strRawControlType
                        oContr.Description = strControlDescription
                        oContr.DisplayName = strControlDisplayName
                        oContr.PageID = intPageID
                        oContr.LayoutContainerID = intLayoutContainerID


                        oContr.InsertPE_Controls(oData.Connection, oTrans)

                        ' This ControlID is kept and used for every following property row of the
                        ' same control.
                        intControlID = oContr.ControlID
                    End If

                    'If this property has been set as "Do Not Save if Blank", honor the request and do not save.
                    Dim blnDoSave As Boolean = True
                    ' Both value fields are checked because only one of them is filled for any
                    ' row. The control row above is still inserted even when every one of its
                    ' properties is skipped here.
                    If CBool(oDR("DoNotSavePropertyIfBlank")) = True AndAlso (strPropertyValue.Trim = "" And strPropertyValueLargeText.Trim = "") Then
                        blnDoSave = False
                    End If

                    'Skip saving if there is no property defined.
                    If CBool(oDR("HasCustomPropertyValue")) = False Then
                        blnDoSave = False
                    End If


                    If blnDoSave = True Then

                        Dim oProperty As New WC_PE_ControlProperties()

                        oProperty.ChangedBy = strChangedBy
                        oProperty.ControlID = intControlID
                        oProperty.DateChanged = strDateChanged
                        oProperty.Description = strPropertyDescription
                        oProperty.DisplayName = strPropertyDisplayName
                        oProperty.LayoutContainerID = intLayoutContainerID
                        oProperty.PageID = intPageID
                        oProperty.PropertyName = strRawPropertyName
                        oProperty.PropertyType = strRawPropertyType
                        oProperty.PropertyValue = strPropertyValue
                        oProperty.PropertyValue_LargeText = strPropertyValueLargeText

                        oProperty.InsertPE_ControlProperties(oData.Connection, oTrans)
                    End If

                    ' Updated only for control rows, and after the save decision, so skipped
                    ' properties still count when grouping rows by control.
                    strPreviousControlName = strRawControlName
                End If
            Next
        End If

        ' Reached only when every step above has succeeded, so the page, container, controls and
        ' properties are committed as a whole.
        oTrans.Commit()

        oData.Dispose()

    End Sub

    ''' <summary>
    ''' Finds the first page row whose VirtualPath equals the trimmed path with apostrophes doubled,
    ''' the same form WC_PE_Pages stores. When a connection is passed, the read runs on the caller's
    ''' transaction. Otherwise the two-argument overload is used. SaveLayoutContainerChanges treats
    ''' 0 as not found.
    ''' </summary>
    Public Function GetPageIDFromVirtualPath(ByVal PageVirtualPath As String, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As Integer
        Dim oData As New WC_Data()

        Dim strSelect As String = "Select top 1 PageID From PE_Pages Where VirtualPath = '" & PageVirtualPath.Trim.Replace("'", "''") & "'"
        Dim intPageID As Integer = 0

        If TransactionConnection IsNot Nothing Then
            intPageID = CInt(oData.ExecuteScalarCommand(strSelect, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject))
        Else

            intPageID = CInt(oData.ExecuteScalarCommand(strSelect, WC_Data.ExpectedType.NumberType))

        End If
        oData.Dispose()

        Return intPageID
    End Function

    ''' <summary>
    ''' Deletes every container row with this name on the page, together with its controls and
    ''' properties, choosing rows whose Approved flag is 0 when Pending is True and 1 when it is
    ''' False. Inside this method Pending is the parameter, not the class property. Given a
    ''' connection, it runs on the caller's transaction and leaves the commit to the caller.
    ''' </summary>
    Public Sub ClearValues(ByVal Pending As Boolean, ByVal PageID As Integer, ByVal LayoutContainerName As String, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)

        Dim oData As New WC_Data()
        Dim strPendingCriteria As String = " 1 "

        If Pending = True Then
            strPendingCriteria = " 0 "
        End If


        ' Every apostrophe is stripped from the name, so a quoted literal such as 'Main' from a
        ' setter becomes Main before it is wrapped again.
        Dim strSelectLayoutContainerID As String = "Select LayoutContainerID  From PE_LayoutContainers Where Approved = " & strPendingCriteria & " And PageID = " & PageID.ToString & " And LayoutContainerName = '" & LayoutContainerName.Replace("'", "") & "'"
        Dim strDeleteControlProperties As String = "Delete From PE_ControlProperties Where LayoutContainerID in (" & strSelectLayoutContainerID & ")"
        Dim strDeleteControls As String = "Delete From PE_Controls Where LayoutContainerID in (" & strSelectLayoutContainerID & ")"
        Dim strDeleteLayoutContainers As String = "Delete From PE_LayoutContainers Where LayoutContainerID in (" & strSelectLayoutContainerID & ")"

        If TransactionConnection IsNot Nothing Then

            ' Containers are deleted last because the other two statements find their rows through
            ' the container subquery. If the containers went first, those subqueries would match
            ' nothing.
            oData.ExecuteDeleteCommand(strDeleteControlProperties, TransactionConnection, TransactionObject)
            oData.ExecuteDeleteCommand(strDeleteControls, TransactionConnection, TransactionObject)
            oData.ExecuteDeleteCommand(strDeleteLayoutContainers, TransactionConnection, TransactionObject)

        Else

            ' Same three deletes in the same order on a private transaction, committed here
            ' because no caller owns it.
            oData.UseReadOnlyCredentialsWhenPossible = False
            oData.Connection.Open()
            Dim oTrans As SqlTransaction = oData.Connection.BeginTransaction(System.Data.IsolationLevel.ReadUncommitted)

            oData.ExecuteDeleteCommand(strDeleteControlProperties, oData.Connection, oTrans)
            oData.ExecuteDeleteCommand(strDeleteControls, oData.Connection, oTrans)
            oData.ExecuteDeleteCommand(strDeleteLayoutContainers, oData.Connection, oTrans)

            oTrans.Commit()

        End If

        oData.Dispose()

    End Sub

#End Region

#Region "   Code for a real class"

    Public Sub SetPE_LayoutContainerAsApproved()
        Try
            Dim oData As New WC_Data()
            Dim strUpdate As String = "Update PE_LayoutContainers(Approved = 1 AND ApprovedBy = " & Me.mstr_ApprovedBy & ", ChangedBy = " & Me.mstr_ChangedBy & ", DateChanged = " & Me.mstr_DateChanged & " Where LayoutContainerID = " & Me.mint_LayoutContainerID.ToString
            oData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Inserts a row from the current field values, pasting the pre-quoted string fields straight
    ''' into the statement. The value returned by ExecuteInsertCommand becomes LayoutContainerID,
    ''' which SaveLayoutContainerChanges reads right after.
    ''' </summary>
    Public Sub InsertPE_LayoutContainers(ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
        Try
            Dim oData As New WC_Data()
            Dim strInsert As String = "Insert Into PE_LayoutContainers(PageID, LayoutContainerName, LayoutContainerDescription, LayoutDirectory, LayoutFileName, LayoutDescription, LayoutDisplayName, Pending, Approved, PendingBy, ApprovedBy, ChangedBy, DateChanged, DateApproved)VALUES(" & Me.mint_PageID.ToString & ", " & Me.mstr_LayoutContainerName & ", " & Me.mstr_LayoutContainerDescription & ", " & Me.mstr_LayoutDirectory & ", " & Me.mstr_LayoutFileName & ", " & Me.mstr_LayoutDescription & ", " & Me.mstr_LayoutDisplayName & ", " & Me.mint_Pending.ToString & ", " & Me.mint_Approved.ToString & ", " & Me.mstr_PendingBy & ", " & Me.mstr_ApprovedBy & ", " & Me.mstr_ChangedBy & ", " & Me.mstr_DateChanged & ", " & Me.mstr_DateApproved & ")"
            Me.mint_LayoutContainerID = CInt(oData.ExecuteInsertCommand(strInsert, TransactionConnection, TransactionObject))

            oData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Overwrites every column, PageID included, of the row whose ID is LayoutContainerID, so that
    ''' ID must be set first. Fields left at their defaults overwrite stored values with empty
    ''' strings, zeros or the default date.
    ''' </summary>
    Public Sub UpdatePE_LayoutContainers(ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
        Try
            Dim oData As New WC_Data()
            Dim strUpdate As String = "Update PE_LayoutContainers Set PageID = " & Me.mint_PageID.ToString & " , LayoutContainerName = " & Me.mstr_LayoutContainerName & " , LayoutContainerDescription = " & Me.mstr_LayoutContainerDescription & " , LayoutDirectory = " & Me.mstr_LayoutDirectory & " , LayoutFileName = " & Me.mstr_LayoutFileName & " , LayoutDescription = " & Me.mstr_LayoutDescription & " , LayoutDisplayName = " & Me.mstr_LayoutDisplayName & " , Pending = " & Me.mint_Pending.ToString & " , Approved = " & Me.mint_Approved.ToString & " , PendingBy = " & Me.mstr_PendingBy & " , ApprovedBy = " & Me.mstr_ApprovedBy & " , ChangedBy = " & Me.mstr_ChangedBy & " , DateChanged = " & Me.mstr_DateChanged & " , DateApproved = " & Me.mstr_DateApproved & " Where LayoutContainerID = " & Me.mint_LayoutContainerID.ToString
            oData.ExecuteUpdateCommand(strUpdate, TransactionConnection, TransactionObject)

            oData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Removes only the container row, on a connection of its own with no transaction. Unlike
    ''' ClearValues, it leaves the PE_Controls and PE_ControlProperties rows alone.
    ''' </summary>
    Public Sub DeletePE_LayoutContainers()
        Try
            Dim oData As New WC_Data()
            Dim strDelete As String = "Delete From PE_LayoutContainers Where LayoutContainerID = " & Me.mint_LayoutContainerID.ToString
            oData.ExecuteDeleteCommand(strDelete)
            oData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

End Class
