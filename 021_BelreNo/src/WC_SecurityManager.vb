''' <summary>
''' Resolves, for one user role, the access level of every security element. It enumerates
''' WC_SecurityElementName into a cached element list, reads the role's RoleSecurity rows once, and
''' turns each element into a WC_UserSecurityElement whose level comes from a matching row or
''' defaults to FullAccess. Both lists are cached on the instance, so after the first call the
''' UserHas checks read from memory. The user list holds the role of the first load; later calls for
''' another role get that same list until PopulateUserSecurityElements is called again, which then
''' raises UserSecurityChanged.
''' </summary>
Public Class WC_SecurityManager
    Inherits WC_DataManagerBase
    Private mlst_SecurityElements As List(Of WC_SecurityElement)
    Private mlst_UserSecurityElements As List(Of WC_UserSecurityElement)
    ''' <summary>
    ''' Raised only when an existing user list is reloaded, not on the first fill; the argument is
    ''' the role just loaded.
    ''' </summary>
    Public Event UserSecurityChanged(UserRoleIDChanged As Integer)

    ''' <summary>
    ''' Builds the element list on first use; each later call returns the same list instance.
    ''' </summary>
    Public Function SecurityElements() As List(Of WC_SecurityElement)
        If mlst_SecurityElements Is Nothing Then
            PopulateSecurityElements()
        End If
        Return mlst_SecurityElements
    End Function

    ''' <summary>
    ''' UserRoleID is used only while the cache is empty; once filled, the cached list is returned
    ''' whatever role is passed.
    ''' </summary>
    Public Function UserSecurityElements(UserRoleID As Integer) As List(Of WC_UserSecurityElement)
        If mlst_UserSecurityElements Is Nothing Then
            PopulateUserSecurityElements(UserRoleID)
        End If
        Return mlst_UserSecurityElements
    End Function

    ''' <summary>
    ''' Reuses the existing list object when present, so references handed out earlier see the
    ''' rebuilt contents.
    ''' </summary>
    Public Sub PopulateSecurityElements()
        If mlst_SecurityElements Is Nothing Then
            mlst_SecurityElements = New List(Of WC_SecurityElement)
        Else
            mlst_SecurityElements.Clear()
        End If

        ' One element per enum member, None included, in declared order.
        For Each xobj_Object As Object In System.Enum.GetValues(GetType(WC_SecurityElement.WC_SecurityElementName))
            Dim xobj_Element As New WC_SecurityElement(CType(xobj_Object, WC_SecurityElement.WC_SecurityElementName))
            mlst_SecurityElements.Add(xobj_Element)
        Next
    End Sub

    ''' <summary>
    ''' Clearing an existing list marks this as a reload, so the change event fires at the end.
    ''' </summary>
    Public Sub PopulateUserSecurityElements(UserRoleID As Integer)
        Dim xbln_Checklist As Boolean = False
        If mlst_UserSecurityElements Is Nothing Then
            mlst_UserSecurityElements = New List(Of WC_UserSecurityElement)
        Else
            mlst_UserSecurityElements.Clear()
            xbln_Checklist = True
        End If

        Dim xobj_WebLinData As WC_Data = InitializeDataAccessLayer()
        Dim xobj_Dt As DataTable = New DataTable
        ' The role id is an Integer, so the appended text holds only digits and an optional sign.
        Dim xstr_Sql As String = "Select SecurityElement, AccessType from RoleSecurity Where UserRoleID = " & UserRoleID.ToString
        xobj_WebLinData.GetDataAdapter(xstr_Sql, Nothing, Nothing, CommandType.Text, Nothing).Fill(xobj_Dt)
        ' Fill has already copied the rows into the DataTable, so the data layer can be disposed
        ' before the rows are read.
        xobj_WebLinData.Dispose()

        ' SecurityElements fills the element list if needed, so this works even when
        ' PopulateSecurityElements was never called.
        For Each xobj_Element As WC_SecurityElement In Me.SecurityElements
            ' Level kept when no row matches the element.
            Dim xobj_Value As WC_UserSecurityElement.WC_SecurityElementAccessLevel = WC_UserSecurityElement.WC_SecurityElementAccessLevel.FullAccess
            For Each xobj_Row As DataRow In xobj_Dt.Rows
                ' AndAlso binds tighter than OrElse: a row matches on the name test, or when its
                ' text is exactly "tasks / projects module" and the element is
                ' Tasks_And_Projects_Module. The name test turns e.g. " Manage User Codes " into
                ' "manage_user_codes", which equals the lowercased Manage_User_Codes. Every row is
                ' scanned, so when rows repeat, the last match wins.
                If xobj_Row("SecurityElement").ToString.ToLower.Trim.Replace(" ", "_") = xobj_Element.ElementName.ToString.ToLower _
                OrElse xobj_Row("SecurityElement").ToString.ToLower = "tasks / projects module" _
                AndAlso xobj_Element.ElementName = WC_SecurityElement.WC_SecurityElementName.Tasks_And_Projects_Module Then
                    ' An AccessType other than 0, 1 or 2 leaves the level from the default or from
                    ' an earlier row unchanged.
                    Select Case CType(xobj_Row("AccessType"), Integer)
                        Case 2 : xobj_Value = WC_UserSecurityElement.WC_SecurityElementAccessLevel.FullAccess
                        Case 1 : xobj_Value = WC_UserSecurityElement.WC_SecurityElementAccessLevel.ReadOnlyAccess
                        Case 0 : xobj_Value = WC_UserSecurityElement.WC_SecurityElementAccessLevel.NoAccess
                    End Select
                End If
            Next


            'Check tabs security
            If xobj_Element.ElementName = WC_SecurityElement.WC_SecurityElementName.ProfileDetails_Tab Then
                ' These tab and tool elements take their level only from the named label row, e.g.
                ' a "Details Tab" row with AccessType 1 gives ReadOnlyAccess. Any level found by
                ' the loop above is discarded, and with no such row the level is FullAccess.
                xobj_Value = GetAccessTypeFromDataTable(xobj_Dt, "details tab")
            ElseIf xobj_Element.ElementName = WC_SecurityElement.WC_SecurityElementName.ProfileGeneral_Tab Then
                xobj_Value = GetAccessTypeFromDataTable(xobj_Dt, "general tab")
            ElseIf xobj_Element.ElementName = WC_SecurityElement.WC_SecurityElementName.ProfileContacts_Tab Then
                xobj_Value = GetAccessTypeFromDataTable(xobj_Dt, "contacts tab")
            ElseIf xobj_Element.ElementName = WC_SecurityElement.WC_SecurityElementName.ProfileTasks_Tab Then
                xobj_Value = GetAccessTypeFromDataTable(xobj_Dt, "tasks tab")
            ElseIf xobj_Element.ElementName = WC_SecurityElement.WC_SecurityElementName.ProfileBilling_Tab Then
                xobj_Value = GetAccessTypeFromDataTable(xobj_Dt, "billing tab")
            ElseIf xobj_Element.ElementName = WC_SecurityElement.WC_SecurityElementName.ProfileTransactions_Tab Then
                xobj_Value = GetAccessTypeFromDataTable(xobj_Dt, "transactions tab")
            ElseIf xobj_Element.ElementName = WC_SecurityElement.WC_SecurityElementName.ProfileListings_Tab Then
                xobj_Value = GetAccessTypeFromDataTable(xobj_Dt, "listings tab")
            ElseIf xobj_Element.ElementName = WC_SecurityElement.WC_SecurityElementName.ProfileMember_Tab Then
                xobj_Value = GetAccessTypeFromDataTable(xobj_Dt, "member tab")
            ElseIf xobj_Element.ElementName = WC_SecurityElement.WC_SecurityElementName.ProfileRelated_Profiles_Tab Then
                xobj_Value = GetAccessTypeFromDataTable(xobj_Dt, "related profiles tab")
            ElseIf xobj_Element.ElementName = WC_SecurityElement.WC_SecurityElementName.Query_Tool Then
                ' A "Query Tool" row also passes the name test above, but here the first matching
                ' row wins rather than the last.
                xobj_Value = GetAccessTypeFromDataTable(xobj_Dt, "query tool")
            End If

            ' The new element's base constructor recomputes display name, type and parent from the
            ' enum member.
            Dim xobj_NewSecElement As New WC_UserSecurityElement(xobj_Element.ElementName, xobj_Value)
            Me.mlst_UserSecurityElements.Add(xobj_NewSecElement)


        Next
        If xbln_Checklist Then
            RaiseEvent UserSecurityChanged(UserRoleID)
        End If
    End Sub
    ''' <summary>
    ''' Returns the level of the first row whose trimmed, lowercased SecurityElement equals the
    ''' trimmed, lowercased label; the table is only read. A label of Nothing, or no matching row,
    ''' gives FullAccess.
    ''' </summary>
    Private Function GetAccessTypeFromDataTable(ByRef RoleSecurityDt As DataTable, ByVal SecurityElementRowValue As String) As WC_UserSecurityElement.WC_SecurityElementAccessLevel
        'Default value
        Dim xobj_Level As WC_UserSecurityElement.WC_SecurityElementAccessLevel = WC_UserSecurityElement.WC_SecurityElementAccessLevel.FullAccess
        If SecurityElementRowValue Is Nothing Then Return xobj_Level
        Dim xobj_Row As DataRow = (From r As DataRow In RoleSecurityDt.Rows Where r("SecurityElement").ToString.Trim.ToLower = SecurityElementRowValue.Trim.ToLower).FirstOrDefault
        If xobj_Row IsNot Nothing Then
            xobj_Level = integerToAccessLevel(CType(xobj_Row("AccessType"), Integer))
        End If
        Return xobj_Level
    End Function
    ''' <summary>
    ''' Maps stored AccessType integers to levels; any value other than 0, 1 or 2 becomes
    ''' FullAccess, e.g. 5 yields FullAccess.
    ''' </summary>
    Private Function integerToAccessLevel(ByVal int As Integer) As WC_UserSecurityElement.WC_SecurityElementAccessLevel
        Dim xobj_return As WC_UserSecurityElement.WC_SecurityElementAccessLevel = WC_UserSecurityElement.WC_SecurityElementAccessLevel.FullAccess
        Select Case int
            Case 2
                xobj_return = WC_UserSecurityElement.WC_SecurityElementAccessLevel.FullAccess
            Case 1
                xobj_return = WC_UserSecurityElement.WC_SecurityElementAccessLevel.ReadOnlyAccess
            Case 0
                xobj_return = WC_UserSecurityElement.WC_SecurityElementAccessLevel.NoAccess
        End Select
        Return xobj_return
    End Function
    ''' <summary>
    ''' Fills both caches if needed, then returns the cached level for the element; an element
    ''' missing from the list yields FullAccess.
    ''' </summary>
    Public Function GetUserAccessType(ByVal SecurityElement As WC_SecurityElement.WC_SecurityElementName, ByVal UserRoleID As Integer) As WC_UserSecurityElement.WC_SecurityElementAccessLevel
        If Me.mlst_SecurityElements Is Nothing Then PopulateSecurityElements()
        If Me.mlst_UserSecurityElements Is Nothing Then PopulateUserSecurityElements(UserRoleID)
        Dim xint_ReturnSecurityLevel As WC_UserSecurityElement.WC_SecurityElementAccessLevel = WC_UserSecurityElement.WC_SecurityElementAccessLevel.FullAccess


        ' Report_Writer is NoAccess for every role, whatever its RoleSecurity rows hold, so
        ' UserHasNoAccess is always True for it.
        If SecurityElement = WC_SecurityElement.WC_SecurityElementName.Report_Writer Then
            xint_ReturnSecurityLevel = WC_UserSecurityElement.WC_SecurityElementAccessLevel.NoAccess
        Else
            ' Linear search of the cached list; the first entry with the matching name gives the
            ' level.
            For Each xobj_UserElement As WC_UserSecurityElement In UserSecurityElements(UserRoleID)
                If xobj_UserElement.ElementName = SecurityElement Then
                    xint_ReturnSecurityLevel = xobj_UserElement.AccessType
                    Exit For
                End If
            Next
        End If

        Return xint_ReturnSecurityLevel
    End Function
    Public Function UserHasFullAccess(ByVal SecurityElement As WC_SecurityElement.WC_SecurityElementName, ByVal UserRoleID As Integer) As Boolean
        Dim xbln_Return As Boolean = False
        If Me.GetUserAccessType(SecurityElement, UserRoleID) = WC_UserSecurityElement.WC_SecurityElementAccessLevel.FullAccess Then
            xbln_Return = True
        End If
        Return xbln_Return
    End Function
    ''' <summary>
    ''' True only for ReadOnlyAccess; a FullAccess user gets False here, so use
    ''' UserHasFullOrReadOnlyAccess to test for at least read rights.
    ''' </summary>
    Public Function UserHasReadOnlyAccess(ByVal SecurityElement As WC_SecurityElement.WC_SecurityElementName, ByVal UserRoleID As Integer) As Boolean
        Dim xbln_Return As Boolean = False
        If Me.GetUserAccessType(SecurityElement, UserRoleID) = WC_UserSecurityElement.WC_SecurityElementAccessLevel.ReadOnlyAccess Then
            xbln_Return = True
        End If
        Return xbln_Return
    End Function
    ''' <summary>
    ''' With three levels defined, this is True for every level except NoAccess.
    ''' </summary>
    Public Function UserHasFullOrReadOnlyAccess(ByVal SecurityElement As WC_SecurityElement.WC_SecurityElementName, ByVal UserRoleID As Integer) As Boolean
        Dim xbln_Return As Boolean = False
        Dim xobj_Access As WC_UserSecurityElement.WC_SecurityElementAccessLevel = Me.GetUserAccessType(SecurityElement, UserRoleID)
        If xobj_Access = WC_UserSecurityElement.WC_SecurityElementAccessLevel.FullAccess _
        Or xobj_Access = WC_UserSecurityElement.WC_SecurityElementAccessLevel.ReadOnlyAccess Then
            xbln_Return = True
        End If
        Return xbln_Return
    End Function
    Public Function UserHasNoAccess(ByVal SecurityElement As WC_SecurityElement.WC_SecurityElementName, ByVal UserRoleID As Integer) As Boolean
        Dim xbln_Return As Boolean = False
        If Me.GetUserAccessType(SecurityElement, UserRoleID) = WC_UserSecurityElement.WC_SecurityElementAccessLevel.NoAccess Then
            xbln_Return = True
        End If
        Return xbln_Return
    End Function

End Class
