' A WPF-bound view model for importing Excel data. It wraps one Excel conversion manager and
' exposes its file path, profile ID mode, merge option and messages as bindable properties. Each
' change raises notifications for every dependent status and text property. DoConversionCommand
' hands the manager to a BackgroundWorker whose DoWork initializes and runs the conversion off the
' UI thread. Progress events come back through ReportProgress into the manager's Messages
' collection and ProgressPercent. When the worker finishes, the started flag is cleared and
' ConversionComplete is raised.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports PelleTro
Imports BelreNo
Imports WelviNo

''' <summary>
''' OnPropertyChanged and the OnDispose hook used throughout come from WC_ViewModelBase.
''' </summary>
Public Class WC_ExcelImportViewModel
    Inherits WC_ViewModelBase

#Region "Events"

    ''' <summary>
    ''' Raised from the RunWorkerCompleted handler once per finished worker run, whatever the
    ''' outcome of the conversion.
    ''' </summary>
    Public Event ConversionComplete()

#End Region

#Region "Properties"
    'Keeps track of whether we're in test mode
    Private mbol_TestMode As Boolean = False
    ''' <summary>
    ''' Set True by both SaveSettingsCommand and LoadSettingsCommand, and read by
    ''' Status_SavedSettings and Setting_SaveSettingsText.
    ''' </summary>
    Private mbol_SettingSaved As Boolean = False
    ''' <summary>
    ''' AddProfilesToDatabase only appends to this list, so profiles skipped by successive calls
    ''' accumulate here.
    ''' </summary>
    Private mobj_ProfilesNotImported As New List(Of WC_Profile)
    'Instance of the Excel Conversion Manager
    Private mobj_ExcelConversionManager As WC_CommonConversion_SelvaTix_Excel = New WC_CommonConversion_SelvaTix_Excel()

    'Background worker object needed to run the conversion in a separate thread.  This keeps the 
    'UI from bogging down when users are importing large amounts of data
    Private WithEvents mobj_BW1 As New BackgroundWorker
    ''' <summary>
    ''' Backing value for ProgressPercent, holding the last percentage reported by the running
    ''' conversion.
    ''' </summary>
    Private mint_ProgressPercent As Integer = 0
    ''' <summary>
    ''' True from DoConversionCommand until the worker completes, and while True,
    ''' Status_ReadyToConvert returns False.
    ''' </summary>
    Private mbol_ConversionStarted As Boolean = False

#End Region

#Region "Constants"
    'Various string constants used for displaying information to the users
    Private Const mconst_ExcelFileText As String = "Click the link below to select the file to import."
    Private Const mconst_ExcelFileOKText As String = "Excel file with source data ready for import"
    Private Const mconst_ExcelFileLinkText As String = "Browse for excel data file"
    Private Const mconst_ExcelFileInvalidText As String = "Selected Excel file is not valid."
    Private Const mconst_ExcelFileValidationLinkText As String = "Review validation messages"
    Private Const mconst_ProfileIDLinkText As String = "Change the way Profile IDs are handled"
    Private Const mconst_ProfileID_Auto As String = "Profile ID's will be automatically generated."
    Private Const mconst_ProfileID_Starting As String = "Profile ID's will be automatically generated with a starting value of"
    Private Const mconst_ProfileID_Provided As String = "Profile ID's are stored in the Excel data file."
    Private Const mconst_ProfileID_TestMode As String = "Profile ID's are stored in the Excel data file. Only the following profile id's will be imported:"
    Private Const mconst_MergeOptionText_Overwrite As String = "Existing data in the targeted BelbeNix Connect tables will be deleted prior to the data import."
    Private Const mconst_MergeOptionText_Preserve As String = "Existing data in BelbeNix Connect will be preserved."
    Private Const mconst_MergeOptionLinkText_Overwrite As String = "Change to merge imported data with existing BelbeNix Connect data."
    Private Const mconst_MergeOptionLinkText_Preserve As String = "Change setting to overwrite existing BelbeNix Connect data."
    Private Const mconst_SaveSettingsText_Saved As String = "Excel import setting saved to "
    Private Const mconst_SaveSettingsText_NotSaved As String = "Excel import settings have not been saved. (This step is optional)"
    Private Const mconst_SaveSettingsLinkText As String = "Save Excel import settings"
    Private Const mconst_LoadSettingsLinkText As String = "Load previously saved import settings"

#End Region

#Region "Protected Methods"

    Protected Sub UpdateProfileIDHandling(ByVal selectedMethod As WC_CommonConversion_SelvaTix_Excel.ProfileIDHandlingEnum)
        Dim newHandlingMethod As WC_CommonConversion_SelvaTix_Excel.ProfileIDHandlingEnum = selectedMethod

    End Sub


    ''' <summary>
    ''' Mutates profileList in place. When existing data is preserved, incoming profiles whose ID or
    ''' org name already exists are moved to mobj_ProfilesNotImported. Then every remaining profile
    ''' and every relation is marked Added and handed to its manager's Save.
    ''' </summary>
    Protected Sub AddProfilesToDatabase(ByVal profileList As List(Of WC_Profile), ByVal relationList As List(Of WC_ProfileRelation))
        Dim objPRM As New WC_ProfileRelationManager
        Dim objPM As New WC_ProfileManager
        'Check if we're supposed to preserve existing data
        If mobj_ExcelConversionManager.OverwriteExistingData = False Then
            'We are, so find any existing profiles that have the same ids or orgnames as the ones we're trying to import.  Those ones won't be imported
            Dim profilesToSkip As New List(Of WC_Profile)
            ' IDs of the incoming profiles, used to fetch the profiles that already exist with the
            ' same IDs.
            Dim existingIDs As List(Of Integer) = (From prof As WC_Profile In profileList Select prof.ProfileId).ToList

            'Get profiles by ID first
            profilesToSkip = objPM.GetProfileList(existingIDs, "")

            'Get profiles by org name
            For Each objProfile As WC_Profile In profileList
                Dim lstProfileBatch As New List(Of WC_Profile)
                ' One GetProfilesByOrgName call per incoming profile, so a profile already found
                ' by ID can be added to profilesToSkip a second time.
                lstProfileBatch = objPM.GetProfilesByOrgName(objProfile.OrgName)
                If lstProfileBatch.Count > 0 Then
                    For Each prof As WC_Profile In lstProfileBatch
                        profilesToSkip.Add(prof)
                    Next
                End If
            Next

            If profilesToSkip.Count > 0 Then
                ' For each existing match, every incoming profile sharing its ID or its org name
                ' is moved out of profileList. Example: incoming (5,"A") and (7,"B"); existing
                ' (5,"C") removes the first, and existing (9,"B") removes the second. ToList
                ' materializes the matches before Remove runs, so the list is not modified during
                ' its own enumeration. A duplicate entry in profilesToSkip finds nothing the
                ' second time, because its profile is already gone.
                For Each profToSkip As WC_Profile In profilesToSkip
                    'Get the profile object from the list that we're going to skip
                    Dim skippedProfile As List(Of WC_Profile) = (From prof As WC_Profile In profileList
                                                                 Where prof.ProfileId = profToSkip.ProfileId Or prof.OrgName = profToSkip.OrgName
                                                                 Select prof).ToList

                    'Add the skipped profiles to the skipped profile list.  We'll report them to the user later
                    For Each prof As WC_Profile In skippedProfile
                        mobj_ProfilesNotImported.Add(prof)

                        'Remove this profile from the list that we're going to import
                        profileList.Remove(prof)

                    Next
                Next
            End If
        End If

        'Set all the profiles left in our import list as newly added objects
        For i As Integer = 0 To profileList.Count - 1
            profileList(i).ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
        Next

        'Set all the profile relations in our list as newly added objects
        For i As Integer = 0 To relationList.Count - 1
            relationList(i).ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
        Next


        'Now save everything
        objPM.Save(profileList)
        objPRM.Save(relationList)

    End Sub

    ''' <summary>
    ''' Called by ToggleMergeOption, this refreshes the three bindings derived from
    ''' OverwriteExistingData.
    ''' </summary>
    Protected Sub PropertyChangedMergeOptions()
        OnPropertyChanged("Status_MergeOptions")
        OnPropertyChanged("Setting_MergeOptionText")
        OnPropertyChanged("Setting_MergeOptionLinkText")
    End Sub

    ''' <summary>
    ''' Called by every setter that changes the ID mode or the starting ID. All four mode booleans
    ''' re-read, so only the selected one shows True, and the status and description text follow.
    ''' </summary>
    Protected Sub PropertyChangedProfileIDHandling()

        OnPropertyChanged("ProfileIDHandling")
        OnPropertyChanged("Status_ProfileIDHandling")
        OnPropertyChanged("Setting_ProfileIDText")
        OnPropertyChanged("Setting_ProfileIDLinkText")
        OnPropertyChanged("ProfileIDHandling_AutoGenerate")
        OnPropertyChanged("ProfileIDHandling_CustomID")
        OnPropertyChanged("ProfileIDHandling_ProvidedInExcel")
        OnPropertyChanged("StartingProfileID")
        OnPropertyChanged("ProfileIDHandling_TestMode")

    End Sub

    ''' <summary>
    ''' Called by the ExcelFilePath setter. The ready, validity and validation-message members are
    ''' included because their getters read the manager's file status and PreValidationMessages.
    ''' </summary>
    Protected Sub PropertyChangedExcelFile()

        OnPropertyChanged("ExcelFilePath")
        OnPropertyChanged("Status_ExcelFile")
        OnPropertyChanged("Setting_ExcelFileText")
        OnPropertyChanged("Setting_ExcelFileLinkText")
        OnPropertyChanged("Status_ReadyToConvert")
        OnPropertyChanged("Status_ValidExcelFile")
        OnPropertyChanged("PreValidationMessages")
        OnPropertyChanged("HasPreValidationMessages")

    End Sub

    Protected Sub PropertyChangedSavedSettings()

        OnPropertyChanged("Status_SavedSettings")

    End Sub


