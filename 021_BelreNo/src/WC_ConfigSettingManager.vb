' Stores configuration settings as rows of a ConfigSettings table and reads them back. Insert and
' Update write a trimmed value into SettingValue when it is 254 characters or fewer, and into
' SettingValue_Large otherwise; both mappers then let a non-blank SettingValue_Large override
' SettingValue. Save checks that a list shares one group, batch and sub-batch. It then sends each
' item to Insert, Update or Delete on one shared connection and transaction, commits, marks the
' items Unchanged and calls SaveConfigXML. The parameterless Delete reads the manager's
' SettingGroup, SettingBatch and SettingSubBatch properties, so those must be set before it is
' called.
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports WelviNo
Imports WelviNo.WC_ConfigSetting
Imports System.Linq

Partial Public Class WC_ConfigSettingManager
    Inherits WC_DataManagerBase

#Region "        Private/Protected Member Variables"

    ''' <summary>
    ''' Backing fields for the public properties. The group, batch and sub-batch fields form the
    ''' filter used by the parameterless Delete, and the group starts as enum value 0.
    ''' </summary>
    Private mstr_SettingGroup As WC_ConfigSetting.SettingGroupEnum = 0
    Private mstr_SettingBatch As String = ""
    Private mstr_SettingSubBatch As String = ""
    Private mbol_CacheResults As Boolean = False
    Private mbol_CacheMinutes As Integer = 0
    Private mbol_LoadPickLists As Boolean = False

#End Region

#Region "        Public Accessors"

    Public Property SettingGroup() As WC_ConfigSetting.SettingGroupEnum
        Get
            Return mstr_SettingGroup
        End Get
        Set(ByVal Value As WC_ConfigSetting.SettingGroupEnum)
            mstr_SettingGroup = Value
        End Set
    End Property
    Public Property SettingBatch() As String
        Get
            Return mstr_SettingBatch
        End Get
        Set(ByVal Value As String)
            mstr_SettingBatch = Value
        End Set
    End Property
    Public Property SettingSubBatch() As String
        Get
            Return mstr_SettingSubBatch
        End Get
        Set(ByVal Value As String)
            mstr_SettingSubBatch = Value
        End Set
    End Property
    Public Property CacheResults() As Boolean
        Get
            Return mbol_CacheResults
        End Get
        Set(ByVal Value As Boolean)
            mbol_CacheResults = Value
        End Set
    End Property
    Public Property CacheMinutes() As Integer
        Get
            Return mbol_CacheMinutes
        End Get
        Set(ByVal Value As Integer)
            mbol_CacheMinutes = Value
        End Set
    End Property
    Public Property LoadPickLists() As Boolean
        Get
            Return mbol_LoadPickLists
        End Get
        Set(ByVal Value As Boolean)
            mbol_LoadPickLists = Value
        End Set
    End Property
    Public Property SortProfileUpdateFormSettings As Boolean = True

#End Region

