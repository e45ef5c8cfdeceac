' Reads and writes rows of the Users table and turns them into WC_User objects, lists, pick lists
' and DataTables, and checks logons against them. Insert and Update check a user against other
' Users rows and against its Profile row, gather every problem into one exception, then write SQL
' text built from the object. Both take an optional connection and transaction, so the Save
' overloads can run a whole batch inside one transaction. After each write, the user values held
' by the application instance are refreshed when they belong to the same user, and the linked
' profile is pushed through the utility class with a notification. Read methods share
' MapDataReaderToObject, and the logon methods return a user, a token-bearing result, or the
' default unauthenticated object.
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports WelviNo
Imports System.Collections.Specialized


''' <summary>
''' ConnectionString and InitializeDataAccessLayer come from WC_DataManagerBase. Instance methods
''' that call InitializeDataAccessLayer use this manager's connection string. Methods that build
''' WC_Data directly, and all Shared methods, never read the ConnectionString property.
''' </summary>
Public Class WC_UserManager
  Inherits WC_DataManagerBase
	''' <summary>
	''' Lifetime in minutes passed to the logon manager for tokens made by GetUserAuthenticated and
	''' GetNewTokenFromOldToken; the default of 1440 is 24 hours.
	''' </summary>
	Private mint_UserAuthenticatedTokenExpirationMinutes As Integer = 1440
	''' <summary>
	''' Backing table for UsersTable and UsersView. The setter swaps the instance, so a DataView
	''' taken earlier still points at the old table.
	''' </summary>
	Private mobj_Users As New DataTable("Users")
	Private mobj_UsersNameValueCollection As New NameValueCollection
	''' <summary>
	''' Backing list returned by UsersCollection; the setter replaces the instance and does not copy
	''' items into it.
	''' </summary>
	Private mcol_UsersCollection As New ObservableCollection(Of WC_User)

	''' <summary>
	''' Read on each token request, so a new value affects only tokens issued after the change.
	''' </summary>
	Public Property UserAuthenticatedTokenExpirationMinutes() As Integer
		Get
			Return mint_UserAuthenticatedTokenExpirationMinutes
		End Get
		Set(value As Integer)
			mint_UserAuthenticatedTokenExpirationMinutes = value
		End Set
	End Property

	''' <summary>
	''' Checks obj, inserts it, stores the value returned by ExecuteInsertCommand in obj.UserNum,
	''' then syncs the linked profile. Pass the caller's connection and transaction to make the
	''' duplicate checks and the insert part of a larger batch; with both left Nothing, each command
	''' runs on its own.
	''' </summary>
	Public Sub Insert(obj As WC_User, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
		' Scratch flag reused by each check below; it is set back to False between checks so an
		' earlier failure does not trigger a later message.
		Dim Err As Boolean = False
		Dim DataLayer As WC_Data = InitializeDataAccessLayer()
		'Object Validation to be completed before saving.
		Dim strValidation As String = ""

		' Each failed rule appends two line breaks and a message; strValidation still empty at the
		' end means the user passed every check.
		If obj.UserName = "" Then
			strValidation = strValidation & vbCrLf & vbCrLf & "Username cannot be blank."

		End If

		' Duplicate check: any other row with the same Username whose UserNum differs. Excluding
		' obj.UserNum lets one query serve a new user (UserNum 0 matches no row) and an existing
		' one, which must not clash with itself. The scalar is cast with CInt, so any returned key
		' above zero counts as a clash.
		If CInt(DataLayer.ExecuteScalarCommand("Select UserNum From Users Where Username = " & WC_Data.GetStringSQLValue(obj.UserName) & " AND Users.UserNum <> " & WC_Data.GetStringSQLValue(obj.UserNum), WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject)) > 0 Then
			Err = True
		End If
		If Err Then
			strValidation = strValidation & vbCrLf & vbCrLf & "A user with the username " & obj.UserName & " already exists.  Please use a different Username."
		End If

		If obj.Pass = "" Then
			strValidation = strValidation & vbCrLf & vbCrLf & "Password cannot be blank."
		End If

		If obj.Email = "" Then
			strValidation = strValidation & vbCrLf & vbCrLf & "Email cannot be blank."
		End If
		Err = False


		If CInt(DataLayer.ExecuteScalarCommand("Select UserNum From Users Where LOWER(Email) = '" & Replace(obj.Email.ToLower, "'", "''") & "' AND Users.UserNum <> " & WC_Data.GetStringSQLValue(obj.UserNum), WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject)) > 0 Then
			Err = True
		End If
		If Err Then
			strValidation = strValidation & vbCrLf & vbCrLf & "A user with the email address " & obj.Email & " already exists.  Please use a different email address."
		End If

		' ProfileId 0 means no profile was chosen. The profile-duplicate and email-match messages
		' below are held back in this case by their ProfileId <> 0 guards.
		If obj.ProfileId = 0 Then
			strValidation = strValidation & vbCrLf & vbCrLf & "Users must be associated with an active individual Profile."
		End If
		Err = False
		' Enforces one user per profile, again ignoring the row being saved.
		If CInt(DataLayer.ExecuteScalarCommand("Select UserNum From Users Where ProfileID = " & obj.ProfileId & " AND Users.UserNum <> " & WC_Data.GetStringSQLValue(obj.UserNum), WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject)) > 0 Then
			Err = True
		End If
		If Err And obj.ProfileId <> 0 Then
			strValidation = strValidation & vbCrLf & vbCrLf & "A user is already associated with ProfileID " & obj.ProfileId & ".  Please choose a different Profile for this user."
		End If
		Err = False
		'Check whether the Profile is an undocumented Individual contact meaning OrgInd = 0.
		Err = DataLayer.ExecuteScalarCommand("Select OrgInd From Profile Where ProfileID = " & obj.ProfileId & "", WC_Data.ExpectedType.BooleanType, TransactionConnection, TransactionObject)
		If Err = True Then
			strValidation = strValidation & vbCrLf & "Users may only be associated with Individual Profiles.  Please choose a different Profile for this user."
		End If
		Err = False
		Dim ProfileEmail As String
		ProfileEmail = DataLayer.ExecuteScalarCommand("Select Email From Profile Where ProfileID = " & obj.ProfileId, WC_Data.ExpectedType.StringType, TransactionConnection, TransactionObject).ToString
		If ProfileEmail.ToLower.Trim <> obj.Email.ToLower.Trim Then
			Err = True
		End If
		If Err And obj.ProfileId <> 0 And obj.Email <> "" Then
			strValidation = strValidation & vbCrLf & vbCrLf & "User email address and Profile email address must be the same."
		End If
		' Every validation query runs before anything is written, so throwing here means this call
		' has issued no INSERT.
		If strValidation <> "" Then
			Throw New Exception("Please correct the following issue(s):" & strValidation)
		End If
		' Both timestamps are set to the same current time on insert, replacing whatever the
		' caller supplied.
		obj.DateCreated = DateTime.Now.ToString
		obj.DateChanged = DateTime.Now.ToString
		Try
			' The INSERT column list and VALUES list must stay aligned one for one. Strings,
			' booleans and dates go through the WC_Data formatting helpers, while numeric fields
			' are appended with ToString. DateStarted and DateInactive use the date-only helper;
			' the two audit dates use the helper that keeps the time.
			Dim strSQL As String = "Insert Into Users(ProfileId, UserName, FullName, Pass, LevelCode, DateCreated, DateChanged, Email, Role, UserRoleID, Inactive, Rate, PELNOVELContact, DateStarted, DateInactive, ContactType, DepartmentID, SubDepartmentID, iPadUser, ShowPasswords)VALUES(" & obj.ProfileId.ToString & ", " & WC_Data.GetStringSQLValue(obj.UserName) & ", " & WC_Data.GetStringSQLValue(obj.FullName) & ", " & WC_Data.GetStringSQLValue(obj.Pass) & ", " & WC_Data.GetStringSQLValue(obj.LevelCode) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & WC_Data.GetStringSQLValue(obj.Email) & ", " & WC_Data.GetStringSQLValue(obj.Role) & ", " & obj.UserRoleID.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.Inactive) & ", " & obj.Rate.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.PELNOVELContact) & ", " & WC_Data.GetDateSQLValue(obj.DateStarted) & ", " & WC_Data.GetDateSQLValue(obj.DateInactive) & ", " & WC_Data.GetStringSQLValue(obj.ContactType) & ", " & obj.DepartmentID.ToString & ", " & obj.SubDepartmentID.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.iPadUser) & ", " & WC_Data.GetBooleanSQLValue(obj.ShowPasswords) & ")"
			If TransactionConnection IsNot Nothing Then
				obj.UserNum = DataLayer.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
			Else
				obj.UserNum = DataLayer.ExecuteInsertCommand(strSQL, Nothing, Nothing)
			End If

			DataLayer.Dispose()
			' If the user just saved is the one held by the application instance, its cached name,
			' number, level, password and role are refreshed to match what was written.
			If WC_ApplicationManager.ApplicationInstance.WC_UserNum = obj.UserNum Then
				WC_ApplicationManager.ApplicationInstance.WC_Username = obj.UserName
				WC_ApplicationManager.ApplicationInstance.WC_UserNum = obj.UserNum
				WC_ApplicationManager.ApplicationInstance.WC_LevelCode = obj.LevelCode
				WC_ApplicationManager.ApplicationInstance.WC_FullName = obj.FullName
				WC_ApplicationManager.ApplicationInstance.WC_Password = obj.Pass
				WC_ApplicationManager.ApplicationInstance.WC_UserRole = obj.Role
				WC_ApplicationManager.ApplicationInstance.WC_UserRoleID = obj.UserRoleID
			End If
		Catch ex As Exception
			Throw ex
		End Try

		'Update his corp key if he is in the corp site 
		Dim WelraNoUtility As New WC_WelraNoUtilities
		Dim ProfileManager As New WC_ProfileManager
		ProfileManager.ConnectionString = ConnectionString
		Dim ProfileObj As New WC_Profile
		ProfileObj = ProfileManager.GetProfileFromProfileID(obj.ProfileId)
		ProfileObj.UserName = obj.Email
		ProfileObj.Password = obj.Pass
		ProfileObj.Member = False
		ProfileObj.Email = obj.Email
		WelraNoUtility.UpdateCorpProfilesForSavedProfile(ProfileObj)
		WelraNoUtility.NotifyRMOfUserChange(ProfileObj, "added")

	End Sub

	''' <summary>
	''' Saves changes to an existing user keyed by obj.UserNum, refreshing DateChanged first.
	''' Validation runs only for active users; with Inactive True the row is written with no checks,
	''' so deactivating a user whose email is blank still succeeds.
	''' </summary>
	Public Sub Update(obj As WC_User, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)

		Dim Err As Boolean = False
		Dim DataLayer As WC_Data

		obj.DateChanged = DateTime.Now.ToString

		If obj.Inactive = False Then
			DataLayer = InitializeDataAccessLayer()
			'Object Validation to be completed before saving.
			Dim strValidation As String = ""

			If obj.UserName = "" Then
				strValidation = strValidation & vbCrLf & vbCrLf & "Username cannot be blank."

			End If

			' The validation queries here pass Nothing for connection and transaction, so they are
			' not given the caller's connection or transaction even when Update is called from
			' Save.
			If CInt(DataLayer.ExecuteScalarCommand("Select UserNum From Users Where Username = " & WC_Data.GetStringSQLValue(obj.UserName) & " AND Users.UserNum <> " & WC_Data.GetStringSQLValue(obj.UserNum), WC_Data.ExpectedType.NumberType, Nothing, Nothing)) > 0 Then
				Err = True
			End If
			If Err Then
				strValidation = strValidation & vbCrLf & vbCrLf & "A user with the username " & obj.UserName & " already exists.  Please use a different Username."
			End If

			' Unlike Insert, Update has no blank-password rule; the other rules mirror Insert's.
			If obj.Email = "" Then
				strValidation = strValidation & vbCrLf & vbCrLf & "Email cannot be blank."
			End If
			Err = False
			If CInt(DataLayer.ExecuteScalarCommand("Select UserNum From Users Where LOWER(Email) = '" & Replace(obj.Email.ToLower, "'", "''") & "' AND Users.UserNum <> " & WC_Data.GetStringSQLValue(obj.UserNum), WC_Data.ExpectedType.NumberType, Nothing, Nothing)) > 0 Then
				Err = True
			End If
			If Err Then
				strValidation = strValidation & vbCrLf & vbCrLf & "A user with the email address " & obj.Email & " already exists.  Please use a different email address."
			End If

			If obj.ProfileId = 0 Then
				strValidation = strValidation & vbCrLf & vbCrLf & "Users must be associated with an active individual Profile."
			End If
			Err = False
			If CInt(DataLayer.ExecuteScalarCommand("Select UserNum From Users Where ProfileID = " & obj.ProfileId & " AND Users.UserNum <> " & WC_Data.GetStringSQLValue(obj.UserNum), WC_Data.ExpectedType.NumberType, Nothing, Nothing)) > 0 Then
				Err = True
			End If
			If Err And obj.ProfileId <> 0 Then
				strValidation = strValidation & vbCrLf & vbCrLf & "A user is already associated with ProfileID " & obj.ProfileId & ".  Please choose a different Profile for this user."
			End If
			Err = False
			'Check whether the Profile is an undocumented Individual contact meaning OrgInd = 0.
			Err = DataLayer.ExecuteScalarCommand("Select OrgInd From Profile Where ProfileID = " & obj.ProfileId & "", WC_Data.ExpectedType.BooleanType, Nothing, Nothing)
			If Err = True Then
				strValidation = strValidation & vbCrLf & "Users may only be associated with Individual Profiles.  Please choose a different Profile for this user."
			End If
			Err = False
			Dim ProfileEmail As String = ""
			ProfileEmail = DataLayer.ExecuteScalarCommand("Select Email From Profile Where ProfileID = " & obj.ProfileId, WC_Data.ExpectedType.StringType, Nothing, Nothing).ToString
			If ProfileEmail.ToLower.Trim <> obj.Email.ToLower.Trim Then
				Err = True
			End If
			If Err And obj.ProfileId <> 0 And obj.Email <> "" Then
				strValidation = strValidation & vbCrLf & vbCrLf & "User email address and Profile email address must be the same."
			End If

			If strValidation <> "" Then
				Throw New Exception("Please correct the following issue(s):" & strValidation)
			End If
		End If

		Try
			' Rewrites every column, DateCreated included, from the object, so obj must still
			' carry its original creation date. The WHERE clause keys on UserNum; a UserNum with
			' no row updates nothing.
			Dim strSQL As String = "Update Users Set ProfileId = " & obj.ProfileId.ToString & ", UserName = " & WC_Data.GetStringSQLValue(obj.UserName) & ", FullName = " & WC_Data.GetStringSQLValue(obj.FullName) & ", Pass = " & WC_Data.GetStringSQLValue(obj.Pass) & ", LevelCode = " & WC_Data.GetStringSQLValue(obj.LevelCode) & ", DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", Email = " & WC_Data.GetStringSQLValue(obj.Email) & ", Role = " & WC_Data.GetStringSQLValue(obj.Role) & ", UserRoleID = " & obj.UserRoleID.ToString & ", Inactive = " & WC_Data.GetBooleanSQLValue(obj.Inactive) & ", Rate = " & obj.Rate.ToString & ", PELNOVELContact = " & WC_Data.GetBooleanSQLValue(obj.PELNOVELContact) & ", DateStarted = " & WC_Data.GetDateSQLValue(obj.DateStarted) & ", DateInactive = " & WC_Data.GetDateSQLValue(obj.DateInactive) & ", ContactType = " & WC_Data.GetStringSQLValue(obj.ContactType) & ", DepartmentID = " & obj.DepartmentID.ToString & ", SubDepartmentID = " & obj.SubDepartmentID.ToString & ", iPadUser =" & WC_Data.GetBooleanSQLValue(obj.iPadUser) & ", ShowPasswords=" & WC_Data.GetBooleanSQLValue(obj.ShowPasswords) & " Where UserNum = " & obj.UserNum.ToString
			' A data layer is taken here because the one used for validation is created only when
			' the user is active.
			DataLayer = InitializeDataAccessLayer()

			If TransactionConnection IsNot Nothing Then
				DataLayer.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
			Else
				DataLayer.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
			End If

			DataLayer.Dispose()

			If WC_ApplicationManager.ApplicationInstance.WC_UserNum = obj.UserNum Then
				WC_ApplicationManager.ApplicationInstance.WC_Username = obj.UserName
				WC_ApplicationManager.ApplicationInstance.WC_UserNum = obj.UserNum
				WC_ApplicationManager.ApplicationInstance.WC_LevelCode = obj.LevelCode
				WC_ApplicationManager.ApplicationInstance.WC_FullName = obj.FullName
				WC_ApplicationManager.ApplicationInstance.WC_Password = obj.Pass
				WC_ApplicationManager.ApplicationInstance.WC_UserRole = obj.Role
				WC_ApplicationManager.ApplicationInstance.WC_UserRoleID = obj.UserRoleID
			End If
		Catch ex As Exception
			Throw ex
		End Try

		'Update Corp Profiles if the user exists in corp
		If obj.ProfileId <> 0 Then
			' Profile sync is skipped when no profile is linked. An inactive user's profile is
			' also passed to MakeProfileFormerEmployee and announced as 'inactivated'; an active
			' one is announced as 'updated'.
			Dim WelraNoUtility As New WC_WelraNoUtilities

			Dim ProfileManager As New WC_ProfileManager
			ProfileManager.ConnectionString = ConnectionString
			ProfileManager.InitializeDataAccessLayer()
			Dim ProfileObj As New WC_Profile
			ProfileObj = ProfileManager.GetProfileFromProfileID(obj.ProfileId)
			ProfileObj.UserName = obj.Email
			ProfileObj.Password = obj.Pass
			ProfileObj.Member = False
			ProfileObj.Email = obj.Email
			WelraNoUtility.UpdateCorpProfilesForSavedProfile(ProfileObj)
			If obj.Inactive = True Then
				WelraNoUtility.MakeProfileFormerEmployee(ProfileObj)
				WelraNoUtility.NotifyRMOfUserChange(ProfileObj, "inactivated")
			Else
				WelraNoUtility.NotifyRMOfUserChange(ProfileObj, "updated")
			End If

		End If

	End Sub

	''' <summary>
	''' Deletes the row keyed by obj.UserNum; only UserNum is read, so the other fields need not be
	''' filled. No profile sync or notification happens.
	''' </summary>
	Public Sub Delete(obj As WC_User, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
		'Object Validation to be completed before saving.
		Try
			Dim strSQL As String = "Delete From Users Where UserNum = " & obj.UserNum.ToString
            Dim DataLayer As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                DataLayer.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                DataLayer.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
            End If
            DataLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Same delete as Delete but keyed by a bare UserNum, for callers without a WC_User object.
    ''' </summary>
    Public Sub DeleteUser(UserNum As Integer, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        'Object Validation to be completed before saving.
        Try
            Dim strSQL As String = "Delete From Users Where UserNum = " & UserNum.ToString
            Dim DataLayer As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                DataLayer.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                DataLayer.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
            End If
            DataLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes a batch in one ReadUncommitted transaction on a single data-layer connection. Each
    ''' object's ObjectCollectionState chooses Insert, Update or Delete, and each of those receives
    ''' this connection and transaction. On any exception, the transaction and exception are handed
    ''' to WC_SQLTransaction.RollBackTransaction; the data layer is disposed either way.
    ''' </summary>
    Public Sub Save(objCollection As ObservableCollection(Of WC_User))
		Dim DataLayer As New WC_Data("")
		DataLayer.Connection.Open()
		Dim TransactionObject As SqlTransaction = DataLayer.Connection.BeginTransaction(Data.IsolationLevel.ReadUncommitted)
		Try
			For Each obj As WC_User In objCollection
				' Before the state switch, every object with a profile has that profile synced and
				' an 'updated' notification sent, whatever its state. Insert and Update then sync
				' it again. These utility calls receive none of this batch's connection or
				' transaction.
				If obj.ProfileId <> 0 Then
					Dim WelraNoUtility As New WC_WelraNoUtilities


					'Update Corp Profiles if the user exists in corp
					Dim ProfileManager As New WC_ProfileManager
					ProfileManager.ConnectionString = ConnectionString
					ProfileManager.InitializeDataAccessLayer()
					Dim ProfileObj As New WC_Profile
					ProfileObj = ProfileManager.GetProfileFromProfileID(obj.ProfileId)
					ProfileObj.UserName = obj.Email
					ProfileObj.Password = obj.Pass
					ProfileObj.Member = False
					ProfileObj.Email = obj.Email
					WelraNoUtility.UpdateCorpProfilesForSavedProfile(ProfileObj)
					WelraNoUtility.NotifyRMOfUserChange(ProfileObj, "updated")
				End If
				' UserNum 0 means the object has no row yet, so it is forced to Added whatever
				' state it carried. For example, a new object marked Modified is inserted, not
				' updated.
				If obj.UserNum = 0 Then
					obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
				End If
				' States other than Added, Modified and Removed match no case and write nothing.
				Select Case obj.ObjectCollectionState
					Case = WC_DataStructureBase.WC_ObjectCollectionState.Added
						Insert(obj, DataLayer.Connection, TransactionObject)
					Case = WC_DataStructureBase.WC_ObjectCollectionState.Modified
						Update(obj, DataLayer.Connection, TransactionObject)
					Case = WC_DataStructureBase.WC_ObjectCollectionState.Removed
						Delete(obj, DataLayer.Connection, TransactionObject)
				End Select
			Next
			' Commit is reached only when every object succeeded; a validation exception from any
			' object skips the commit for the whole batch.
			TransactionObject.Commit()
		Catch ex As Exception
			WC_SQLTransaction.RollBackTransaction(TransactionObject, ex)
		Finally
			DataLayer.Dispose()
		End Try
	End Sub

	''' <summary>
	''' Wraps one user in a collection so it goes through the same transactional path as a batch.
	''' </summary>
	Public Sub Save(User As WC_User)
		Dim objCollection As New WC_ObservableCollection(Of WC_User) From {
		  User
		}
		Save(objCollection)
	End Sub

	''' <summary>
	''' Transactional save driven by DataRow.RowState: Unchanged rows are skipped, Added rows
	''' inserted, Modified rows updated and Deleted rows deleted. All of it runs in one
	''' ReadUncommitted transaction with the same rollback handling as the collection overload.
	''' </summary>
	Public Sub Save(Table As DataTable)
		Dim DataLayer As New WC_Data("")
		DataLayer.Connection.Open()
		Dim TransactionObject As SqlTransaction = DataLayer.Connection.BeginTransaction(Data.IsolationLevel.ReadUncommitted)
		Try
			For Each Row As DataRow In Table.Rows
				' A fresh WC_User is built for each row and filled from the row's Current values,
				' so the table is the only source of the saved data.
				Dim obj As New WC_User
				If Row.RowState = DataRowState.Unchanged Then
					Continue For
				End If
				' For a deleted row only UserNum is taken, since Delete reads nothing else.
				If Row.RowState = DataRowState.Deleted Then
					obj.UserNum = CType(WC_Data.GetDataRowItemValue("UserNum", Row, DataRowVersion.Current), Integer)
				Else
					obj.UserNum = CType(WC_Data.GetDataRowItemValue("UserNum", Row, DataRowVersion.Current), Integer)
					obj.ProfileId = CType(WC_Data.GetDataRowItemValue("ProfileId", Row, DataRowVersion.Current), Integer)
					obj.UserName = CType(WC_Data.GetDataRowItemValue("UserName", Row, DataRowVersion.Current), String)
					obj.FullName = CType(WC_Data.GetDataRowItemValue("FullName", Row, DataRowVersion.Current), String)
					obj.Pass = CType(WC_Data.GetDataRowItemValue("Pass", Row, DataRowVersion.Current), String)
					obj.LevelCode = CType(WC_Data.GetDataRowItemValue("LevelCode", Row, DataRowVersion.Current), String)
					obj.DateCreated = CType(WC_Data.GetDataRowItemValue("DateCreated", Row, DataRowVersion.Current), Date)
					obj.DateChanged = CType(WC_Data.GetDataRowItemValue("DateChanged", Row, DataRowVersion.Current), Date)
					obj.Email = CType(WC_Data.GetDataRowItemValue("Email", Row, DataRowVersion.Current), String)
					obj.Role = CType(WC_Data.GetDataRowItemValue("Role", Row, DataRowVersion.Current), String)
					obj.UserRoleID = CType(WC_Data.GetDataRowItemValue("UserRoleID", Row, DataRowVersion.Current), Integer)
					obj.Inactive = CType(WC_Data.GetDataRowItemValue("Inactive", Row, DataRowVersion.Current), Boolean)
					obj.Rate = CType(WC_Data.GetDataRowItemValue("Rate", Row, DataRowVersion.Current), Double)
					obj.PELNOVELContact = CType(WC_Data.GetDataRowItemValue("PELNOVELContact", Row, DataRowVersion.Current), Boolean)
					obj.DateStarted = CType(WC_Data.GetDataRowItemValue("DateStarted", Row, DataRowVersion.Current), Date)
					obj.DateInactive = CType(WC_Data.GetDataRowItemValue("DateInactive", Row, DataRowVersion.Current), Date)
					obj.ContactType = CType(WC_Data.GetDataRowItemValue("ContactType", Row, DataRowVersion.Current), String)
					obj.DepartmentID = CType(WC_Data.GetDataRowItemValue("DepartmentID", Row, DataRowVersion.Current), Integer)
					obj.SubDepartmentID = CType(WC_Data.GetDataRowItemValue("SubDepartmentID", Row, DataRowVersion.Current), Integer)
					' iPadUser and ShowPasswords are read only when the table has those columns;
					' every other column read above must exist in the table.
					If WC_Data.DataRowHasColumn("iPadUser", Row) = True Then
						obj.iPadUser = CType(WC_Data.GetDataRowItemValue("iPadUser", Row, DataRowVersion.Current), Boolean)
					End If
					If WC_Data.DataRowHasColumn("ShowPasswords", Row) = True Then
						obj.ShowPasswords = CType(WC_Data.GetDataRowItemValue("ShowPasswords", Row, DataRowVersion.Current), Boolean)
					End If
				End If
				Select Case (Row.RowState)
					Case = DataRowState.Added
						Insert(obj, DataLayer.Connection, TransactionObject)
						' The key produced by Insert is written back into the row, so the table
						' holds the database key of the new user.
						Row("UserNum") = obj.UserNum
					Case = DataRowState.Deleted
						Delete(obj, DataLayer.Connection, TransactionObject)
					Case = DataRowState.Modified
						Update(obj, DataLayer.Connection, TransactionObject)
				End Select
			Next
			TransactionObject.Commit()
		Catch ex As Exception
			WC_SQLTransaction.RollBackTransaction(TransactionObject, ex)
		Finally
			DataLayer.Dispose()
		End Try
	End Sub

	Public Property UsersTable() As DataTable
		Get
			Return mobj_Users
		End Get
		Set(ByVal Value As DataTable)
			mobj_Users = Value
		End Set
	End Property
	''' <summary>
	''' Returns the DefaultView of whatever table is current, so it follows a table swapped in
	''' through UsersTable.
	''' </summary>
	Public ReadOnly Property UsersView() As DataView
		Get
			Return mobj_Users.DefaultView
		End Get
	End Property
	Public Property UsersCollection() As ObservableCollection(Of WC_User)
		Get
			Return mcol_UsersCollection
		End Get
		Set(ByVal Value As ObservableCollection(Of WC_User))
			mcol_UsersCollection = Value
		End Set
	End Property

	''' <summary>
	''' Loads every user, ordered by Username, into the caller's table through a data adapter; Fill
	''' does not clear the table first.
	''' </summary>
	Public Sub FillUsers(ByRef Table As DataTable)
		Dim DataLayer As New WC_Data("")
		DataLayer = InitializeDataAccessLayer()
		Try
			Dim strSQL As String = "Select * From Users Order By Username ASC"
			DataLayer.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(Table)
		Catch ex As Exception
			Throw ex
		Finally
			DataLayer.Dispose()
		End Try
	End Sub

	''' <summary>
	''' Passes an unordered select of all users to FillDataTableAsync; unlike FillUsers there is no
	''' ORDER BY.
	''' </summary>
	Public Sub FillUsers_Async(ByVal Table As DataTable)
		Dim DataLayer As New WC_Data("")
		Try
			Dim strSQL As String = "Select * From Users"
			DataLayer.FillDataTableAsync(Table, strSQL, True)
		Catch ex As Exception
			Throw ex
		Finally
			DataLayer.Dispose()
		End Try
	End Sub

	''' <summary>
	''' Copies each known Users column onto obj only when the reader has it. This lets one mapper
	''' serve SELECT * queries, joined queries and narrow selects. Fields whose columns are absent
	''' keep whatever value obj already held. Each value goes through GetDataReaderItemValue before
	''' the CType.
	''' </summary>
	Public Shared Sub MapDataReaderToObject(DataReader As SqlDataReader, obj As WC_User)
		If WC_Data.DataReaderHasColumn("UserNum", DataReader) = True Then obj.UserNum = CType(WC_Data.GetDataReaderItemValue("UserNum", DataReader), Integer)
		If WC_Data.DataReaderHasColumn("ProfileId", DataReader) = True Then obj.ProfileId = CType(WC_Data.GetDataReaderItemValue("ProfileId", DataReader), Integer)
		If WC_Data.DataReaderHasColumn("UserName", DataReader) = True Then obj.UserName = CType(WC_Data.GetDataReaderItemValue("UserName", DataReader), String)
		If WC_Data.DataReaderHasColumn("FullName", DataReader) = True Then obj.FullName = CType(WC_Data.GetDataReaderItemValue("FullName", DataReader), String)
		If WC_Data.DataReaderHasColumn("Pass", DataReader) = True Then obj.Pass = CType(WC_Data.GetDataReaderItemValue("Pass", DataReader), String)
		If WC_Data.DataReaderHasColumn("LevelCode", DataReader) = True Then obj.LevelCode = CType(WC_Data.GetDataReaderItemValue("LevelCode", DataReader), String)
		If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then obj.DateCreated = CType(WC_Data.GetDataReaderItemValue("DateCreated", DataReader), Date)
		If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then obj.DateChanged = CType(WC_Data.GetDataReaderItemValue("DateChanged", DataReader), Date)
        If WC_Data.DataReaderHasColumn("Email", DataReader) = True Then
            obj.Email = CType(WC_Data.GetDataReaderItemValue("Email", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("Role", DataReader) = True Then obj.Role = CType(WC_Data.GetDataReaderItemValue("Role", DataReader), String)
		If WC_Data.DataReaderHasColumn("UserRoleID", DataReader) = True Then obj.UserRoleID = CType(WC_Data.GetDataReaderItemValue("UserRoleID", DataReader), Integer)
		If WC_Data.DataReaderHasColumn("Inactive", DataReader) = True Then obj.Inactive = CType(WC_Data.GetDataReaderItemValue("Inactive", DataReader), Boolean)
		If WC_Data.DataReaderHasColumn("Rate", DataReader) = True Then obj.Rate = CType(WC_Data.GetDataReaderItemValue("Rate", DataReader), Double)
		If WC_Data.DataReaderHasColumn("PELNOVELContact", DataReader) = True Then obj.PELNOVELContact = CType(WC_Data.GetDataReaderItemValue("PELNOVELContact", DataReader), Boolean)
		If WC_Data.DataReaderHasColumn("DateStarted", DataReader) = True Then obj.DateStarted = CType(WC_Data.GetDataReaderItemValue("DateStarted", DataReader), Date)
		If WC_Data.DataReaderHasColumn("DateInactive", DataReader) = True Then obj.DateInactive = CType(WC_Data.GetDataReaderItemValue("DateInactive", DataReader), Date)
		If WC_Data.DataReaderHasColumn("ContactType", DataReader) = True Then obj.ContactType = CType(WC_Data.GetDataReaderItemValue("ContactType", DataReader), String)
		If WC_Data.DataReaderHasColumn("DepartmentID", DataReader) = True Then obj.DepartmentID = CType(WC_Data.GetDataReaderItemValue("DepartmentID", DataReader), Integer)
		If WC_Data.DataReaderHasColumn("SubDepartmentID", DataReader) = True Then obj.SubDepartmentID = CType(WC_Data.GetDataReaderItemValue("SubDepartmentID", DataReader), Integer)
		If WC_Data.DataReaderHasColumn("iPadUser", DataReader) = True Then obj.iPadUser = CType(WC_Data.GetDataReaderItemValue("iPadUser", DataReader), Boolean)
		If WC_Data.DataReaderHasColumn("ShowPasswords", DataReader) = True Then obj.ShowPasswords = CType(WC_Data.GetDataReaderItemValue("ShowPasswords", DataReader), Boolean)
	End Sub

	''' <summary>
	''' Appends all users, unordered, to the given collection and keeps its existing items. Unlike
	''' the list methods, the loaded objects are not marked with
	''' SetCurrentObjectValuesAsObjectOriginalPropertyValues.
	''' </summary>
	Public Sub FillUsersCollection(Collection As ObservableCollection(Of WC_User))
		Dim DataLayer As New WC_Data("")
		Try
			Dim strSQL As String = "Select * From Users"
			DataLayer.OpenDataReader(strSQL, CommandType.Text, Nothing)
			While DataLayer.DataReader.Read
				Dim obj As New WC_User
				MapDataReaderToObject(DataLayer.DataReader, obj)
				Collection.Add(obj)
			End While
			DataLayer.CloseDataReader()
		Catch ex As Exception
			Throw ex
		Finally
			DataLayer.Dispose()
		End Try
	End Sub

	''' <summary>
	''' Builds a filtered user list: an optional 'All' entry with UserNum 0 first, then users
	''' matched by department and sub-department, ordered by Username. Only active users are
	''' included unless IncludeInactiveusers is True. Each loaded user has its current values
	''' recorded as its original values.
	''' </summary>
	Public Function FillUsersList(departments As String, subDepartments As String, IncludeAllUser As Boolean, IncludeInactiveusers As Boolean) As List(Of WC_User)
		Dim UserList As New List(Of WC_User)

		Dim DataLayer As New WC_Data("")
		Try
			If IncludeAllUser Then
				Dim User As New WC_User
				User.UserNum = 0
				User.UserName = "All"
				User.FullName = "All"
				UserList.Add(User)
			End If
			Dim strSQL As String = ""
			Dim strDeptAndSubDeptFilter As String = ""
			' When departments is non-blank, both strings are split on commas and each entry is
			' converted to Integer when added, so every entry in either string must be numeric or
			' the conversion throws.
			If departments.Trim <> "" Then
				Dim objWC_SubDepartmentManager As New WC_SubDepartmentManager
				Dim SubDepartmentsList As New List(Of WC_SubDepartment)
				Dim DepartmentIDList As New List(Of Integer)
				For Each strDepartmentID As String In CType(departments.Split(","c), Array)
					DepartmentIDList.Add(strDepartmentID.ToString.Trim)
				Next
				Dim SubDepartmentIDList As New List(Of Integer)
				For Each strSubDepartmentID As String In CType(subDepartments.Split(","c), Array)
					SubDepartmentIDList.Add(strSubDepartmentID.ToString.Trim)
				Next
				' Sub-departments for all listed departments are fetched once, then matched per
				' department in the loop below.
				SubDepartmentsList = objWC_SubDepartmentManager.GetSubDepartmentByDepartmentList(DepartmentIDList)
				' Each department becomes one OR group, restricted only to requested
				' sub-departments that belong to it. Example: departments '3,5' and subDepartments
				' '7', with 7 under department 3, gives ' And (( DepartmentID = 3 And
				' SubDepartmentID in (...)) Or ( DepartmentID = 5))'. Department 5 users are then
				' not restricted by sub-department.
				For Each DepartmentID As String In CType(departments.Split(","c), Array)
					Dim SubDepartmentListFiltered As New List(Of Integer)
					If strDeptAndSubDeptFilter = "" Then
						strDeptAndSubDeptFilter = " And (("
					Else
						strDeptAndSubDeptFilter = strDeptAndSubDeptFilter & ") Or ("
					End If
                    strDeptAndSubDeptFilter = strDeptAndSubDeptFilter & " DepartmentID = " & DepartmentID.ToString.Trim

                    For Each objSubDepartment As WC_SubDepartment In SubDepartmentsList
                        If CType(DepartmentID.ToString.Trim, Integer) = objSubDepartment.DepartmentID And SubDepartmentIDList.Contains(objSubDepartment.SubDepartmentID) Then
                            SubDepartmentListFiltered.Add(objSubDepartment.SubDepartmentID)
                        End If
                    Next
                    If SubDepartmentListFiltered.Count > 0 Then
                        strDeptAndSubDeptFilter = strDeptAndSubDeptFilter & " And SubDepartmentID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(SubDepartmentListFiltered, False) & ")"
                    End If
				Next
				' Closes the last group and the outer parenthesis opened in the first iteration.
				strDeptAndSubDeptFilter = strDeptAndSubDeptFilter & "))"

			End If
			If IncludeInactiveusers = False Then
				' The filter text starts with ' And', so both branches need a preceding condition;
				' '1=1' fills that role when inactive users are included.
				strSQL = "Select * From Users Where Inactive = 0 " & strDeptAndSubDeptFilter & " Order By Username ASC"
			Else
				strSQL = "Select * From Users Where 1=1 " & strDeptAndSubDeptFilter & " Order By Username ASC"
			End If
			DataLayer.OpenDataReader(strSQL, CommandType.Text, Nothing)
			While DataLayer.DataReader.Read
				Dim obj As New WC_User
				MapDataReaderToObject(DataLayer.DataReader, obj)
				obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
				UserList.Add(obj)
			End While
			DataLayer.CloseDataReader()
		Catch ex As Exception
			Throw ex
		Finally
			DataLayer.Dispose()
		End Try
		Return UserList
	End Function

	''' <summary>
	''' Appends users ordered by Username to the collection. When IncludeBlankUser is True they are
	''' preceded by an entry with UserNum 0 and BlankUserText as both UserName and FullName.
	''' </summary>
	Public Sub FillUsersCollection(Collection As ObservableCollection(Of WC_User), IncludeBlankUser As Boolean, IncludeInactiveusers As Boolean, Optional ByVal BlankUserText As String = "")
		Dim DataLayer As WC_Data
		Try
			Dim strSQL As String = ""
			If IncludeInactiveusers = False Then
				strSQL = "Select * From Users Where Inactive = 0 Order By Username ASC"
			Else
				strSQL = "Select * From Users Order By Username ASC"
			End If
			If IncludeBlankUser Then
				Dim User As New WC_User
				User.UserNum = 0
				User.UserName = BlankUserText
				User.FullName = BlankUserText
				Collection.Add(User)
			End If
			DataLayer = New WC_Data("")
			DataLayer.OpenDataReader(strSQL, CommandType.Text, Nothing)
			While DataLayer.DataReader.Read
				Dim obj As New WC_User
				MapDataReaderToObject(DataLayer.DataReader, obj)
				Collection.Add(obj)
			End While
			DataLayer.CloseDataReader()
			DataLayer.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	''' <summary>
	''' Same 'All' entry and active filter as FillUsersList, but departments and sub-departments
	''' become two independent IN lists joined by And. For example, '3,5' and '7' gives ' And
	''' DepartmentID in (3,5)  And SubDepartmentID in (7)', so a department-5 user matches only if
	''' its sub-department is 7. Sub-departments are ignored when departments is blank.
	''' </summary>
	Public Sub FillUsersCollection(collection As ObservableCollection(Of WC_User), departments As String, subDepartments As String, IncludeAllUser As Boolean, IncludeInactiveusers As Boolean)
		Try
			If IncludeAllUser = True Then
				Dim obj As New WC_User
				obj.UserNum = 0
				obj.UserName = "All"
				obj.FullName = "All"
				collection.Add(obj)
			End If
			Dim strDeptAndSubDeptFilter As String = ""
			If departments.Trim <> "" Then
				' CInt on each trimmed entry rewrites it as plain integer text, so ' 03' becomes
				' '3'. Anything non-numeric throws before the query is built.
				strDeptAndSubDeptFilter = " And DepartmentID in (" & String.Join(",", departments.Split(","c).Select(Function(Item) CInt(Item.Trim).ToString)) & ") "
				If subDepartments.Trim <> "" Then
					strDeptAndSubDeptFilter = strDeptAndSubDeptFilter & " And SubDepartmentID in (" & String.Join(",", subDepartments.Split(","c).Select(Function(Item) CInt(Item.Trim).ToString)) & ")"
				End If
			End If

			Dim strSQL As String = ""
			If IncludeInactiveusers = False Then
				strSQL = "Select * From Users Where Inactive = 0 " & strDeptAndSubDeptFilter & " Order By Username ASC"
			Else
				strSQL = "Select * From Users Where 1=1 " & strDeptAndSubDeptFilter & " Order By Username ASC"
			End If
			Dim DataLayer As New WC_Data("")
			DataLayer.OpenDataReader(strSQL, CommandType.Text, Nothing)
			' Columns are read by name and cast directly, not through MapDataReaderToObject. Every
			' listed column must therefore be present, and iPadUser and ShowPasswords keep the
			' values a new WC_User starts with.
			While DataLayer.DataReader.Read
				Dim obj As New WC_User
				obj.UserNum = CType(DataLayer.DataReader("UserNum"), Integer)
				obj.ProfileId = CType(DataLayer.DataReader("ProfileId"), Integer)
				obj.UserName = CType(DataLayer.DataReader("UserName"), String)
				obj.FullName = CType(DataLayer.DataReader("FullName"), String)
				obj.Pass = CType(DataLayer.DataReader("Pass"), String)
				obj.LevelCode = CType(DataLayer.DataReader("LevelCode"), String)
				obj.DateCreated = CType(DataLayer.DataReader("DateCreated"), Date)
				obj.DateChanged = CType(DataLayer.DataReader("DateChanged"), Date)
				obj.Email = CType(DataLayer.DataReader("Email"), String)
				obj.Role = CType(DataLayer.DataReader("Role"), String)
				obj.UserRoleID = CType(DataLayer.DataReader("UserRoleID"), Integer)
				obj.Inactive = CType(DataLayer.DataReader("Inactive"), Boolean)
				obj.Rate = CType(DataLayer.DataReader("Rate"), Double)
				obj.PELNOVELContact = CType(DataLayer.DataReader("PELNOVELContact"), Boolean)
				obj.DateStarted = CType(DataLayer.DataReader("DateStarted"), Date)
				obj.DateInactive = CType(DataLayer.DataReader("DateInactive"), Date)
				obj.ContactType = CType(DataLayer.DataReader("ContactType"), String)
				obj.DepartmentID = CType(DataLayer.DataReader("DepartmentID"), Integer)
				obj.SubDepartmentID = CType(DataLayer.DataReader("SubDepartmentID"), Integer)
				collection.Add(obj)
			End While
			DataLayer.CloseDataReader()
			DataLayer.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
	End Sub
	''' <summary>
	''' Fills a new Users row with starting values: UserNum 0, empty strings, zero ids, both audit
	''' dates set to now, and 1/1/1900 for DateStarted and DateInactive. iPadUser and ShowPasswords
	''' are not set here.
	''' </summary>
	Public Sub SetDefaultRowValues(Row As DataRow)
		Row("UserNum") = 0
		Row("ProfileId") = 0
		Row("UserName") = ""
		Row("FullName") = ""
		Row("Pass") = ""
		Row("LevelCode") = ""
		Row("DateCreated") = DateTime.Now.ToString
		Row("DateChanged") = DateTime.Now.ToString
		Row("Email") = ""
		Row("Role") = ""
		Row("UserRoleID") = 0
		Row("Inactive") = False
		Row("Rate") = 0
		Row("PELNOVELContact") = False
		Row("DateStarted") = #1/1/1900#
		Row("DateInactive") = #1/1/1900#
		Row("ContactType") = ""
		Row("DepartmentID") = 0
		Row("SubDepartmentID") = 0
	End Sub

	''' <summary>
	''' Returns the users whose UserNum is in the list, in the order the database returns them;
	''' WC_ListHelper turns the list into the IN clause text. Each result is marked with its current
	''' values as originals.
	''' </summary>
	Public Function GetUsersList(UserNums As List(Of Integer)) As List(Of WC_User)
		Dim Users As New List(Of WC_User)
		Dim DataLayer As New WC_Data("")
		Try
			Dim strSQL As String = "Select * From Users Where UserNum in (" & WC_ListHelper.ConvertListToCommaSeperatedString(UserNums, False) & ")"
			DataLayer.OpenDataReader(strSQL, CommandType.Text, Nothing)
			While DataLayer.DataReader.Read
				Dim obj As New WC_User
				MapDataReaderToObject(DataLayer.DataReader, obj)
				obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
				Users.Add(obj)
			End While
			DataLayer.CloseDataReader()
		Catch ex As Exception
			Throw ex
		Finally
			DataLayer.Dispose()
		End Try
		Return Users
	End Function

	''' <summary>
	''' Active users ordered by UserName, preceded by a 'None' entry with UserNum 0.
	''' </summary>
	Public Function GetActiveUsersWithNoneRecord() As List(Of WC_User)
		Dim Users As New List(Of WC_User)
		Dim DataLayer As New WC_Data("")
		Try
			Dim objU As New WC_User
			objU.UserName = "None"
			objU.UserNum = 0
			Users.Add(objU)
			Dim strSQL As String = "Select * From Users Where Inactive = 0 order by UserName "
			DataLayer.OpenDataReader(strSQL, CommandType.Text, Nothing)
			While DataLayer.DataReader.Read
				Dim obj As New WC_User
				MapDataReaderToObject(DataLayer.DataReader, obj)
				obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
				Users.Add(obj)
			End While
			DataLayer.CloseDataReader()
		Catch ex As Exception
			Throw ex
		Finally
			DataLayer.Dispose()
		End Try
		Return Users
	End Function
	''' <summary>
	''' All users, inactive ones included, read WITH(NOLOCK) so the query does not wait on other
	''' transactions' locks and may see uncommitted rows.
	''' </summary>
	Public Function GetUsersList() As List(Of WC_User)
		Dim Users As New List(Of WC_User)
		Dim DataLayer As New WC_Data("")
		Try
			Dim strSQL As String = "Select * From Users WITH(NOLOCK)"
			DataLayer.OpenDataReader(strSQL, CommandType.Text, Nothing)
			While DataLayer.DataReader.Read
				Dim obj As New WC_User
				MapDataReaderToObject(DataLayer.DataReader, obj)
				obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
				Users.Add(obj)
			End While
			DataLayer.CloseDataReader()
		Catch ex As Exception
			Throw ex
		Finally
			DataLayer.Dispose()
		End Try
		Return Users
	End Function

	''' <summary>
	''' Returns one active user whose role name contains 'Admin', found through the UserRoles join.
	''' TOP 1 has no ORDER BY, so the database decides which match comes back. With no match, the
	''' new empty WC_User is returned.
	''' </summary>
	Public Function GetFirstActiveAdminUser() As WC_User
		Dim User As New WC_User
		Dim DataLayer As WC_Data = InitializeDataAccessLayer()
		Dim strSQL As String = "SELECT TOP 1 * FROM Users WITH(NOLOCK) INNER JOIN UserRoles WITH(NOLOCK) ON Users.UserRoleID = UserRoles.RoleID WHERE UserRoles.Role LIKE '%Admin%' AND Users.Inactive = 0"
		Try
			DataLayer.OpenDataReader(strSQL, CommandType.Text, Nothing)
			While DataLayer.DataReader.Read
				MapDataReaderToObject(DataLayer.DataReader, User)
				User.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
			End While
			DataLayer.CloseDataReader()
		Catch ex As Exception
			Throw ex
		Finally
			DataLayer.Dispose()
		End Try
		Return User
	End Function
	''' <summary>
	''' Same as GetFirstActiveAdminUser without the role filter.
	''' </summary>
	Public Function GetFirstActiveUser() As WC_User
		Dim User As New WC_User
		Dim DataLayer As WC_Data = InitializeDataAccessLayer()
		Dim strSQL As String = "SELECT TOP 1 * FROM Users WITH(NOLOCK) Where Users.Inactive = 0"
		Try
			DataLayer.OpenDataReader(strSQL, CommandType.Text, Nothing)
			While DataLayer.DataReader.Read
				MapDataReaderToObject(DataLayer.DataReader, User)
				User.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
			End While
			DataLayer.CloseDataReader()
		Catch ex As Exception
			Throw ex
		Finally
			DataLayer.Dispose()
		End Try
		Return User
	End Function

	''' <summary>
	''' Shared lookup of a user's ProfileId: rows are mapped into a list and the last one's
	''' ProfileId wins, giving 0 when the UserNum has no row.
	''' </summary>
	Public Shared Function GetProfileIDforUser(UserNum As Integer) As Integer
		Dim ProfileID As Integer = 0
		Dim UserList As New List(Of WC_User)
		Dim DataLayer As New WC_Data("")
		Try
			Dim strSQL As String = "Select * From Users Where UserNum = " & UserNum & ""
			DataLayer.OpenDataReader(strSQL, CommandType.Text, Nothing)
			While DataLayer.DataReader.Read
				Dim obj As New WC_User
				MapDataReaderToObject(DataLayer.DataReader, obj)
				obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
				UserList.Add(obj)
			End While

			For Each User As WC_User In UserList
				ProfileID = User.ProfileId
			Next
			DataLayer.CloseDataReader()
		Catch ex As Exception
			Throw ex
		Finally
			DataLayer.Dispose()
		End Try
		Return ProfileID
	End Function

	''' <summary>
	''' Builds ID and description pairs from FullName, UserNum and Inactive, read by ordinals 0, 1
	''' and 2 to match the SELECT list, so that order must not change. When inactive users are
	''' included they get ' (inactive)' appended and sort after active ones, because Inactive ASC
	''' puts 0 first.
	''' </summary>
	Public Function GetUsersPickList(Optional ByVal IncludeAllUser As Boolean = True, Optional ByVal IncludeInactiveUsers As Boolean = False) As List(Of WC_PickList)
		Dim UsersList As New List(Of WC_PickList)

		Dim DataLayer As New WC_Data("")
		Try
			If IncludeAllUser Then
				Dim User As New WC_PickList
				User.ID = 0
				User.Description = "All"
				UsersList.Add(User)
			End If
			Dim strSQL As String = ""
			If IncludeInactiveUsers = False Then
				strSQL = "Select FullName, UserNum, Inactive From Users Where Inactive = 0  Order By Username ASC"
			Else
				strSQL = "Select FullName, UserNum, Inactive From Users Where 1=1  Order By Inactive ASC, Username ASC"
			End If
			DataLayer.OpenDataReader(strSQL, CommandType.Text, Nothing)
			While DataLayer.DataReader.Read
				Dim obj As New WC_PickList
				obj.ID = DataLayer.DataReader.GetInt32(1)
				If DataLayer.DataReader.GetBoolean(2) = True Then
					obj.Description = DataLayer.DataReader.GetString(0) & " (inactive)"
				Else
					obj.Description = DataLayer.DataReader.GetString(0)
				End If
				UsersList.Add(obj)
			End While
			DataLayer.CloseDataReader()
		Catch ex As Exception
			Throw ex
		Finally
			DataLayer.Dispose()
		End Try
		Return UsersList
	End Function

	''' <summary>
	''' Gets list of usernum for active user by email
	''' </summary>
	Public Shared Function GetUserNums(Optional email As String = "", Optional ConnectionString As String = "") As List(Of Integer)
		' With no ConnectionString argument, the data layer is built the same way as elsewhere in
		' this class; otherwise it uses the given string.
		Dim Usernums As New List(Of Integer)

		Dim DataLayer As WC_Data
		If ConnectionString = "" Then
			DataLayer = New WC_Data("")
		Else
			DataLayer = New WC_Data(ConnectionString)
		End If
		Try
			' Only active users are matched; the email is compared as given after doubling single
			' quotes, and several users sharing it all return.
			Dim strSQL As String = "Select UserNum From Users Where Inactive = 0 AND Email='" & Replace(email, "'", "''") & "'"
			DataLayer.OpenDataReader(strSQL, CommandType.Text, Nothing)
			While DataLayer.DataReader.Read
				Dim usernum As Integer = DataLayer.DataReader.GetInt32(0)
				Usernums.Add(usernum)
			End While
			DataLayer.CloseDataReader()
		Catch ex As Exception
			Throw ex
		Finally
			DataLayer.Dispose()
		End Try
		Return Usernums
	End Function

	''' <summary>
	''' Get password for a user by email.
	''' </summary>
	Public Shared Function GetUserPassword(Optional email As String = "", Optional ConnectionString As String = "") As String
		' If several active users share the email, the last row read wins; with none, an empty
		' string is returned.
		Dim Password As String = ""

		Dim DataLayer As WC_Data
		If ConnectionString = "" Then
			DataLayer = New WC_Data("")
		Else
			DataLayer = New WC_Data(ConnectionString)
		End If
		Try
			Dim strSQL As String = "Select Pass From Users Where Inactive = 0 AND Email='" & Replace(email, "'", "''") & "'"
			DataLayer.OpenDataReader(strSQL, CommandType.Text, Nothing)
			While DataLayer.DataReader.Read
				Password = DataLayer.DataReader.GetString(0)
			End While
			DataLayer.CloseDataReader()
		Catch ex As Exception
			Throw ex
		Finally
			DataLayer.Dispose()
		End Try
		Return Password
	End Function
	''' <summary>
	''' Sets only the Pass column for one UserNum, bypassing Update's validation and profile sync.
	''' </summary>
	Public Sub UpdateUserPassword(UserNum As Integer, Password As String, Optional ConnectionString As String = "")
		Dim DataLayer As WC_Data
		If ConnectionString = "" Then
			DataLayer = New WC_Data("")
		Else
			DataLayer = New WC_Data(ConnectionString)
		End If
		Try
			Dim strSQL As String = "Update Users Set Pass = " & WC_Data.GetStringSQLValue(Password) & " Where Usernum = " & UserNum.ToString
			DataLayer.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
		Catch ex As Exception
			Throw ex
		Finally
			DataLayer.Dispose()
		End Try
	End Sub


    ''' <summary>
    ''' Sets Pass on every row with exactly this email, active or not, and does nothing when either
    ''' argument is empty.
    ''' </summary>
    Public Sub UpdateUserPassword(email As String, password As String, Optional ConnectionString As String = "")
        Dim DataLayer As WC_Data
        If ConnectionString = "" Then
            DataLayer = New WC_Data("")
        Else
            DataLayer = New WC_Data(ConnectionString)
        End If
        Try
            If email <> "" And password <> "" Then
                Dim strSQL As String = "Update Users Set Pass = " & WC_Data.GetStringSQLValue(password) & " Where Email = " & WC_Data.GetStringSQLValue(email)
                DataLayer.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            DataLayer.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Logs on by username or email plus password against active users on this manager's
    ''' connection. On a match it returns the user with Pass cleared, a new token lasting
    ''' UserAuthenticatedTokenExpirationMinutes, Authenticated True and a welcome message. Otherwise
    ''' it returns the default 'Invalid User' object, which still carries the unmatched user object
    ''' when a non-blank name was given. A blank name skips the query.
    ''' </summary>
    Public Function GetUserAuthenticated(UserName As String, Password As String) As WC_UserAuthenticated
		Dim UserAuthenticated As WC_UserAuthenticated = GetDefaultUnauthenticatedUserObject()
		If UserName.Trim <> "" Then
			Dim User As New WC_User
			Try
				Dim DataLayer As WC_Data = InitializeDataAccessLayer()
				Dim strSQL As String = "Select * From Users Where Inactive = 0 And (Username = " & WC_Data.GetStringSQLValue(UserName) & " or Email = " & WC_Data.GetStringSQLValue(UserName) & ") AND Pass = " & WC_Data.GetStringSQLValue(Password)
				Dim UserFound As Boolean = False
				DataLayer.OpenDataReader(strSQL, CommandType.Text, Nothing)
				' Each row is mapped into the same object, so if several rows match, the last
				' one's values remain.
				While DataLayer.DataReader.Read
					MapDataReaderToObject(DataLayer.DataReader, User)
					UserFound = True
				End While
				DataLayer.CloseDataReader()
				DataLayer.Dispose()
				User.Pass = ""
				UserAuthenticated.User = User
				If UserFound Then
					' The token is created with the data layer's own connection string and
					' database name, so it carries the database that answered the logon. That
					' database changes with ConnectionString, as in
					' GetSingleSignOnAuthenticatedUsers.
					Dim strToken As String = (New WC_LogonManager With {.ConnectionString = DataLayer.ConnectionString}).CreateLogonToken(UserName, Password, UserAuthenticatedTokenExpirationMinutes, False, 0, User.UserNum, DataLayer.DatabaseName, DataLayer.ConnectionString, True)
					User.Token = strToken
					UserAuthenticated.Token = strToken
					UserAuthenticated.Authenticated = True
					UserAuthenticated.Message = "Welcome " & User.UserName
				End If

			Catch ex As Exception
				Throw ex
			End Try
		End If
		Return UserAuthenticated
	End Function

	Public Function GetDefaultUnauthenticatedUserObject() As WC_UserAuthenticated
		Return GetDefaultUnauthenticatedUserObject("Invalid User")
	End Function
	''' <summary>
	''' Authenticated is False and no user or token is set. GetUserAuthenticated uses it as its
	''' starting value, and single sign-on uses it as the failure entry.
	''' </summary>
	Public Function GetDefaultUnauthenticatedUserObject(Message As String) As WC_UserAuthenticated
		Dim UserAuthenticated As New WC_UserAuthenticated With {
			.Authenticated = False,
			.Message = Message
		}
		Return UserAuthenticated
	End Function

	''' <summary>
	''' Exchanges a token through a new WC_LogonManager, applying this manager's expiration minutes
	''' to the new one.
	''' </summary>
	Public Function GetNewTokenFromOldToken(OldToken As String) As String
		Dim mobj_LogonManager As New WC_LogonManager
		Return mobj_LogonManager.GetNewTokenFromOldToken(OldToken, UserAuthenticatedTokenExpirationMinutes)
	End Function

	''' <summary>
	''' Loads a user by key through this manager's data layer; an unknown UserNum returns a new
	''' empty WC_User, not Nothing.
	''' </summary>
	Public Function GetUser(UserNum As Integer) As WC_User
		Dim User As New WC_User
		Try
			Dim DataLayer As WC_Data = InitializeDataAccessLayer()
			Dim strSQL As String = "Select * From Users Where UserNum = " & UserNum.ToString
			DataLayer.OpenDataReader(strSQL, CommandType.Text, Nothing)
			While DataLayer.DataReader.Read
				MapDataReaderToObject(DataLayer.DataReader, User)
			End While
			DataLayer.CloseDataReader()
			DataLayer.Dispose()

		Catch ex As Exception
			Throw ex
		End Try
		Return User
	End Function
	''' <summary>
	''' Returns the first user whose UserName matches, inactive users included, or an empty WC_User
	''' when none matches.
	''' </summary>
	Public Function GetUserByUsername(UserName As String) As WC_User
		Dim User As New WC_User
		Try
			Dim DataLayer As WC_Data = InitializeDataAccessLayer()
			Dim strSQL As String = "Select top 1 * From Users Where UserName = " & WC_Data.GetStringSQLValue(UserName)
			DataLayer.OpenDataReader(strSQL, CommandType.Text, Nothing)
			While DataLayer.DataReader.Read
				MapDataReaderToObject(DataLayer.DataReader, User)
			End While
			DataLayer.CloseDataReader()
			DataLayer.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
		Return User
	End Function

	''' <summary>
	''' Scalar read of one user's Email, converted with ToString.
	''' </summary>
	Public Shared Function GetUserEmail(UserNum As Integer) As String
		Dim sql As String
		Dim email As String = ""
		Try
			Dim datalayer As New WC_Data("")
			sql = "Select Email From users Where userNum = " & UserNum.ToString
			email = datalayer.ExecuteScalarCommand(sql, WC_Data.ExpectedType.StringType, Nothing, Nothing).ToString
			datalayer.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
		Return email
	End Function

	''' <summary>
	''' Checks name-or-email plus password against active users. A matching row's UserNum is kept,
	''' the last one if several match. A key above zero loads the user into AppManager through
	''' SetValidUser and returns True.
	''' </summary>
	Public Shared Function IsValidUser(UserName As String, Password As String, Optional AppManager As WC_ApplicationManager = Nothing) As Boolean
		Dim UserSuccessfullyLoggedOn As Boolean = False
		Try
			Dim DataLayer As New WC_Data("")
			' Username <> '' stops a user with a blank username from matching, even by email.
			Dim strSQL As String = "Select * From Users Where Inactive = 0 And Username <> '' And (Username = " & WC_Data.GetStringSQLValue(UserName) & " OR Email = " & WC_Data.GetStringSQLValue(UserName) & ") AND Pass = " & WC_Data.GetStringSQLValue(Password)
			Dim UserNum As Integer = 0
			DataLayer.OpenDataReader(strSQL, CommandType.Text, Nothing)
			While DataLayer.DataReader.Read
				UserNum = CType(DataLayer.DataReader("UserNum"), Integer)
			End While
			DataLayer.CloseDataReader()
			DataLayer.Dispose()
			If UserNum > 0 Then
				SetValidUser(UserNum, AppManager)
				UserSuccessfullyLoggedOn = True
			End If
		Catch ex As Exception
			Throw ex
		End Try
		Return UserSuccessfullyLoggedOn
	End Function

	''' <summary>
	''' Copies user fields from the row into AppManager and calls its Save. With AppManager Nothing,
	''' the row is still read but nothing is stored. DepartmentID and SubDepartmentID pass through
	''' ToString before the Integer conversion.
	''' </summary>
	Public Shared Sub SetValidUser(UserNum As Integer, AppManager As WC_ApplicationManager)
		Try
			Dim DataLayer As New WC_Data("")
			Dim sql As String = "Select * From Users Where UserNum = " & UserNum.ToString
			DataLayer.OpenDataReader(sql, CommandType.Text, Nothing)
			While DataLayer.DataReader.Read
				If AppManager IsNot Nothing Then
					AppManager.WC_Username = DataLayer.DataReader("UserName").ToString
					AppManager.WC_UserNum = CType(DataLayer.DataReader("UserNum"), Integer)
					AppManager.WC_UserRoleID = CType(DataLayer.DataReader("UserRoleID"), Integer)
					AppManager.WC_FullName = DataLayer.DataReader("FullName").ToString
					AppManager.WC_LevelCode = DataLayer.DataReader("LevelCode").ToString
					AppManager.WC_Username = DataLayer.DataReader("UserName").ToString
					AppManager.WC_Password = DataLayer.DataReader("Pass").ToString
					AppManager.WC_DepartmentID = CType(DataLayer.DataReader("DepartmentID").ToString, Integer)
					AppManager.WC_SubDepartmentID = CType(DataLayer.DataReader("SubDepartmentID").ToString, Integer)
					AppManager.WC_Email = DataLayer.DataReader("Email").ToString
					AppManager.Save()
				End If
			End While
			DataLayer.CloseDataReader()
			DataLayer.Dispose()

		Catch ex As Exception
			Throw ex
		End Try
	End Sub
	''' <summary>
	''' Same check as IsValidUser without storing anything in an application manager.
	''' </summary>
	Public Shared Function IsValidUsernameAndPassword(UserName As String, Password As String) As Boolean
		Return IsValidUser(UserName, Password, Nothing)
	End Function
	''' <summary>
	''' Shared logon lookup that matches Username only, not Email as IsValidUser does. Returns an
	''' empty WC_User when nothing matches, and Pass is left as read.
	''' </summary>
	Public Shared Function GetUser(UserName As String, Password As String) As WC_User
		Dim User As New WC_User
		Try
			Dim DataLayer As New WC_Data("")
			Dim strSQL As String = "Select * From Users Where Inactive = 0 And Username <> '' And Username = " & WC_Data.GetStringSQLValue(UserName) & " AND Pass = " & WC_Data.GetStringSQLValue(Password)
			DataLayer.OpenDataReader(strSQL, CommandType.Text, Nothing)
			While DataLayer.DataReader.Read
				MapDataReaderToObject(DataLayer.DataReader, User)
			End While
			DataLayer.CloseDataReader()
			DataLayer.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
		Return User
	End Function

	''' <summary>
	''' As GetUser(UserName, Password), plus a 10-minute token when a row matched. The token call
	''' passes 0 and empty strings where GetUserAuthenticated passes the user number, database name
	''' and connection string.
	''' </summary>
	Public Shared Function GetUserWithToken(UserName As String, Password As String) As WC_User
		Dim User As New WC_User
		Try
			Dim DataLayer As New WC_Data("")
			Dim strSQL As String = "Select * From Users Where Inactive = 0 And Username <> '' And Username = " & WC_Data.GetStringSQLValue(UserName) & " AND Pass = " & WC_Data.GetStringSQLValue(Password)
			Dim UserFound As Boolean = False
			DataLayer.OpenDataReader(strSQL, CommandType.Text, Nothing)
			While DataLayer.DataReader.Read
				MapDataReaderToObject(DataLayer.DataReader, User)
				UserFound = True
			End While
			DataLayer.CloseDataReader()
			DataLayer.Dispose()
			If UserFound Then
				Dim mobj_LogonManager As New WC_LogonManager
				Dim strNewToken As String = mobj_LogonManager.CreateLogonToken(UserName, Password, 10, False, 0, 0, "", "", True)
				User.Token = strNewToken
			End If
		Catch ex As Exception
			Throw ex
		End Try
		Return User
	End Function

	''' <summary>
	''' Runs on a new WC_UserManager whose ConnectionString is never set here, with the default
	''' 1440-minute token lifetime.
	''' </summary>
	Public Shared Function GetAuthenticatedUser(UserName As String, Password As String) As WC_UserAuthenticated
		Dim UserManager As New WC_UserManager
		Return UserManager.GetUserAuthenticated(UserName, Password)
	End Function

	''' <summary>
	''' Runs GetUser on a new WC_UserManager whose ConnectionString is never set here.
	''' </summary>
	Public Shared Function GetUserByUserNum(UserNum As Integer) As WC_User
		Dim UserManager As New WC_UserManager
		Return UserManager.GetUser(UserNum)
	End Function
	Public Shared Function GetUserName(UserNum As Integer) As String
		Dim Username As String = ""
		Try
			Dim DataLayer As WC_Data = New WC_Data("")
			Dim strSQL As String = "Select Username From users Where userNum = " & UserNum.ToString
			Username = DataLayer.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.StringType, Nothing, Nothing).ToString
			DataLayer.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
		Return Username
	End Function
	''' <summary>
	''' Linear scan that keeps going after a match; returns True if any item has the UserNum.
	''' </summary>
	Public Shared Function IsUserInCollection(collection As ObservableCollection(Of WC_User), intUserNum As Integer) As Boolean
		' This checks whether the user exists in the collection
		Dim IsInCollection As Boolean = False
		Try
			For Each Item As WC_User In collection
				If Item.UserNum = intUserNum Then
					IsInCollection = True
				End If
			Next
		Catch ex As Exception
			Throw ex
		End Try
		Return IsInCollection
	End Function
	''' <summary>
	''' The Integer scalar is returned as text through implicit conversion, so 4 becomes '4'.
	''' </summary>
	Public Shared Function GetUserDepartmentID(UserNum As Integer) As String
		Dim DepartmentID As Integer = 0
		Try
			Dim DataLayer As WC_Data = New WC_Data("")
			Dim strSQL As String = "Select DepartmentID From users Where userNum = " & UserNum.ToString
			DepartmentID = DataLayer.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
			DataLayer.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
		Return DepartmentID
	End Function

	''' <summary>
	''' The email is trimmed before matching; the result is returned as text like
	''' GetUserDepartmentID.
	''' </summary>
	Public Shared Function GetUserDepartmentIDFromEmail(Email As String) As String
		Dim DepartmentID As Integer = 0
		Try
			Dim DataLayer As WC_Data = New WC_Data("")
			Dim strSQL As String = "Select DepartmentID From users Where Email = " & WC_Data.GetStringSQLValue(Email.Trim)
			DepartmentID = DataLayer.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
			DataLayer.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
		Return DepartmentID
	End Function

	''' <summary>
	''' Counts active users; the scalar result is converted to Integer on assignment.
	''' </summary>
	Public Shared Function GetActiveUserCount() As Integer
		Dim sql As String
		sql = "SELECT COUNT(UserNum) FROM Users WHERE Inactive = 0"

		Dim DataLayer As WC_Data
		DataLayer = New WC_Data("")

		Dim Count As Integer = 0
		Try
			Count = DataLayer.ExecuteScalarCommand(sql, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
		Catch ex As Exception
			Throw ex
		Finally
			DataLayer.Dispose()
		End Try

		Return Count
	End Function

	''' <summary>
	''' Counts active users whose iPadUser flag is 1.
	''' </summary>
	Public Shared Function GetActiveiPadUserCount() As Integer
        Dim sql As String
        sql = "SELECT COUNT(UserNum) FROM Users WHERE Inactive = 0 And iPadUser = 1"
        Dim DataLayer As WC_Data
		DataLayer = New WC_Data("")

		Dim Count As Integer = 0
		Try
			Count = DataLayer.ExecuteScalarCommand(sql, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
		Catch ex As Exception
			Throw ex
		Finally
			DataLayer.Dispose()
		End Try

		Return Count
	End Function

	''' <summary>
	''' Reads one user's ShowPasswords flag as a Boolean scalar, starting from False.
	''' </summary>
	Public Shared Function GetShowPasswordsStatusForUser(UserNum As Integer) As Boolean
		Dim sql As String
		sql = "SELECT ShowPasswords FROM Users WHERE UserNum = " & UserNum.ToString

		Dim DataLayer As WC_Data
		DataLayer = New WC_Data("")

		Dim ShowPasswords As Boolean = False
		Try
			ShowPasswords = DataLayer.ExecuteScalarCommand(sql, WC_Data.ExpectedType.BooleanType, Nothing, Nothing)
		Catch ex As Exception
			Throw ex
		Finally
			DataLayer.Dispose()
		End Try

		Return ShowPasswords
	End Function

    ''' <summary>
    ''' Signs a person on across customer databases. Profiles matching the email and password are
    ''' read through the connection string from WC_WelraNoUtility, and each profile's primary
    ''' relations are checked. Each related profile that is both Member and OrgInd is looked up as a
    ''' customer. Customers with a positive CustomerID and a non-blank connection string get a
    ''' GetUserAuthenticated call on their own database. Each success is tagged with the customer's
    ''' id, web roots and both profiles.
    ''' </summary>
    Public Function GetSingleSignOnAuthenticatedUsers(Email As String, Password As String) As List(Of WC_UserAuthenticated)
        Dim AuthenticatedUsers As New List(Of WC_UserAuthenticated)
        Dim WC_WelraNoUtility As WC_WelraNoUtilities = New WC_WelraNoUtilities
        Dim ProfileManager As New WC_ProfileManager
        Dim ProfileRelationManager As New WC_ProfileRelationManager
        Dim UserManager As New WC_UserManager
        Dim CustomerManager As New WC_AppManager_CustomerManager
        ProfileManager.ProfileListMappingFieldListScope = WC_ProfileManager.ProfileListObjectMappingFieldListScope.Minimal
        ProfileManager.ConnectionString = WC_WelraNoUtility.WELRANOConnectionString
        ProfileRelationManager.ConnectionString = WC_WelraNoUtility.WELRANOConnectionString
        Dim Profiles As List(Of WC_Profile) = ProfileManager.GetProfilesByEmailAndPassword(Email, Password)
        Dim ProfileRelations As New List(Of WC_ProfileRelation)
        ' No profile matched the credentials, so no customer database is tried and the list holds
        ' only the default failure entry.
        If Profiles.Count = 0 Then
            Dim userUnauthenticated As WC_UserAuthenticated = UserManager.GetDefaultUnauthenticatedUserObject
            AuthenticatedUsers.Add(userUnauthenticated)
        Else
            For Each CorpProfile As WC_Profile In Profiles
                ProfileRelations = ProfileRelationManager.GetPrimaryRelationsWithProfileDetail(WC_ListHelper.ConvertIntegerToListOfInteger(CorpProfile.ProfileId))
                For Each ProfileRelation As WC_ProfileRelation In ProfileRelations
                    If IsNothing(ProfileRelation.RelatedProfile) = False Then
                        If ProfileRelation.RelatedProfile.Member = True And ProfileRelation.RelatedProfile.OrgInd = True Then
                            Dim customer As WC_AppManager_Customer = CustomerManager.GetCustomerByCorpProfileID(ProfileRelation.RelatedProfile.ProfileId)
                            If customer.CustomerID > 0 AndAlso customer.ConnectionString.Trim <> "" Then
                                ' One UserManager is reused and pointed at each customer's
                                ' database before authenticating, so every attempt runs against
                                ' that customer's Users table.
                                UserManager.ConnectionString = customer.ConnectionString
                                Dim UserAuthenticated As WC_UserAuthenticated = UserManager.GetUserAuthenticated(Email, Password)
                                If UserAuthenticated.Authenticated = True Then
                                    UserAuthenticated.CustomerID = customer.CustomerID
                                    UserAuthenticated.WebRoot = customer.WebRoot
                                    UserAuthenticated.WebRootSSL = customer.SSL_HTTPS_URL
                                    UserAuthenticated.WelraNoProfile = CorpProfile
                                    UserAuthenticated.WelraNoParentOrgProfile = ProfileRelation.RelatedProfile
                                    AuthenticatedUsers.Add(UserAuthenticated)
                                End If
                            End If
                        End If
                    End If
                Next
            Next
            ' Reached when profiles matched but no customer database accepted the credentials; the
            ' returned list is never empty.
            If AuthenticatedUsers.Count = 0 Then
                Dim userUnauthenticated As WC_UserAuthenticated = UserManager.GetDefaultUnauthenticatedUserObject
                AuthenticatedUsers.Add(userUnauthenticated)
            End If
        End If
        Return AuthenticatedUsers
    End Function
End Class