#End Region

#Region "Overrides"

    ''' <summary>
    ''' Drops the references and asks a busy worker to cancel. Any exception from CancelAsync is
    ''' swallowed, so disposal still reaches the line that clears the worker reference.
    ''' </summary>
    Protected Overrides Sub OnDispose()

        mobj_ExcelConversionManager = Nothing
        mobj_ProfilesNotImported = Nothing
        Try
            If mobj_BW1.IsBusy Then mobj_BW1.CancelAsync()
        Catch ex As Exception

        End Try

        mobj_BW1 = Nothing

    End Sub

#End Region

#Region "Private Methods"
    'This method does the actual work of reading each data row from the excel data file and translating
    'it into the xml structure for the chosen conversion type
    Private Sub BW1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles mobj_BW1.DoWork

        ' e.Argument is the manager passed to RunWorkerAsync. The DirectCasts below need it to
        ' implement IWC_Conversion; otherwise they throw InvalidCastException on the worker
        ' thread.
        Dim objConv As WC_ConversionBase = e.Argument

        ' Subscribing before the calls below lets every progress message raised during
        ' initialization and run reach Conv_ReportProgress.
        AddHandler objConv.ProgressReported, AddressOf Conv_ReportProgress

        'Initialize and run the conversion
        DirectCast(objConv, IWC_Conversion).InitializeConversion()
        ' Runs on the worker thread, and an exception from either call surfaces to
        ' RunWorkerCompleted instead of the UI.
        DirectCast(objConv, IWC_Conversion).RunConversion()

        'Return the conversion object to the UI
        e.Result = objConv

    End Sub

    'Handles progress messages raised during the excel to xml file conversion
    Private Sub Conv_ReportProgress(sender As WC_ConversionMessage)
        ' Called on the worker thread. ReportProgress passes the message as UserState so that
        ' BW1_ReportProgress, raised on the UI thread, can read it back. Any exception from
        ' ReportProgress is swallowed, so reporting never aborts the conversion.
        Try
            ' Return the progress message to the UI
            mobj_BW1.ReportProgress(sender.ProgressPercent, sender)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on the thread that started the worker, so the bound Messages collection is modified
    ''' there rather than from the worker thread.
    ''' </summary>
    Private Sub BW1_ReportProgress(sender As Object, e As ProgressChangedEventArgs) Handles mobj_BW1.ProgressChanged

        Dim conversionMsg As WC_ConversionMessage = CType(e.UserState, WC_ConversionMessage)

        'Update the progress
        ProgressPercent = conversionMsg.ProgressPercent

        'Add the progress message to the conversion messages collection which is tied to the UI
        mobj_ExcelConversionManager.Messages.Add(conversionMsg)

        ' Raised after the Add, so ProgressMessage reads the message just appended.
        OnPropertyChanged("ProgressMessage")

    End Sub

    ''' <summary>
    ''' Clears the started flag and notifies listeners before raising ConversionComplete.
    ''' </summary>
    Private Sub BW1_Completed(sender As Object, e As RunWorkerCompletedEventArgs) Handles mobj_BW1.RunWorkerCompleted

        mbol_ConversionStarted = False
        OnPropertyChanged("Status_ConversionStarted")
        RaiseEvent ConversionComplete()

    End Sub


#End Region

#Region "Public Methods"


    ''' <summary>
    ''' Sets AutoGenerate as the default profile ID mode, loads the manager's Excel data objects and
    ''' sets its RunningInSmartClient flag.
    ''' </summary>
    Public Sub InitializeViewModel()

        'initialize the viewmodel for the import process
        mobj_ExcelConversionManager.ProfileIDHandling = WC_CommonConversion_SelvaTix_Excel.ProfileIDHandlingEnum.AutoGenerate
        'Load the excel data object prior to using them for what ever the application needs to do
        mobj_ExcelConversionManager.LoadExcelDataObjects(True)
        mobj_ExcelConversionManager.RunningInSmartClient = True

    End Sub

    'Initiates the conversion process for when the user selects the Import button on the UI
    Public Sub DoConversionCommand()

        ' The flag is set and both bindings are notified before the worker starts, so
        ' Status_ReadyToConvert turns False at once. If the worker is already busy, the flag stays
        ' True and no second run begins.
        mbol_ConversionStarted = True
        OnPropertyChanged("Status_ConversionStarted")
        OnPropertyChanged("Status_ReadyToConvert")

        'Start the background worker thread if it isn't busy
        If mobj_BW1.IsBusy = False Then
            'Set up background worker object so that it reports progress
            mobj_BW1.WorkerReportsProgress = True
            'Run the conversion in a separate thread.
            mobj_BW1.RunWorkerAsync(mobj_ExcelConversionManager)
        End If

    End Sub

    Public Sub CreateExcelTemplate()

        mobj_ExcelConversionManager.CreateExcelTemplate()

    End Sub

    ''' <summary>
    ''' Asks the map manager for its custom-column settings as JSON, then records the saved state
    ''' and notifies Status_SavedSettings.
    ''' </summary>
    Public Sub SaveSettingsCommand(ByVal strFilePath As String)

        mobj_ExcelConversionManager.MapManager.GetSettingsCustomColumnAsJSON()

        'Keep track the fact that we've saved the settings
        mbol_SettingSaved = True
        PropertyChangedSavedSettings()

    End Sub

    Public Sub LoadSettingsCommand(ByVal strFilePath As String)

        mbol_SettingSaved = True
        PropertyChangedSavedSettings()

    End Sub
    ''' <summary>
    ''' Flips the same OverwriteExistingData flag that AddProfilesToDatabase reads to decide whether
    ''' existing profiles are filtered out.
    ''' </summary>
    Public Sub ToggleMergeOption()
        mobj_ExcelConversionManager.OverwriteExistingData = Not mobj_ExcelConversionManager.OverwriteExistingData
        PropertyChangedMergeOptions()

    End Sub
#End Region


#Region "Properties"

    Public ReadOnly Property HasPreValidationMessages() As Boolean
        Get
            ' True when the manager holds any pre-validation messages. Status_ReadyToConvert
            ' requires this count to be zero.
            Return mobj_ExcelConversionManager.PreValidationMessages.Count > 0
        End Get
    End Property


    ''' <summary>
    ''' Text of the most recent conversion message, or an empty string when there are none. With
    ''' three messages, index 2 is read.
    ''' </summary>
    Public ReadOnly Property ProgressMessage() As String
        Get
            Dim strProgressMessage As String = String.Empty

            If mobj_ExcelConversionManager.Messages.Count > 0 Then
                strProgressMessage = mobj_ExcelConversionManager.Messages(mobj_ExcelConversionManager.Messages.Count - 1).Message.ToString
            End If
            Return strProgressMessage
        End Get
    End Property

    ''' <summary>
    ''' The setter also refreshes Setting_ProfileIDText, because the test-mode description appends
    ''' this string.
    ''' </summary>
    Public Property TestProfileIDs() As String
        Get
            Return mobj_ExcelConversionManager.TestProfileIDs
        End Get
        Set(ByVal value As String)
            mobj_ExcelConversionManager.TestProfileIDs = value
            OnPropertyChanged("TestProfileIDs")
            OnPropertyChanged("Status_ProfileIDHandling")
            OnPropertyChanged("Setting_ProfileIDText")

        End Set
    End Property

    ''' <summary>
    ''' The setter also notifies ProgressPercentMessage, which formats this same value.
    ''' </summary>
    Public Property ProgressPercent() As Integer
        Get
            Return mint_ProgressPercent
        End Get
        Set(ByVal value As Integer)
            mint_ProgressPercent = value
            OnPropertyChanged("ProgressPercent")
            OnPropertyChanged("ProgressPercentMessage")
        End Set
    End Property

    Public ReadOnly Property ProgressPercentMessage() As String
        Get
            ' For example, 42 becomes "42%".
            Return mint_ProgressPercent.ToString & "%"
        End Get
    End Property

    Public ReadOnly Property ConversionMessages() As WC_ObservableCollection(Of WC_ConversionMessage)
        Get
            Return mobj_ExcelConversionManager.Messages
        End Get
    End Property

    Public ReadOnly Property PreValidationMessages() As List(Of WC_ExcelValidationMessage)
        Get
            Return mobj_ExcelConversionManager.PreValidationMessages
        End Get
    End Property

    ''' <summary>
    ''' Stored only in mbol_TestMode and independent of ProfileIDHandling_TestMode, which changes
    ''' the manager's ID mode.
    ''' </summary>
    Public Property TestMode() As Boolean
        Get
            Return mbol_TestMode
        End Get
        Set(ByVal value As Boolean)
            mbol_TestMode = value
            OnPropertyChanged("TestMode")
        End Set
    End Property

    ''' <summary>
    ''' The setter passes the path to the manager, then refreshes every file-dependent binding
    ''' through PropertyChangedExcelFile.
    ''' </summary>
    Public Property ExcelFilePath() As String
        Get
            Return mobj_ExcelConversionManager.ExcelFilePath
        End Get
        Set(ByVal value As String)

            mobj_ExcelConversionManager.ExcelFilePath = value
            PropertyChangedExcelFile()

        End Set
    End Property

    Public ReadOnly Property ProfileIDHandling() As WC_CommonConversion_SelvaTix_Excel.ProfileIDHandlingEnum
        Get
            Return mobj_ExcelConversionManager.ProfileIDHandling
        End Get
    End Property

    Public ReadOnly Property Setting_LoadSettingsLinkText() As String
        Get
            Return mconst_LoadSettingsLinkText

        End Get
    End Property

	Public ReadOnly Property Setting_ExcelFileText() As String
		Get

			' There are three cases. An empty path gives the instruction text. A path whose status
			' is not OK gives the invalid text. An OK status gives the ready text.
			If mobj_ExcelConversionManager.ExcelFilePath.Length = 0 Then
				Return mconst_ExcelFileText
			Else
				If Status_ValidExcelFile = False Then
					Return mconst_ExcelFileInvalidText
				Else
					Return mconst_ExcelFileOKText
				End If
			End If

		End Get
	End Property

    Public ReadOnly Property Setting_ExcelFileLinkText() As String
        Get
            Return mconst_ExcelFileLinkText
        End Get
    End Property

    Public ReadOnly Property Setting_ExcelFileValidationLinkText() As String
        Get
            Return mconst_ExcelFileValidationLinkText
        End Get
    End Property

    Public ReadOnly Property Setting_ProfileIDText() As String
        Get

            ' Describes the current ID mode. With AutoGenerate_CustomID and a starting value of
            ' 1000, it ends "starting value of 1000". Test mode appends TestProfileIDs as entered,
            ' and any other enum value falls to the prompt.
            Select Case mobj_ExcelConversionManager.ProfileIDHandling
                Case WC_CommonConversion_SelvaTix_Excel.ProfileIDHandlingEnum.AutoGenerate
                    Return mconst_ProfileID_Auto
                Case WC_CommonConversion_SelvaTix_Excel.ProfileIDHandlingEnum.AutoGenerate_CustomID
                    Return "Profile ID's will be automatically generated with a starting value of " & mobj_ExcelConversionManager.StartingProfileID.ToString
                Case WC_CommonConversion_SelvaTix_Excel.ProfileIDHandlingEnum.ProvidedInExcelFile
                    Return mconst_ProfileID_Provided
                Case WC_CommonConversion_SelvaTix_Excel.ProfileIDHandlingEnum.ProvidedInExcelFile_TestMode
                    Return "Profile ID's are stored in the Excel data file. Only the following profile id's will be imported: " & mobj_ExcelConversionManager.TestProfileIDs
                Case Else
                    Return "Please specify how you want profile IDs to be handled"

            End Select


        End Get
    End Property

    Public ReadOnly Property Setting_ProfileIDLinkText() As String
        Get
            Return mconst_ProfileIDLinkText
        End Get
    End Property

    Public ReadOnly Property Setting_MergeOptionText() As String
        Get
            If mobj_ExcelConversionManager.OverwriteExistingData = False Then
                Return mconst_MergeOptionText_Preserve
            Else
                Return mconst_MergeOptionText_Overwrite
            End If

        End Get
    End Property

    Public ReadOnly Property Setting_MergeOptionLinkText() As String
        Get
            ' The link text offers the opposite of the current state: while data is preserved, it
            ' offers to switch to overwriting, and the reverse.
            If mobj_ExcelConversionManager.OverwriteExistingData = False Then
                Return mconst_MergeOptionLinkText_Preserve
            Else
                Return mconst_MergeOptionLinkText_Overwrite
            End If

        End Get
    End Property

    Public ReadOnly Property Setting_SaveSettingsText() As String
        Get
            ' Picks between the saved and not-saved wording using mbol_SettingSaved, which both
            ' save and load set.
            If mbol_SettingSaved = True Then
                Return mconst_SaveSettingsText_Saved
            Else
                Return mconst_SaveSettingsText_NotSaved
            End If
        End Get
    End Property


	Public ReadOnly Property Setting_SaveSettingsLinkText() As String
		Get
			Return mconst_SaveSettingsLinkText
		End Get
	End Property

	Public ReadOnly Property Status_ProfileIDHandling() As Boolean
        Get
            ' True only for the four named ID modes, and False for any other enum value.
            If mobj_ExcelConversionManager.ProfileIDHandling = WC_CommonConversion_SelvaTix_Excel.ProfileIDHandlingEnum.AutoGenerate _
                Or mobj_ExcelConversionManager.ProfileIDHandling = WC_CommonConversion_SelvaTix_Excel.ProfileIDHandlingEnum.AutoGenerate_CustomID _
                Or mobj_ExcelConversionManager.ProfileIDHandling = WC_CommonConversion_SelvaTix_Excel.ProfileIDHandlingEnum.ProvidedInExcelFile _
                Or mobj_ExcelConversionManager.ProfileIDHandling = WC_CommonConversion_SelvaTix_Excel.ProfileIDHandlingEnum.ProvidedInExcelFile_TestMode _
                Then

                Return True
            Else
                Return False
            End If


        End Get
    End Property

    Public ReadOnly Property Status_MergeOptions() As Boolean
        Get
            ' Returns True regardless of OverwriteExistingData.
            Return True
        End Get
    End Property

    Public ReadOnly Property Status_ExcelFile() As WC_CommonConversion_SelvaTix_Excel.ExcelFileStatusEnum
        Get
            Return mobj_ExcelConversionManager.Status_ExcelFile
        End Get

    End Property

    Public ReadOnly Property Status_SavedSettings() As Boolean
        Get
            Return mbol_SettingSaved
        End Get
    End Property


    Public ReadOnly Property Status_ReadyToConvert() As Boolean
        Get
            Dim blnResult As Boolean = False

            ' All three must hold: file status OK, no pre-validation messages, and no conversion
            ' running. An OK file with one validation message returns False.
            If mobj_ExcelConversionManager.Status_ExcelFile = WC_CommonConversion_SelvaTix_Excel.ExcelFileStatusEnum.OK And _
                mobj_ExcelConversionManager.PreValidationMessages.Count = 0 And _
                mbol_ConversionStarted = False Then

                blnResult = True

            End If

            Return blnResult

        End Get
    End Property

	Public ReadOnly Property Status_ValidExcelFile() As Boolean
		Get
			' Only ExcelFileStatusEnum.OK counts as valid, and every other status makes
			' Setting_ExcelFileText show the invalid text.
			Return (mobj_ExcelConversionManager.Status_ExcelFile = WC_CommonConversion_SelvaTix_Excel.ExcelFileStatusEnum.OK)
		End Get
	End Property

	Public ReadOnly Property Status_ConversionStarted() As Boolean
        Get
            Return mbol_ConversionStarted

        End Get
    End Property