#Region "        CRUD Functionality"

    ''' <summary>
    ''' Builds the INSERT by concatenating values passed through WC_Data.GetStringSQLValue.
    ''' SettingGroup is written as the enum's name, which is the form
    ''' MapDataReaderToObject_SettingValuesFromDatabase parses back.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_ConfigSetting, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim mstr_SMBValue As String = ""
            Dim mstr_SMBValue_Large As String = ""
            ' The value is split across two columns by trimmed length. A 300-character value goes
            ' to SettingValue_Large and SettingValue gets an empty string. A 254-character value
            ' stays in SettingValue and SettingValue_Large gets an empty string.
            If obj.SettingValue.ToString.Trim.Length > 254 Then
                mstr_SMBValue_Large = obj.SettingValue.ToString.Trim
                mstr_SMBValue = ""
            Else
                mstr_SMBValue_Large = ""
                mstr_SMBValue = obj.SettingValue.ToString.Trim
            End If

            Dim strSQL As String = "Insert Into ConfigSettings(SettingGroup, SettingName, SettingValue, SettingBatch, SettingSubBatch,SettingValue_Large, SettingSubGroup)" &
             "VALUES(" & WC_Data.GetStringSQLValue(obj.SettingGroup.ToString, 150) &
             ", " & WC_Data.GetStringSQLValue(obj.SettingName, 150) &
             ", " & WC_Data.GetStringSQLValue(mstr_SMBValue, 254) &
             ", " & WC_Data.GetStringSQLValue(obj.SettingBatch, 150) &
             ", " & WC_Data.GetStringSQLValue(obj.SettingSubBatch, 150) &
             ", " & WC_Data.GetStringSQLValue(mstr_SMBValue_Large) &
             ", " & WC_Data.GetStringSQLValue(obj.SettingSubGroup, 150) & ")"

            Dim dac As WC_Data = InitializeDataAccessLayer()
            ' With a caller's connection the insert runs inside that connection and transaction,
            ' which is how Save keeps every row in one unit. Without one, the data access object
            ' runs the command on its own.
            If TransactionConnection IsNot Nothing Then
                ' The value returned by ExecuteInsertCommand is stored as the object's SettingID.
                ' Once it is no longer 0, a later Save no longer forces the item to Added.
                obj.SettingID = dac.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj.SettingID = dac.ExecuteInsertCommand(strSQL)
            End If
            dac.Dispose()
        Catch errex As Exception
            Throw errex
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites every column of one row, including group and name, using the same 254-character
    ''' split between SettingValue and SettingValue_Large as Insert.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_ConfigSetting, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim mstr_SMBValue As String = ""
            Dim mstr_SMBValue_Large As String = ""
            If obj.SettingValue.ToString.Trim.Length > 254 Then
                mstr_SMBValue_Large = obj.SettingValue.ToString.Trim
                mstr_SMBValue = ""
            Else
                mstr_SMBValue_Large = ""
                mstr_SMBValue = obj.SettingValue.ToString.Trim
            End If
            ' An object with SettingID 0 is matched by SettingName through
            ' GetConfigSettingFromDatabase, and it takes that row's ID. Save never reaches this
            ' branch, because it sends ID-0 items to Insert; only direct callers of Update do.
            If obj.SettingID = 0 Then
                Dim mobj_ConfigSetting As New WC_ConfigSetting
                mobj_ConfigSetting = Me.GetConfigSettingFromDatabase(obj.SettingName)
                obj.SettingID = mobj_ConfigSetting.SettingID
            End If
            ' The WHERE clause targets a single SettingID. If the lookup above returned another
            ' ID, that row is the one overwritten.
            Dim strSQL As String = "Update ConfigSettings Set" &
                                    " SettingGroup = " & WC_Data.GetStringSQLValue(obj.SettingGroup.ToString, 150) &
                ", SettingName = " & WC_Data.GetStringSQLValue(obj.SettingName, 150) &
             ", SettingValue = " & WC_Data.GetStringSQLValue(mstr_SMBValue) &
             ", SettingBatch = " & WC_Data.GetStringSQLValue(obj.SettingBatch, 150) &
             ", SettingSubBatch = " & WC_Data.GetStringSQLValue(obj.SettingSubBatch, 150) &
             ", SettingValue_Large = " & WC_Data.GetStringSQLValue(mstr_SMBValue_Large) &
             ", SettingSubGroup = " & WC_Data.GetStringSQLValue(obj.SettingSubGroup, 150) &
                                    " Where SettingID = " & obj.SettingID.ToString

            Dim dac As WC_Data = InitializeDataAccessLayer()
            ' The transaction parameters are used only when a connection is given, mirroring
            ' Insert.
            If TransactionConnection IsNot Nothing Then
                dac.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                dac.ExecuteUpdateCommand(strSQL)
            End If
            dac.Dispose()
        Catch errex As Exception
            Throw errex
        End Try
    End Sub

    ''' <summary>
    ''' Moves every row of one group from currentBatchName to newBatchName with a parameterized
    ''' UPDATE. Here the group arrives as a string, not the enum. If no row matches, nothing
    ''' changes.
    ''' </summary>
    Public Sub RenameConfigSettingBatch(ByVal currentBatchName As String, ByVal settingGroup As String, ByVal newBatchName As String, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try

            Dim SQL As String = "Update ConfigSettings Set SettingBatch = @newBatchName where SettingBatch = @currentBatchName AND SettingGroup = @settingGroup"
            Dim mdac As WC_Data = InitializeDataAccessLayer()
            ' Parameters are declared first and given values afterwards, and both steps happen
            ' before ExecuteUpdateCommand runs the statement that names them.
            mdac.AddParameterToSQLCommand("@newBatchName", SqlDbType.NVarChar)
            mdac.AddParameterToSQLCommand("@currentBatchName", SqlDbType.NVarChar)
            mdac.AddParameterToSQLCommand("@settingGroup", SqlDbType.NVarChar)

            mdac.SetSQLCommandParameterValue("@newBatchName", newBatchName)
            mdac.SetSQLCommandParameterValue("@currentBatchName", currentBatchName)
            mdac.SetSQLCommandParameterValue("@settingGroup", settingGroup)

            If TransactionConnection IsNot Nothing Then
                mdac.ExecuteUpdateCommand(SQL, TransactionConnection, TransactionObject)
            Else
                mdac.ExecuteUpdateCommand(SQL, Nothing, Nothing)
            End If
            mdac.Dispose()

        Catch errex As Exception
            Throw errex
        End Try
    End Sub
    ''' <summary>
    ''' Removes only the row whose SettingID equals the object's. Save calls this for items in the
    ''' Removed state that have a nonzero ID.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_ConfigSetting, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim mstr_SQL As String = "Delete From ConfigSettings Where SettingID = " & obj.SettingID.ToString

            Dim dac As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                dac.ExecuteDeleteCommand(mstr_SQL, TransactionConnection, TransactionObject)
            Else
                dac.ExecuteDeleteCommand(mstr_SQL, Nothing, Nothing)
            End If
            dac.Dispose()
        Catch errex As Exception
            Throw errex
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row matching the manager's current group, batch and sub-batch rather than a
    ''' single object, so those three properties must describe the range to clear.
    ''' </summary>
    Public Sub Delete(Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim obj As New WC_ConfigSetting
            ' The group is turned into its name with GetSettingGroupNameAsString so that it
            ' compares against the group text Insert stores.
            Dim mstr_SQL As String = "Delete From ConfigSettings Where SettingGroup = " & WC_Data.GetStringSQLValue(Me.GetSettingGroupNameAsString(Me.SettingGroup)) & " and SettingBatch = " & WC_Data.GetStringSQLValue(Me.SettingBatch) & " and SettingSubBatch = " & WC_Data.GetStringSQLValue(Me.SettingSubBatch)
            Dim dac As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                dac.ExecuteDeleteCommand(mstr_SQL, TransactionConnection, TransactionObject)
            Else
                dac.ExecuteDeleteCommand(mstr_SQL, Nothing, Nothing)
            End If
            dac.Dispose()
        Catch errex As Exception
            Throw errex
        End Try
    End Sub

#End Region

#Region "        Custom"

    ''' <summary>
    ''' Saves a list that must cover one group, batch and sub-batch. An empty list returns at once
    ''' without opening a connection.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_ConfigSetting))

        If objCollection.Count > 0 Then
            Dim dac As WC_Data = InitializeDataAccessLayer()
            ' The connection is opened explicitly because BeginTransaction needs an open
            ' connection. Every Insert, Update and Delete below then runs on this connection and
            ' transaction.
            dac.Connection.Open()

            Dim objSQLTransaction As SqlTransaction
            objSQLTransaction = dac.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
            Try

