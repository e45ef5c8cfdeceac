''' <summary>
''' Holds one row of the VirtualURLs table and saves, updates or deletes it through IG_Data, using
''' SQL built from its fields; it also has helpers that normalise and check path strings. The two
''' path properties store their values already quoted as SQL literals, so the insert and update
''' statements can splice them in directly. URLID is filled by an insert and used as the key for
''' update and delete. The shared methods fetch URL rules and the combined URL list from the
''' internal web service held by the application instance.
''' </summary>
Public Class IG_VirtualURLs
    Dim mint_URLID As Integer = 0
    ''' <summary>
    ''' The defaults are the SQL literal for an empty string, so a row saved before the paths are
    ''' set gets empty paths.
    ''' </summary>
    Dim mstr_VirtualPath As String = "''"
    Dim mstr_ActualPath As String = "''"
    Dim mint_EntityID As Integer = 0
    ''' <summary>
    ''' Integer flags written into the SQL as plain numbers.
    ''' </summary>
    Dim mint_Issue301Redirect As Integer = 0
    Dim mint_StandardVirtualURL As Integer = 0

    ''' <summary>
    ''' Key for update and delete; InsertVirtualURLs replaces it with whatever value
    ''' ExecuteInsertCommand returns.
    ''' </summary>
    Public Property URLID() As Integer
        Get
            Return mint_URLID
        End Get
        Set(ByVal value As Integer)
            mint_URLID = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the quoted form, not the value that was set: setting a'b stores and
    ''' returns 'a''b', and assigning the getter's result back quotes it a second time.
    ''' </summary>
    Public Property VirtualPath() As String
        Get
            Return mstr_VirtualPath
        End Get
        Set(ByVal value As String)
            mstr_VirtualPath = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property ActualPath() As String
        Get
            Return mstr_ActualPath
        End Get
        Set(ByVal value As String)
            mstr_ActualPath = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property EntityID() As Integer
        Get
            Return mint_EntityID
        End Get
        Set(ByVal value As Integer)
            mint_EntityID = value
        End Set
    End Property

    Public Property Issue301Redirect() As Integer
        Get
            Return mint_Issue301Redirect
        End Get
        Set(ByVal value As Integer)
            mint_Issue301Redirect = value
        End Set
    End Property

    Public Property StandardVirtualURL() As Integer
        Get
            Return mint_StandardVirtualURL
        End Get
        Set(ByVal value As Integer)
            mint_StandardVirtualURL = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the calling thread's culture to en-US for all later work on that thread.
    ''' </summary>
    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
    End Sub

    ''' <summary>
    ''' Values go into the statement as stored, because the string fields already carry their
    ''' quotes.
    ''' </summary>
    Public Sub InsertVirtualURLs()
        Try
            Dim objData As New IG_Data("")
            mint_URLID = objData.ExecuteInsertCommand("Insert Into VirtualURLs(VirtualPath, ActualPath, EntityID, Issue301Redirect, StandardVirtualURL)" & _
                                                        "VALUES(" & _
                                                          mstr_VirtualPath & ", " & _
                                                          mstr_ActualPath & ", " & _
                                                          mint_EntityID.ToString & ", " & _
                                                          mint_Issue301Redirect.ToString & ", " & _
                                                          CStr(mint_StandardVirtualURL) & _
                                                       ")", Nothing, Nothing)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes every column from the fields, keyed on URLID, so all fields must hold current values,
    ''' not just the changed ones.
    ''' </summary>
    Public Sub UpdateVirtualURLs()
        Try
            Dim objData As New IG_Data("")
            objData.ExecuteUpdateCommand("Update VirtualURLs Set VirtualPath = " & mstr_VirtualPath & " , ActualPath = " & mstr_ActualPath & " , EntityID = " & mint_EntityID.ToString & ", Issue301Redirect = " & mint_Issue301Redirect.ToString & ", StandardVirtualURL = " & CStr(mint_StandardVirtualURL) & " Where URLID = " & mint_URLID.ToString, Nothing, Nothing)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the row whose key matches URLID; with the default of 0 the delete targets URLID 0.
    ''' </summary>
    Public Sub DeleteVirtualURLs()
        Try
            Dim objData As New IG_Data("")
            objData.ExecuteUpdateCommand("Delete From VirtualURLs Where URLID = " & mint_URLID.ToString, Nothing, Nothing)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Only entries that parse as integers reach the statement, re-formatted from the parsed value:
    ''' "3, x ,7" yields IN (3, 7).
    ''' </summary>
    Public Sub DeleteMultipleVirtualURLs(ByVal VirtualURLs As String)
        Try
            Dim objData As New IG_Data("")
            Dim lstURLIDs As New List(Of String)
            For Each strURLID As String In Split(VirtualURLs, ",")
                Dim intURLID As Integer
                If Integer.TryParse(Trim(strURLID), intURLID) Then
                    lstURLIDs.Add(intURLID.ToString)
                End If
            Next
            objData.ExecuteDeleteCommand("Delete From VirtualURLs Where URLID in (" & String.Join(", ", lstURLIDs) & ")", Nothing, Nothing)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Function IsURLAValidVirtualURL(ByVal URL As String) As Boolean
        Dim bolIsValidVirtualURL As Boolean = False
        If URL.StartsWith("http://") Or URL.StartsWith("https://") Then
            bolIsValidVirtualURL = True
        ElseIf URL.StartsWith("/") Then
            bolIsValidVirtualURL = True
        End If
        Return bolIsValidVirtualURL
    End Function

    Public Function GetValidVirtualURL(ByVal URL As String) As String
        Dim strValidURL As String = URL
        Try
            Dim strURL As String = URL.ToLower().Trim()
            If strURL.StartsWith("http://") Or strURL.StartsWith("https://") Then
                strValidURL = strURL
            Else
                strValidURL = strURL.Replace("www.", "").Replace("\", "/")
                If Not strValidURL.StartsWith("/") Then
                    strValidURL = "/" & strValidURL
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return strValidURL
    End Function

    Public Function GetValidActualURL(ByVal URL As String) As String
        Dim strValidURL As String = URL
        Try
            strValidURL = URL.Replace("www.", "").Replace("\", "/")
            If Not strValidURL.StartsWith("/") Then
                strValidURL = "/" & strValidURL
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return strValidURL
    End Function

    Public Shared Function GetURLSafeStringWithSpaceCharacterReplacement(ByVal URLString As String) As String
        Dim strURLSafeString As String = ""

        Try
            ' Each of the shared methods below calls the internal web service with the fixed
            ' argument "evrator_request". Service errors propagate to the caller.
            Dim objWCIS As ws_WCInternalService.WCInternalService = WC_WindowsFormApplication.ApplicationInstance.WCInternalService()
            strURLSafeString = objWCIS.GetURLSafeStringWithSpaceCharacterReplacement("evrator_request", URLString)
        Catch ex As Exception
            Throw ex
        End Try

        Return strURLSafeString
    End Function

    ''' <summary>
    ''' Returns the array exactly as the service sends it.
    ''' </summary>
    Public Shared Function GetRestrictedURLCharacters() As String()
        Dim strRestrictedCharacters As String() = Nothing

        Try
            Dim objWCIS As ws_WCInternalService.WCInternalService = WC_WindowsFormApplication.ApplicationInstance.WCInternalService()
            strRestrictedCharacters = objWCIS.GetRestrictedURLCharacters("evrator_request")
        Catch ex As Exception
            Throw ex
        End Try

        Return strRestrictedCharacters
    End Function

    Public Shared Function GetCharacterToReplaceSpacesWithInURLPath(ByVal URLString As String) As String
        Dim strBase36SpaceReplacementCharacter As String = ""

        Try
            Dim objWCIS As ws_WCInternalService.WCInternalService = WC_WindowsFormApplication.ApplicationInstance.WCInternalService()
            strBase36SpaceReplacementCharacter = objWCIS.GetCharacterToReplaceSpacesWithInURLPath("evrator_request")
        Catch ex As Exception
            Throw ex
        End Try

        Return strBase36SpaceReplacementCharacter
    End Function

    ''' <summary>
    ''' Returns only the first table of the service's DataSet; IncludeProfileNames is passed on to
    ''' the service unchanged.
    ''' </summary>
    Public Shared Function GetCommonAndCustomVirtualURLS(Optional ByVal IncludeProfileNames As Boolean = False) As DataTable
        Dim dtVirtualURLS As DataTable

        Try
            Dim objWCIS As ws_WCInternalService.WCInternalService = WC_WindowsFormApplication.ApplicationInstance.WCInternalService()
            dtVirtualURLS = objWCIS.GetCommonAndCustomVirtualURLS("evrator_request", IncludeProfileNames).Tables(0)
        Catch ex As Exception
            Throw ex
        End Try

        Return dtVirtualURLS
    End Function
End Class