#Region "Custom Properties or Binding 'Excition' - doing this because wpf binding does not seem to be 'liking' the enums"

	''' <summary>
	''' Each of these four booleans is True only when the manager is in its one mode. Each setter
	''' ignores value and selects its own mode, then PropertyChangedProfileIDHandling refreshes all
	''' four.
	''' </summary>
	Public Property ProfileIDHandling_TestMode() As Boolean
		Get
			Return mobj_ExcelConversionManager.ProfileIDHandling = WC_CommonConversion_SelvaTix_Excel.ProfileIDHandlingEnum.ProvidedInExcelFile_TestMode
		End Get
		Set(ByVal value As Boolean)
			mobj_ExcelConversionManager.ProfileIDHandling = WC_CommonConversion_SelvaTix_Excel.ProfileIDHandlingEnum.ProvidedInExcelFile_TestMode
			PropertyChangedProfileIDHandling()
		End Set
	End Property

	Public Property ProfileIDHandling_AutoGenerate() As Boolean
        Get
            Return mobj_ExcelConversionManager.ProfileIDHandling = WC_CommonConversion_SelvaTix_Excel.ProfileIDHandlingEnum.AutoGenerate
        End Get
        Set(ByVal value As Boolean)
            mobj_ExcelConversionManager.ProfileIDHandling = WC_CommonConversion_SelvaTix_Excel.ProfileIDHandlingEnum.AutoGenerate
            PropertyChangedProfileIDHandling()
        End Set
    End Property


    Public Property ProfileIDHandling_CustomID() As Boolean
        Get
            Return mobj_ExcelConversionManager.ProfileIDHandling = WC_CommonConversion_SelvaTix_Excel.ProfileIDHandlingEnum.AutoGenerate_CustomID
        End Get
        Set(ByVal value As Boolean)
            mobj_ExcelConversionManager.ProfileIDHandling = WC_CommonConversion_SelvaTix_Excel.ProfileIDHandlingEnum.AutoGenerate_CustomID
            PropertyChangedProfileIDHandling()
        End Set
    End Property

    Public Property ProfileIDHandling_ProvidedInExcel() As Boolean
        Get
            Return mobj_ExcelConversionManager.ProfileIDHandling = WC_CommonConversion_SelvaTix_Excel.ProfileIDHandlingEnum.ProvidedInExcelFile
        End Get
        Set(ByVal value As Boolean)
            mobj_ExcelConversionManager.ProfileIDHandling = WC_CommonConversion_SelvaTix_Excel.ProfileIDHandlingEnum.ProvidedInExcelFile
            PropertyChangedProfileIDHandling()
        End Set
    End Property


    ''' <summary>
    ''' Used by Setting_ProfileIDText in AutoGenerate_CustomID mode. Setting it refreshes the whole
    ''' profile ID group, so that description updates too.
    ''' </summary>
    Public Property StartingProfileID() As Integer
        Get
            Return mobj_ExcelConversionManager.StartingProfileID

        End Get
        Set(ByVal value As Integer)
            mobj_ExcelConversionManager.StartingProfileID = value
            PropertyChangedProfileIDHandling()

        End Set
    End Property

#End Region

#End Region
End Class