#Region " don't allow the save method to be used on a collection with many range"

                ' Holds the previous item's range so each item can be compared with the one before
                ' it, case-insensitively and ignoring surrounding spaces.
                Dim SettingGroup As String = ""
                Dim SettingBatch As String = ""
                Dim SettingSubBatch As String = ""
                Dim CompareInitialized As Boolean = False
                Dim objectRangeValid As Boolean = True

                For Each obj As WC_ConfigSetting In objCollection
                    ' The first item only seeds the comparison. Example: (A, X, "") then (a, x ,
                    ' "") passes, but a third item (A, Y, "") stops the loop.
                    If CompareInitialized Then
                        If obj.SettingGroup.ToString.ToLower.Trim <> SettingGroup.ToLower.Trim Then
                            objectRangeValid = False
                            Exit For
                        End If
                        If obj.SettingBatch.ToString.ToLower.Trim <> SettingBatch.ToLower.Trim Then
                            objectRangeValid = False
                            Exit For
                        End If
                        If obj.SettingSubBatch.ToString.ToLower.Trim <> SettingSubBatch.ToLower.Trim Then
                            objectRangeValid = False
                            Exit For
                        End If
                    End If
                    ' These are assigned only after an item passes, so on a mismatch the error
                    ' message reports the range of the items that matched, not the offending one.
                    SettingGroup = obj.SettingGroup.ToString
                    SettingBatch = obj.SettingBatch
                    SettingSubBatch = obj.SettingSubBatch
                    CompareInitialized = True
                Next

                ' Throwing inside the Try sends control to the Catch, so the check's exception
                ' goes to RollBackTransaction before any row is written.
                If objectRangeValid = False Then
                    Throw New Exception("Save may only be called for a group of settings with the same SettingGroup(" & SettingGroup & "), SettingBatch(" & SettingBatch & ") and SettingSubBatch(" & SettingSubBatch & ")")
                End If
