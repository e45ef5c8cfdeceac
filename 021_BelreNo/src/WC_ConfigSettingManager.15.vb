Imports System.Web
Imports System.Web.HttpContext
Imports WelviNo
Imports WelviNo.WC_ConfigSetting
Imports System.IO
Imports System.IO.Directory
Imports System.IO.DirectoryInfo
Imports System.IO.DriveInfo
Imports System.IO.File
Imports System.IO.FileAttributes
Imports System.IO.FileInfo
Imports System.IO.Path
Imports System.Xml.XPath
Imports System.Reflection
Imports System.Text.RegularExpressions

Partial Public Class WC_ConfigSettingManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Retrieves a List of Unique Settings Batches that are in the database.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetSettingBatches() As List(Of String)
        Dim returnList As New List(Of String)
        Dim rtData As New WC_Data("")

        Try
            Dim sql As String = "Select Distinct SettingBatch from ConfigSettings"
            rtData.OpenDataReader(sql, CommandType.Text, Nothing)
            Do While rtData.DataReader.Read
                returnList.Add(rtData.DataReader.GetString(0))
            Loop
            rtData.DataReader.Close()
            rtData.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            rtData.Dispose()
        End Try

        'Always include the default / blank settings batch as a selction for the UI
        '  '' We always want to return a blank SettingBatch option as a seleciton.
        Dim BlankBatchFound As Boolean = True
        ' The flag stays True only when no row is blank. The blank is then appended last, and
        ' because the query uses DISTINCT the list holds exactly one blank.
        For Each item In returnList
            If item = "" Then
                BlankBatchFound = False
            End If
        Next
        If BlankBatchFound = True Then
            returnList.Add("")
        End If

        Return returnList
    End Function

    ''' <summary>
    ''' Get a List of Distinct SettingSubBatches from the ConfigSettingsTable filtered by a Setting Group
    ''' </summary>
    ''' <param name="Group">Setting Group (Enum Value) to filter on</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetSettingSubBatchesForSettingGroup(Group As SettingGroupEnum) As List(Of String)
        Dim returnList As New List(Of String)
        Dim rtData As New WC_Data("")

        Try
            Dim sql As String = "Select Distinct SettingSubBatch from ConfigSettings Where SettingGroup = " & WC_Data.GetStringSQLValue(GetSettingGroupNameAsString(Group))
            rtData.OpenDataReader(sql, CommandType.Text, Nothing)
            Do While rtData.DataReader.Read
                returnList.Add(rtData.DataReader.GetString(0))
            Loop
            rtData.DataReader.Close()
            rtData.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            rtData.Dispose()
        End Try

        'Always include the default / blank settings batch as a selection for the UI
        '  '' We always want to return a blank SettingBatch option as a seleciton.
        Dim BlankSubBatchFound As Boolean = True
        ' Same rule as for batches: exactly one blank sub-batch, added last when the database has
        ' none.
        For Each item In returnList
            If item = "" Then
                BlankSubBatchFound = False
            End If
        Next
        If BlankSubBatchFound = True Then
            returnList.Add("")
        End If

        Return returnList
    End Function

    Public Function GetConfigXMLFileName() As String
        Dim FileName As String = ""

        ' The sub-batch is used only with a non-blank batch. For a group member Main, batch
        ' "/news/" and sub-batch "a" give "Main_%2fnews%2f_a_ConfigSettings.xml", and a blank
        ' batch gives "Main_ConfigSettings.xml".
        FileName = HttpUtility.UrlEncode(GetSettingGroupNameAsString(SettingGroup))

        If String.IsNullOrWhiteSpace(SettingBatch) = False Then
            FileName = FileName & "_" & HttpUtility.UrlEncode(SettingBatch.Trim)
            If SettingSubBatch.Trim <> "" Then
                FileName = FileName & "_" & HttpUtility.UrlEncode(SettingSubBatch.Trim)
            End If
        End If
        FileName = FileName & "_" & "ConfigSettings" & ".xml"

        Return FileName
    End Function

    ''' <summary>
    ''' Gets the full path of the local file including the file name.
    ''' This does not point to the file... it is the pathname regardless of whether the file exists.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetConfigXMLFullLocalFilePath() As String
        Dim SystemURL As New WC_SystemURL

        Dim RtString As String = ""
        ' During a request the file goes in the temp folder. Without an HttpContext it goes in the
        ' application folder.
        If Current IsNot Nothing Then
            RtString = SystemURL.GetTempFolder_FullyQualifiedLocalPath & "\" & GetConfigXMLFileName()
        Else
            RtString = WC_ApplicationManager.ApplicationInstance.ApplicationFolder.FullName & "\" & GetConfigXMLFileName()
        End If
        Return RtString
    End Function

    Public Function GetConfigXMLFullLocalFilePath_Secure() As String
        Dim SystemURL As New WC_SystemURL

        Dim RtString As String = ""
        If Current IsNot Nothing Then
            ' Same as the non-secure path, except that the secure temp folder is used during a
            ' request.
            RtString = SystemURL.GetTempFolder_FullyQualifiedLocalPath_Secure & "\" & GetConfigXMLFileName()
        Else
            RtString = WC_ApplicationManager.ApplicationInstance.ApplicationFolder.FullName & "\" & GetConfigXMLFileName()
        End If
        Return RtString
    End Function

    ''' <summary>
    ''' Saves Config Settings to XML on local file.  XML file is saved to:
    ''' \wcTemp\Configuration\SECUREPATH\ConfigSettings_Cache_{Batch}_{Subatch}.xml
    ''' </summary>
    ''' <param name="ConfigSettingCollection"></param>
    ''' <remarks></remarks>
    Public Sub SaveConfigXML(ConfigSettingCollection As List(Of WC_ConfigSetting))
        ' The file is written to the path from GetConfigXMLFullLocalFilePath, which is also the
        ' path ConfigXMLFileExists checks and the cache read uses.
        Dim xmlDoc As String = WC_ListHelper.ConvertListToXML(Of WC_ConfigSetting_Optimized)(ConvertConfigSettingsToConfigSettingsOptimized(ConfigSettingCollection), Nothing, False)
        Dim FilePath As String = ""
        FilePath = GetConfigXMLFullLocalFilePath()


        ' Create a new file     
        Try
            ' False overwrites any existing file instead of appending to it.
            My.Computer.FileSystem.WriteAllText(FilePath, xmlDoc, False)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Checks to see if the ConfigSettings XML file already exists locally.  The XML file is built from this path:
    ''' \wcTemp\Configuration\SECUREPATH\ConfigSettings_Cache_{Batch}_{Subatch}.xml
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ConfigXMLFileExists() As Boolean
        Dim RtInt As Boolean = False
        Dim SystemURL As New WC_SystemURL

        Dim FilePath As String = ""
        FilePath = GetConfigXMLFullLocalFilePath()

        If System.IO.File.Exists(FilePath) Then
            If CacheResults = True Then
                ' With CacheResults on, an existing file counts only if HasCachedFile accepts it
                ' for CacheMinutes. With it off, any existing file counts regardless of age.
                If WC_FileSystemUtilities.HasCachedFile(FilePath, CacheMinutes) = True Then
                    RtInt = True
                End If

            Else
                RtInt = True
            End If
        End If

        Return RtInt
    End Function


    ''' <summary>
    ''' Deletes XML file for specific Group/Batch/Subbatch that may be stored in the temp folder.
    ''' </summary>
    ''' <param name="Group"></param>
    ''' <param name="Batch"></param>
    ''' <param name="SubBatch"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DeleteConfigXMLFile(Group As SettingGroupEnum, Batch As String, SubBatch As String) As Boolean
        Dim RtBool As Boolean = False
        Dim SystemURL As New WC_SystemURL

        Dim FilePath As String = ""
        ' Comparing to Nothing treats the zero-valued group as not given, and a blank argument
        ' leaves the current property. Values that are given are stored on this instance and
        ' persist after the call.
        If Group <> Nothing Then
            SettingGroup = Group
        End If
        If Batch <> "" Then
            SettingBatch = Batch
        End If
        If SubBatch <> "" Then
            SettingSubBatch = SubBatch
        End If
        FilePath = GetConfigXMLFullLocalFilePath()

        If System.IO.File.Exists(FilePath) Then
            Try
                System.IO.File.Delete(FilePath)
                RtBool = True
            Catch ex As Exception
                ' Returns False when no file exists or the delete fails. A delete error is not
                ' rethrown.
                RtBool = False
            End Try

        End If

        Return RtBool
    End Function


    ''' <summary>
    ''' This will delete all of the ConfigurationSetting xml files that may be in your temp folder for ALL Groups/Batches/and Subbatches.  It will not delete any of the ReadOnly files that are usually stored in the Application Directory.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DeleteAllConfigXMLFiles()
        Dim TempFile As New FileInfo(GetConfigXMLFullLocalFilePath())
        Dim TempFile_Secure As New FileInfo(GetConfigXMLFullLocalFilePath())
        Dim TempConfigDirInfo As DirectoryInfo = TempFile.Directory
        Dim TempConfigDirInfo_Secure As DirectoryInfo = TempFile_Secure.Directory

        If TempConfigDirInfo.Exists = True Then
            Dim DirInfos As FileInfo() = TempConfigDirInfo.GetFiles
            For Each FI As FileInfo In DirInfos
                ' Matches the "_ConfigSettings.xml" ending that GetConfigXMLFileName gives every
                ' cache file, ignoring case. Read-only files are kept.
                If FI.Name.ToLower.Trim.Contains("_configsettings.xml") Then
                    If FI.IsReadOnly = False Then
                        FI.Delete()
                    End If
                End If
            Next
        End If


        If TempConfigDirInfo_Secure.Exists = True Then
            Dim DirInfos As FileInfo() = TempConfigDirInfo_Secure.GetFiles
            For Each FI As FileInfo In DirInfos
                If FI.Name.ToLower.Trim.Contains("_configsettings.xml") Then
                    If FI.IsReadOnly = False Then
                        FI.Delete()
                    End If
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Sets object to current settings as per the current state of the database's ConfigSetting Table
    ''' </summary>
    ''' <param name="ConfigSettingsCollection"></param>
    ''' <remarks></remarks>
    Public Sub SetConfigSettingValuesFromCacheOrDatabase(ConfigSettingsCollection As List(Of WC_ConfigSetting))


        ' A usable cache file replaces the database read entirely. Settings not found in the file
        ' keep their current values and state.
        If ConfigXMLFileExists() = True Then ' <cache>

            Dim ConfigSettingsXML As New List(Of WC_ConfigSetting_Optimized)
            Try
                ConfigSettingsXML = WC_ListHelper.ConvertXMLToList(Of WC_ConfigSetting_Optimized)(GetConfigXMLFullLocalFilePath())
            Catch
                ' We've converted the cache xml file structure from ConfigSetting to ConfigSetting_Optimized.  This is the
                ' process of getting it converted.  We're just going to catch the error, erase the outdated cache file, then
                ' have the user try again.
                Me.DeleteAllConfigXMLFiles()
                ' Cache files that are not read-only are deleted before throwing, so the next call
                ' finds no file and reads from the database.
                Throw New Exception("Sorry to throw an error.  This is just a one time error as we convert some data in the background.  You should never see this error again.  Go ahead and reload the page.")
            End Try

            For Each ConfigSetting In ConfigSettingsCollection

                For Each ConfigSettingFromDB In ConfigSettingsXML
                    ' The group is compared by its integer value. A setting matches on group and
                    ' on exact, case-sensitive name.
                    If CInt(ConfigSetting.SettingGroup) = ConfigSettingFromDB.SettingGroup And ConfigSetting.SettingName = ConfigSettingFromDB.SettingName Then
                        If ConfigSetting.ValueIsBoolean = True Then
                            Try
                                ' A blank or non-boolean cached value makes CBool throw, and the
                                ' setting then keeps the value it already had.
                                ConfigSetting.SettingValue = CBool(ConfigSettingFromDB.SettingValue)
                            Catch ex As Exception
                                ' Hey, we deleted something from the config so we have an old setting value that's blank.
                            End Try
                        Else
                            ConfigSetting.SettingValue = ConfigSettingFromDB.SettingValue
                        End If
                        ConfigSetting.SettingID = ConfigSettingFromDB.SettingID
                        ConfigSetting.SettingBatch = ConfigSettingFromDB.SettingBatch
                        ConfigSetting.SettingSubBatch = ConfigSettingFromDB.SettingSubBatch

                        ConfigSetting.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
                    End If
                Next

            Next


        Else
            SetConfigSettingValuesFromDatabase(ConfigSettingsCollection)
            ' The cache file is written and the collection saved only when SettingBatchExists
            ' reports true. Otherwise every later call reads the database again.
            If SettingBatchExists() = True Then
                SaveConfigXML(ConfigSettingsCollection)
                Save(ConfigSettingsCollection)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Sets object to current settings as per the current state of the database's ConfigSetting Table
    ''' </summary>
    ''' <param name="ConfigSettingsCollection"></param>
    ''' <remarks></remarks>
    Public Sub SetConfigSettingValuesFromDatabase(ConfigSettingsCollection As List(Of WC_ConfigSetting))
        Dim rtData As WC_Data = InitializeDataAccessLayer()
        Dim ConfigSettingsFromDB As New List(Of WC_ConfigSetting)

        Try
            rtData.AddParameterToSQLCommand("SettingGroup", SqlDbType.NVarChar)
            rtData.SetSQLCommandParameterValue("SettingGroup", GetSettingGroupNameAsString(SettingGroup))
            rtData.AddParameterToSQLCommand("SettingBatch", SqlDbType.NVarChar)
            rtData.SetSQLCommandParameterValue("SettingBatch", SettingBatch.Trim)
            rtData.AddParameterToSQLCommand("SettingSubBatch", SqlDbType.NVarChar)
            rtData.SetSQLCommandParameterValue("SettingSubBatch", SettingSubBatch.Trim)

            ' Matching is exact on group, trimmed batch and trimmed sub-batch, so rows from the
            ' blank batch are not used as a fallback for a named batch.
            Dim sql As String = "Select * from ConfigSettings Where SettingGroup = @SettingGroup"
            sql = sql & " and SettingBatch = @SettingBatch"
            sql = sql & " and SettingSubBatch = @SettingSubBatch"
            rtData.OpenDataReader(sql, CommandType.Text, Nothing)
            Do While rtData.DataReader.Read
                Dim NewSetting As New WC_ConfigSetting
                MapDataReaderToObject_SettingValuesFromDatabase(rtData.DataReader, NewSetting)
                NewSetting.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                ConfigSettingsFromDB.Add(NewSetting)
            Loop
            rtData.DataReader.Close()
            rtData.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            rtData.Dispose()
        End Try

        For Each ConfigSetting In ConfigSettingsCollection
            ConfigSetting.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
            For Each ConfigSettingFromDB In ConfigSettingsFromDB
                If ConfigSetting.SettingGroup = ConfigSettingFromDB.SettingGroup And ConfigSetting.SettingName = ConfigSettingFromDB.SettingName Then

                    ' An empty stored value gives False for boolean settings and the empty string
                    ' for all others, so the value the setting held before is replaced.
                    If ConfigSettingFromDB.SettingValue = "" Then 'Return Default setting if a value does not exist in the database
                        If ConfigSetting.ValueIsBoolean = True Then
                            Try
                                ConfigSetting.SettingValue = False
                            Catch ex As Exception

                            End Try

                        Else
                            ConfigSetting.SettingValue = ConfigSettingFromDB.SettingValue
                        End If
                    Else 'Return Database setting value
                        If ConfigSetting.ValueIsBoolean = True Then
                            Try
                                ConfigSetting.SettingValue = CBool(ConfigSettingFromDB.SettingValue)
                            Catch ex As Exception

                            End Try
                        Else
                            ConfigSetting.SettingValue = ConfigSettingFromDB.SettingValue
                        End If
                    End If

                    ConfigSetting.SettingID = ConfigSettingFromDB.SettingID
                    ConfigSetting.SettingBatch = ConfigSettingFromDB.SettingBatch
                    ConfigSetting.SettingSubBatch = ConfigSettingFromDB.SettingSubBatch
                End If
                ' This runs once per database row whether or not that row matched, so a setting
                ' keeps the Added state set above only when the query returned no rows at all.
                ConfigSetting.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged 'Set back to unchanged
            Next

            ' Settings with no matching row take this instance's batch and sub-batch, untrimmed,
            ' so they carry the batch they were requested under.
            If ConfigSetting.SettingBatch = "" Then
                ConfigSetting.SettingBatch = SettingBatch
            End If
            If ConfigSetting.SettingSubBatch = "" Then
                ConfigSetting.SettingSubBatch = SettingSubBatch
            End If
        Next

    End Sub

    ''' <summary>
    ''' Retrieves a configuration value from a list of ConfigSettings if it exists.  Only one setting can be retrieved at a time.  This must be called on configsettings that are already instantiated and have values which can be found in the list.
    ''' </summary>
    ''' <param name="SettingName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetConfigSettingFromCollection(SettingName As String, ConfigSettingCollection As List(Of WC_ConfigSetting)) As WC_ConfigSetting
        ' When no name matches, a new empty WC_ConfigSetting is returned, never Nothing. Names
        ' compare ignoring case and outer spaces, and the first match wins.
        Dim RtConfig As New WC_ConfigSetting

        For Each Config In ConfigSettingCollection
            If Config.SettingName.ToLower.Trim = SettingName.ToLower.Trim Then
                RtConfig = Config
                Exit For
            End If
        Next

        Return RtConfig
    End Function

    ''' <summary>
    ''' Retrieves a configuration value from a list of ConfigSettings if it exists.  Only one setting can be retrieved at a time.  This must be called on configsettings that are already instantiated and have values which can be found in the list.
    ''' </summary>
    ''' <param name="SettingNameEnumObject"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetConfigSettingFromCollection(SettingNameEnumObject As Object, ConfigSettingCollection As List(Of WC_ConfigSetting)) As WC_ConfigSetting
        ' When no enum value matches, a new empty WC_ConfigSetting is returned. The first match
        ' wins.
        Dim RtConfig As New WC_ConfigSetting

        For Each Config In ConfigSettingCollection
            If Config.SettingNameEnumObject = SettingNameEnumObject Then
                RtConfig = Config
                Exit For
            End If
        Next

        Return RtConfig
    End Function


    ''' <summary>
    ''' Helper - Gets the Setting Group ENUM from the setting group's Name as string.
    ''' </summary>
    ''' <param name="SettingGroup"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetConfigSettingGroupFromString(SettingGroup As String) As SettingGroupEnum
        Dim RtGrop As SettingGroupEnum

        ' Case and outer spaces are ignored, and the last match wins. With no match, the enum's
        ' zero value is returned.
        For Each Name As SettingGroupEnum In System.Enum.GetValues(GetType(SettingGroupEnum))
            If Name.ToString.ToLower.Trim = SettingGroup.ToLower.Trim Then
                RtGrop = CType(Name, SettingGroupEnum)
            End If
        Next

        Return RtGrop
    End Function


    ''' <summary>
    ''' A Wrapper method for the below functions to allow for naming consistency.
    ''' </summary>
    ''' <param name="URL">The fully-formed URL (b/c it's now built from data)</param>
    ''' <param name="RawURL">Http.Request.RawUrl</param>
    ''' <param name="URLHost">Http.Reqeust.Url.Host</param>
    ''' <returns>The Relative Path to the Directory</returns>
    ''' <remarks></remarks>
    Public Shared Function GetConfigSettingBatchFromURL(URL As String, RawURL As String, URLHost As String) As String
        Dim RtUrl As String = WC_ConfigSettingManager.GetSettingBatchFromRawURL(RawURL, False)

        'Filter out certain cases:
        If RtUrl.ToLower = "default" Then RtUrl = ""
        ' The directory roots and the bare "/" fall back to the blank batch, the same as "default"
        ' on the line above.
        If RtUrl.ToLower = "/directory/" Then RtUrl = ""
        If RtUrl.ToLower = "/wcdirectory/" Then RtUrl = ""
        If RtUrl = "/" Then RtUrl = ""

        'Use the SettingBatch query string value when one is given
        If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("SettingBatch", WC_QueryStringHelper.ExpectedType.StringType, RawURL) <> "" Then
            ' A non-empty SettingBatch query value replaces whatever the path produced, after
            ' trimming.
            RtUrl = WC_QueryStringHelper.GetQueryStringParameterValueIfExists("SettingBatch", WC_QueryStringHelper.ExpectedType.StringType, RawURL).Trim
        End If


        Return RtUrl
    End Function

    ''' <summary>
    ''' This reads the full RawUrl (from HttpContext under Page Init) and parses it down to find to related ConfigSetting Batch Value.
    ''' </summary>
    ''' <param name="FullPathToFolder"></param>
    ''' <param name="IncludePageName">if true, includes the name of the page as part of the string.  If False, strips it off.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' <history></history>
    Public Shared Function GetSettingBatchFromRawURL(FullPathToFolder As String, Optional IncludePageName As Boolean = False) As String
        'Turns "/wcdirectory/results.aspx?viewpublic=-1&keyword=&searchtype%20=%20%22keyword%22&IsSearchResults=true&ResultsLayout=-1&Category=None" into /

        Dim RtString As String = FullPathToFolder.ToLower.Trim

        ' The input was lowercased and trimmed above, so the batch built from the path is
        ' lowercase, and everything after "?" or "#" is dropped.
        If RtString.Contains("?") Then
            'Trim all of the query string information
            RtString = RtString.Split("?")(0)


        End If
        If RtString.Contains("#") Then
            'Trim all of the future pointers
            RtString = RtString.Split("#")(0)
        End If
        If RtString.Contains("?") = True Or RtString.Contains("#") = True Then
            Throw New Exception("URL is badly formed.")
        End If


        ' Each Replace removes the text wherever it occurs, not only as a prefix or a whole
        ' segment.
        RtString = RtString.Replace("http://", "").Replace("https://", "")
        RtString = RtString.Replace("www.", "")

        RtString = RtString.Replace("/callanix", "")
        RtString = RtString.Replace("/external", "")
        RtString = RtString.Replace("/wcpages", "")
        RtString = RtString.Replace("wccontrols", "")

        If IncludePageName = False Then
            ' Removes the .aspx page name, so "/news/list.aspx" becomes "/news/". Replace removes
            ' every occurrence of that text, not only the final segment.
            If RtString.Contains(".aspx") Then
                Dim splitArr As Array
                Dim pageName As String
                splitArr = RtString.Split("/")
                pageName = splitArr(splitArr.Length - 1)
                RtString = RtString.Replace(pageName, "")
            End If
            ' A path without a trailing slash also loses its last segment, so "/news/item" becomes
            ' "/news/".
            If RtString.EndsWith("/") = False Then
                Dim splitArr As Array
                Dim FilePath As String
                splitArr = RtString.Split("/")
                FilePath = splitArr(splitArr.Length - 1)
                RtString = RtString.Replace(FilePath, "")
            End If
        End If

        'FB-565 - "Default.aspx" file name should also get trimmed while retriveing ContactSubBatch[ in order to identify the ContactGroup.OfferCode ]
        If RtString.EndsWith("/wcdirectory/search/") Then
            ' Any path ending in the search or results folder maps to "default", which
            ' GetConfigSettingBatchFromURL turns into the blank batch.
            RtString = "default"
        End If

        'fix results SettingBatch retrieved from url
        If RtString.EndsWith("/wcdirectory/results/") Then
            RtString = "default"
        End If

        ' Splitting on "/" gives more than two parts only when a folder name sits between slashes.
        ' For example, "/news/" gives three parts, while "/" gives two and falls through to "/".
        If RtString.Split("/").Length > 2 And RtString <> "default" Then
            'fb-121: to restrict calling virtual path from webmenu table only when the string (RtString) contains any value
            Dim vpathList As New List(Of String)
            If RtString <> "" Then
                vpathList = GetSimilarVirtualPathsFromWebMenuTable(RtString)
            End If

            ' The path may match at most one WebMenu virtual path. With exactly one, that path
            ' becomes the batch, and with none the batch is "/".
            If vpathList.Count > 1 Then Throw New Exception("Multiple matches returned for the Virtual Path. [BelreNo.WC_ConfigSettingManager.GetSettingBatchFromRawURL(" & FullPathToFolder & "," & IncludePageName.ToString & ")] {" & WC_ListHelper.ConvertListToCommaSeperatedString(vpathList, False) & "}")
            For Each vpathitem As String In vpathList
                RtString = vpathitem
            Next

            If vpathList.Count = 0 Then
                RtString = "/"
            End If

        Else
            RtString = "/"
        End If

        Return RtString
    End Function


    ''' <summary>
    ''' Retrieves a List of Virtual Paths from Web Menu Table
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Shared Function GetSimilarVirtualPathsFromWebMenuTable(str As String) As List(Of String)
        Dim returnList As New List(Of String)
        Dim rtData As New WC_Data("")

        Try
            rtData.AddParameterToSQLCommand("PathText", SqlDbType.NVarChar)
            rtData.SetSQLCommandParameterValue("PathText", str)

            ' CHARINDEX picks every menu path that appears anywhere inside the given path, so a
            ' path and a shorter path it contains can both match. Blank virtual paths are
            ' excluded.
            Dim sql As String = "select Distinct(VirtualPath) from WebMenu WHERE CHARINDEX(VirtualPath , @PathText) > 0 And VirtualPath <> ''"
            rtData.OpenDataReader(sql, CommandType.Text, Nothing)

            Do While rtData.DataReader.Read
                Dim returnItem As String = rtData.DataReader("VirtualPath").ToString

                returnList.Add(returnItem)
            Loop
            rtData.CloseDataReader()


        Catch ex As Exception
            Throw ex
        Finally
            rtData.Dispose()
        End Try


        Return returnList
    End Function

    Public Shared Function GetAllSettingNameEnumTypes() As List(Of Type)
        Dim RtList As New List(Of Type)
        ' GetNestedTypes without flags returns only public nested types, so only public enums
        ' declared inside WC_ConfigSetting are listed.
        Dim AllTypes As Type() = GetType(WC_ConfigSetting).GetNestedTypes

        For x As Integer = 0 To AllTypes.Length - 1
            With AllTypes(x)
                If .BaseType Is GetType(System.Enum) Then
                    RtList.Add(AllTypes(x))
                End If
            End With
        Next

        Return RtList
    End Function


    Public Shared Function GetSettingGroupNameAsString(SettingGroupEnumValue As SettingGroupEnum) As String
        ' Enum.GetName returns Nothing for a value that is not a defined member.
        Return System.Enum.GetName(SettingGroupEnumValue.GetType(), SettingGroupEnumValue)
    End Function

    Public Shared Function GetSettingGroupEnumFromString(SettingGroup As String) As SettingGroupEnum
        Dim RtItem As SettingGroupEnum = Nothing
        Dim SettingGroupToUse As String = SettingGroup

        Dim SettingGroupArray As Array = System.Enum.GetValues(GetType(SettingGroupEnum))
        Dim intEnumLength As Integer = SettingGroupArray.Length - 1

        For i As Integer = 0 To intEnumLength
            ' A case-insensitive match is swapped for the exact member name so that the
            ' case-sensitive Enum.Parse below succeeds. A blank input returns the zero value, and
            ' a name matching no member makes Enum.Parse throw.
            If SettingGroupArray.GetValue(i).ToString.ToLower = SettingGroupToUse.ToLower() Then
                SettingGroupToUse = SettingGroupArray.GetValue(i).ToString
            End If
        Next

        If SettingGroupToUse.Trim <> "" Then
            RtItem = CType(System.Enum.Parse(GetType(SettingGroupEnum), SettingGroupToUse), SettingGroupEnum)
        End If

        Return RtItem
    End Function

    Public Shared Function GetSettingNameEnumAsString(SettingNameEnumValue As Object) As String
        Return System.Enum.GetName(SettingNameEnumValue.GetType(), SettingNameEnumValue)
    End Function


    Public Shared Function GetSettingNameEnumFromString(SettingName As String, SettingNameEnumType As Type) As Object
        Dim RtItem As Object = Nothing
        Dim SettingNameToUse As String = SettingName

        Dim SettingNameArray As Array = System.Enum.GetValues(SettingNameEnumType)
        Dim intEnumLength As Integer = SettingNameArray.Length - 1

        For i As Integer = 0 To intEnumLength
            ' Works as it does for groups, except that a blank name returns Nothing.
            If SettingNameArray.GetValue(i).ToString.ToLower = SettingNameToUse.ToLower() Then
                SettingNameToUse = SettingNameArray.GetValue(i).ToString
            End If
        Next

        If SettingNameToUse.Trim <> "" Then
            RtItem = System.Enum.Parse(SettingNameEnumType, SettingNameToUse)
        End If

        Return RtItem
    End Function


    Public Shared Function GetMasterPageNameValueList(NameValueList As List(Of WC_NameValue), folderpath As String) As List(Of WC_NameValue)

        ' The list passed in is itself added to and returned, so the caller's list changes.
        ' Without an HttpContext it comes back unchanged.
        Dim RtList As List(Of WC_NameValue) = NameValueList

        If Current IsNot Nothing Then
            'Retrieves all of the master pages
            Dim di As New System.IO.DirectoryInfo(Current.Server.MapPath(folderpath))


            Dim IN_File As System.IO.FileInfo

            For Each IN_File In di.GetFiles
                If IN_File.Extension.ToLower.Contains("master") Then
                    Dim newNV As New WC_NameValue
                    ' For example, "Two_Column.master" gives Name "two column" and Value
                    ' "two_column".
                    newNV.Name = IN_File.Name.ToLower.Replace(".master", "").Replace("_", " ")
                    newNV.Value = IN_File.Name.ToLower.Replace(".master", "")
                    RtList.Add(newNV)
                End If
            Next

        End If

        Return RtList
    End Function


    Public Shared Function ConvertConfigSettingsToConfigSettingsOptimized(ConfigSettings As List(Of WC_ConfigSetting)) As List(Of WC_ConfigSetting_Optimized)
        Dim RtList As New List(Of WC_ConfigSetting_Optimized)

        For Each Setting In ConfigSettings
            Dim NewOpt As New WC_ConfigSetting_Optimized

            NewOpt.SettingID = Setting.SettingID
            NewOpt.SettingGroup = Setting.SettingGroup
            NewOpt.SettingName = Setting.SettingName
            NewOpt.SettingBatch = Setting.SettingBatch
            NewOpt.SettingSubBatch = Setting.SettingSubBatch
            NewOpt.SettingValue = Setting.SettingValue
            NewOpt.SettingValues = Setting.SettingValues


            RtList.Add(NewOpt)
        Next

        Return RtList
    End Function

    ''' <summary>
    ''' Confusing in that it's not stored in your settingbatch.  This
    ''' method get the first value from the database that has this name, regardless of
    ''' your group, batch, or subbatch.  This is used when content differs by controlcodes,
    ''' for instance, but it doesn't make sense to actually store it in the configsettings
    ''' for all the controlcodes.  Instead, when you set it 
    ''' </summary>
    ''' <param name="SettingName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetFirstValueWithThisSettingName(SettingName As String) As String
        Dim RtString As String = ""
        Dim rtData As New WC_Data("")

        Try
            rtData.AddParameterToSQLCommand("SettingName", SqlDbType.NVarChar)
            rtData.SetSQLCommandParameterValue("SettingName", SettingName)

            ' Searches every group, batch and sub-batch. NULL and empty values fail the WHERE
            ' test, and the ascending sort returns the alphabetically lowest value, not the
            ' earliest row. The result is "" when no value exists.
            Dim sql As String = "SELECT Top 1 isnull(SettingValue, '') As SettingValue FROM ConfigSettings WHERE SettingName = @SettingName AND NOT SettingValue = '' ORDER By SettingValue ASC"
            rtData.OpenDataReader(sql, CommandType.Text, Nothing)
            Do While rtData.DataReader.Read
                RtString = rtData.DataReader("SettingValue").ToString
            Loop
            rtData.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            rtData.Dispose()
        End Try
        Return RtString
    End Function

    ''' <summary>
    ''' Returns the content of an HTML unordered list with all of the profile types.
    ''' </summary>
    ''' <returns></returns>
    Private Function GetProfileTypeHtml() As String
        Dim profileTypeMgr As New WC_ProfileTypeManager()
        Dim profileTypes = profileTypeMgr.GetProfileTypesByAssociationVerticalTypeId(WC_ConfigSetting.AssociationVerticalTypesEnum.None)
        Dim listItems = profileTypes.Select(Function(x) $"<li>{x.Name} (ID: {x.Id})</li>").ToList()

        ' An empty result still yields a one-item list, so the markup never holds an empty list.
        If listItems.Count > 0 Then
            Return $"<ul>{String.Join("", listItems)}</ul>"
        Else
            Return "<ul><li>Not available</li></ul>"
        End If
    End Function

End Class