#End Region

                For Each obj As WC_ConfigSetting In objCollection
                    ' Any item with SettingID 0 is treated as Added whatever its previous state,
                    ' so even one marked Removed or Modified is inserted.
                    If obj.SettingID = 0 Then
                        obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                    End If
                    ' Items in any state other than Added, Modified or Removed, such as Unchanged,
                    ' fall through with no statement run.
                    Select Case obj.ObjectCollectionState
                        Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                            Me.Insert(obj, dac.Connection, objSQLTransaction)
                        Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                            Me.Update(obj, dac.Connection, objSQLTransaction)
                        Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                            Me.Delete(obj, dac.Connection, objSQLTransaction)
                    End Select
                Next

                ' The commit comes before the states are reset. If any statement fails, the items
                ' keep their states and IDs are only partly assigned, so the list can be inspected
                ' or retried.
                objSQLTransaction.Commit()

                ' Marking all items Unchanged keeps a second Save of the same list from repeating
                ' its statements. Inserted items now carry nonzero IDs, so they are not forced
                ' back to Added.
                For Each obj As WC_ConfigSetting In objCollection
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
                Next

                ' SaveConfigXML receives the list after the commit. An exception it throws is
                ' still caught by the Catch below.
                SaveConfigXML(objCollection)

            Catch errex As Exception
                ' Every failure in the Try, including the range check, reaches
                ' WC_SQLTransaction.RollBackTransaction along with the exception.
                WC_SQLTransaction.RollBackTransaction(objSQLTransaction, errex)
            Finally
                ' The data access object is disposed on both the success path and the failure
                ' path.
                dac.Dispose()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Sets the manager's SettingGroup from a group name and then saves. Save validates against
    ''' each item's own group, so the property set here serves later calls that read it, such as the
    ''' parameterless Delete.
    ''' </summary>
    Public Sub GatewaySave(ByVal objCollection As List(Of WC_ConfigSetting), ByVal strSettingGroup As String)
        Me.SettingGroup = GetConfigSettingGroupFromString(strSettingGroup)
        Me.Save(objCollection)
    End Sub

#End Region

#Region "        Mapping Functionality"

    ''' <summary>
    ''' Fills only the fields whose columns the reader contains, leaving the rest of the object as
    ''' it was, and does not map SettingSubGroup. The group column is read as a name and converted
    ''' with GetConfigSettingGroupFromString.
    ''' </summary>
    Public Sub MapDataReaderToObject_SettingValuesFromDatabase(ByVal DataReader As SqlDataReader, ByVal obj As WC_ConfigSetting)
        If WC_Data.DataReaderHasColumn("SettingGroup", DataReader) = True Then
            obj.SettingGroup = Me.GetConfigSettingGroupFromString(CStr(WC_Data.GetDataReaderItemValue("SettingGroup", DataReader)))
        End If

        If WC_Data.DataReaderHasColumn("SettingID", DataReader) = True Then
            obj.SettingID = CInt(WC_Data.GetDataReaderItemValue("SettingID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("SettingName", DataReader) = True Then
            obj.SettingName = CStr(WC_Data.GetDataReaderItemValue("SettingName", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("SettingValue", DataReader) = True Then
            obj.SettingValue = CStr(WC_Data.GetDataReaderItemValue("SettingValue", DataReader))
        End If
        ' This must come after the SettingValue mapping. A non-blank SettingValue_Large replaces
        ' the short value, undoing the split that Insert and Update made.
        If WC_Data.DataReaderHasColumn("SettingValue_Large", DataReader) = True AndAlso CStr(WC_Data.GetDataReaderItemValue("SettingValue_Large", DataReader)).Trim <> "" Then
            obj.SettingValue = CStr(WC_Data.GetDataReaderItemValue("SettingValue_Large", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("SettingBatch", DataReader) = True Then
            obj.SettingBatch = CStr(WC_Data.GetDataReaderItemValue("SettingBatch", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("SettingSubBatch", DataReader) = True Then
            obj.SettingSubBatch = CStr(WC_Data.GetDataReaderItemValue("SettingSubBatch", DataReader))
        End If
    End Sub

    ''' <summary>
    ''' Maps a row that includes SettingSubGroup. Again, absent columns leave their fields
    ''' unchanged.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_ConfigSetting)
        If WC_Data.DataReaderHasColumn("SettingID", DataReader) = True Then
            obj.SettingID = CInt(WC_Data.GetDataReaderItemValue("SettingID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("SettingGroup", DataReader) = True Then
            ' Unlike the other mapper, this one expects the group column to hold numeric text. "5"
            ' becomes enum value 5, while a group name would fail the CInt conversion and throw.
            obj.SettingGroup = CType(CInt(CStr(WC_Data.GetDataReaderItemValue("SettingGroup", DataReader))), WC_ConfigSetting.SettingGroupEnum)
        End If
        If WC_Data.DataReaderHasColumn("SettingName", DataReader) = True Then
            obj.SettingName = CStr(WC_Data.GetDataReaderItemValue("SettingName", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("SettingValue", DataReader) = True Then
            obj.SettingValue = CStr(WC_Data.GetDataReaderItemValue("SettingValue", DataReader))
        End If
        ' As in the other mapper, a non-blank SettingValue_Large overrides SettingValue, so this
        ' check has to stay after the SettingValue assignment.
        If WC_Data.DataReaderHasColumn("SettingValue_Large", DataReader) = True AndAlso CStr(WC_Data.GetDataReaderItemValue("SettingValue_Large", DataReader)).Trim <> "" Then
            obj.SettingValue = CStr(WC_Data.GetDataReaderItemValue("SettingValue_Large", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("SettingBatch", DataReader) = True Then
            obj.SettingBatch = CStr(WC_Data.GetDataReaderItemValue("SettingBatch", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("SettingSubBatch", DataReader) = True Then
            obj.SettingSubBatch = CStr(WC_Data.GetDataReaderItemValue("SettingSubBatch", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("SettingSubGroup", DataReader) = True Then
            obj.SettingSubGroup = CStr(WC_Data.GetDataReaderItemValue("SettingSubGroup", DataReader))
        End If
    End Sub

    ''' <summary>
    ''' Returns the type, imported from WC_ConfigSetting, that has the same name as the given group;
    ''' for example, LoginSettings yields GetType(LoginSettings). A group value not listed in the
    ''' Select Case, such as the field default of 0 unless it equals a listed member, returns
    ''' Nothing, so callers must check for Nothing before using the result.
    ''' </summary>
    Public Function GetSettingNameEnumTypeFromSettingGroupEnum(ByVal ConfigSettingGroup As WC_ConfigSetting.SettingGroupEnum) As Type
        Dim returnType As Type = Nothing

        Select Case ConfigSettingGroup
            Case SettingGroupEnum.SMBMobileWebAppSettings
                returnType = GetType(SMBMobileWebAppSettings)
            Case SettingGroupEnum.ConversionSettings
                returnType = GetType(ConversionSettings)
            Case SettingGroupEnum.JobBankSettings
                returnType = GetType(JobBankSettings)
            Case SettingGroupEnum.ListingSearchSettings
                returnType = GetType(ListingSearchSettings)
            Case SettingGroupEnum.ListingCategoriesSettings
                returnType = GetType(ListingCategoriesSettings)
            Case SettingGroupEnum.ListingDetailsSettings
                returnType = GetType(ListingDetailsSettings)
            Case SettingGroupEnum.ListingResultsSettings
                returnType = GetType(ListingResultsSettings)
            Case SettingGroupEnum.LoginSettings
                returnType = GetType(LoginSettings)
            Case SettingGroupEnum.MobileWebAppSettings
                returnType = GetType(MobileWebAppSettings)
            Case SettingGroupEnum.ReferralReportingSettings
                returnType = GetType(ReferralReportingSettings)
            Case SettingGroupEnum.EventRegistrationSettings
                returnType = GetType(EventRegistrationSettings)
            Case SettingGroupEnum.CapWizIntegrationSettings
                returnType = GetType(CapWizIntegrationSettings)
            Case SettingGroupEnum.WebsiteConfigurationSettings
                returnType = GetType(WebsiteConfigurationSettings)
            Case SettingGroupEnum.WebsiteThemeSettings
                returnType = GetType(WebsiteThemeSettings)
            Case SettingGroupEnum.MembershipSettings
                returnType = GetType(MembershipSettings)
            Case SettingGroupEnum.BenefitSettings
                returnType = GetType(BenefitSettings)
            Case SettingGroupEnum.iPadSettings
                returnType = GetType(iPadSettings)
            Case SettingGroupEnum.WebClientSettings
                returnType = GetType(WebClientSettings)
            Case SettingGroupEnum.EmailSettings
                returnType = GetType(EmailSettings)
            Case SettingGroupEnum.MobileWebsiteSettings
                returnType = GetType(MobileWebsiteSettings)
            Case SettingGroupEnum.PortalSettings
                returnType = GetType(PortalSettings)
            Case SettingGroupEnum.SmartClientSettings
                returnType = GetType(SmartClientSettings)
            Case SettingGroupEnum.PayPalExpressSettings
                returnType = GetType(PayPalExpressSettings)
            Case SettingGroupEnum.CVENTSettings
                returnType = GetType(CVENTSettings)
            Case SettingGroupEnum.EventListSettings
                returnType = GetType(EventListSettings)
            Case SettingGroupEnum.ProfileUpdateFormSettings
                returnType = GetType(ProfileUpdateFormSettings)
            Case SettingGroupEnum.BigcommerceSettings
                returnType = GetType(BigcommerceSettings)
            Case SettingGroupEnum.AutomaticReceiptsSettings
                returnType = GetType(AutomaticReceiptsSettings)
            Case SettingGroupEnum.ProfilePortalSettings
                returnType = GetType(ProfilePortalSettings)
            Case SettingGroupEnum.CivicDataSettings
                returnType = GetType(CivicDataSettings)
            Case SettingGroupEnum.CopyMeSettings
                returnType = GetType(CopyMeSettings)
            Case SettingGroupEnum.BoardEffectSettings
                returnType = GetType(BoardEffectSettings)
        End Select

        Return returnType
    End Function

#End Region


End Class
