' Wraps a Crystal Reports ReportDocument for a bound view. It works out which .rpt file to open
' and loads it. It turns the report's parameter definitions into WC_ReportParameter objects the
' user can edit, pushes values, pick lists, record selection and database logon back into the
' report, and saves or deletes a scheduled job for the report. LoadParameters reads the
' definitions of the document that LoadReport opened, so it depends on LoadReport having run
' first. User-entered values build up in each parameter's ParameterCurrentValues through the add
' and remove commands, and they reach the report only when ApplyUserInputParametersCommandMethod
' runs. Handlers wired in LoadParameters keep the command-availability properties in step with
' edits, and OnDispose unhooks them.
Imports System.Collections.ObjectModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.IO
Imports System.Windows
Imports WelviNo
Imports BelreNo
Public Class WC_ReportViewModel
    Inherits WC_ViewModelBase

#Region "Private Variables"

    ''' <summary>
    ''' Typed as Object, so ApplyLogonInfoToTable reads CrystalReportsDoNotUseNativeSqlClient
    ''' through late binding. Both constructors replace this first instance with the config returned
    ''' by WC_EnvironmentManager, and the path constructor also applies the customer's server
    ''' overrides to it.
    ''' </summary>
    Private _environmentConfig As Object = New WC_EnvironmentConfig
    ''' <summary>
    ''' The one document every operation works on. LoadReport fills it from disk. The parameter,
    ''' pick-list, record-selection and logon methods write into it, and the export methods read
    ''' from it.
    ''' </summary>
    Private mobj_Report As New ReportDocument
    Private mobj_ReportManager As New WC_ReportManager
    Private mobj_ApplicationManager As WC_ApplicationManager
    ''' <summary>
    ''' The path exactly as supplied, which may be relative such as "\Reports\Sales.rpt".
    ''' ReportFullPath turns it into the file actually opened, while job lookups and metadata
    ''' matching use this raw form.
    ''' </summary>
    Private mstr_ReportPath As String = ""

    '--new code this is the method to pass all your reportparameter setters
    Private mlst_ReportParameterSetters As New List(Of WC_ReportParameterSetter)
    ''' <summary>
    ''' Applied by SetRecordSelection as the report's record selection formula only when it is not
    ''' blank, before any ProfileID filter is appended.
    ''' </summary>
    Private mstr_SelectionCriteria As String = ""
    Private mbol_ReportUsesSQLCommandInsteadOfATable As Boolean = False
    ''' <summary>
    ''' Chooses which caption InitializingText returns, so the busy message reads as printing rather
    ''' than loading.
    ''' </summary>
    Private mbol_PrintDirectly As Boolean = False
    ''' <summary>
    ''' When True, ReportFullPath stops a same-named file under Reports\Custom from replacing the
    ''' resolved path, and IsCustomReport then follows the non-custom location.
    ''' </summary>
    Private mbol_IgnoreCustomDirectoryLocation As Boolean = False

    ''' <summary>
    ''' When True, SetRecordSelection appends a ProfileID "in" filter built from mlst_ProfileIDs to
    ''' whatever selection formula the report already has.
    ''' </summary>
    Private mbol_GetReportRecordSelection As Boolean = False
    Private mlst_ProfileIDs As New List(Of Integer)
    ''' <summary>
    ''' Set to True by LoadReport once the document and its metadata are in place.
    ''' </summary>
    Private mbol_IsReportLoaded As Boolean = False
    Private mbol_IsIntialized As Boolean = False

    ''' <summary>
    ''' Starts as an empty WC_ReportMeta. LoadReport swaps it for the cached metadata entry whose
    ''' file name matches. Display names, the information and help icons, and the default job
    ''' description all read it.
    ''' </summary>
    Private mobj_ReportMeta As New WC_ReportMeta
    ''' <summary>
    ''' This and the caption fields below are default UI texts, each exposed through a matching
    ''' property so the view can bind to it and a caller can replace it.
    ''' </summary>
    Private mstr_SendReportText As String = "Send Report"
    Private mstr_RefreshReportText As String = "Refresh Report"
    Private mstr_PrintReportText As String = "Print Report"
    Private mstr_ScheduleReportText As String = "Schedule Report"
    Private mstr_ScheduleReportTitleText As String = "Schedule Report"

    Private mstr_ReportParameterPromptSectionTitle As String = "Enter Report Parameter Value(s)"
    Private mstr_ReportParameterPromptColumnParameterNameTitle As String = "Parameter Name"
    Private mstr_ReportParameterPromptColumnParameterValueTitle As String = "Parameter Value(s)"
    Private mstr_ReportParameterPromptColumnParameterCurrentValueTitle As String = "Currently Selected Value(s)"
    Private mstr_ParameterButtonAcceptText As String = "Accept Parameter Values And View Report"
    Private mstr_CustomReportDisplayNamePrefixText As String = "Custom"

    Private mstr_ParameterValueDiscreteAddButtonText As String = "Add Specific Value"
    Private mstr_ParameterValueRangeAddButtonText As String = "Add Range Value"
    Private mstr_ParameterValueDiscreteRemoveButtonText As String = "Remove Selected Value"
    Private mstr_ParameterValueRangeRemoveButtonText As String = "Remove Selected Value"
    Private mstr_ParameterValueDiscreteValueTitle As String = "Enter Specific Value"
    Private mstr_ParameterValueRangeValueStartTitle As String = "Enter Starting Range Value"
    Private mstr_ParameterValueRangeValueEndTitle As String = "Enter Ending Range Value"

    Private mstr_InitializingReportText As String = "Initializing Report..."
    Private mstr_InitializingPrintingText As String = "Initializing Printing..."

    ''' <summary>
    ''' Every parameter field of the main report, rebuilt by LoadParameters. The same
    ''' WC_ReportParameter objects also appear in the needing-input list below, so an edit made
    ''' through either list is seen in both.
    ''' </summary>
    Private mobj_Parameters As New WC_ObservableCollection(Of WC_ReportParameter)
    ''' <summary>
    ''' The subset of Parameters that LoadParameters decided must be prompted for. The add, remove
    ''' and apply commands all operate on this list and on its CollectionView's current item.
    ''' </summary>
    Private mobj_ParametersNeedingUserValues As New WC_ObservableCollection(Of WC_ReportParameter)
    ''' <summary>
    ''' True when the constructor found a stored job for this report and user, or when the view
    ''' turns scheduling on. SaveScheduledJobCommandMethod uses it to choose between saving and
    ''' deleting the job.
    ''' </summary>
    Private mbol_HasJobID As Boolean = False
    ''' <summary>
    ''' Zero means no stored job. SaveScheduledJobCommandMethod copies the job's ID back here after
    ''' an insert or update.
    ''' </summary>
    Private mint_JobID As Integer = 0
    ''' <summary>
    ''' For a new schedule, the constructor fills this with defaults. For an existing schedule, it
    ''' is the stored job with its parameter values cleared.
    ''' </summary>
    Private mobj_Job As New WC_Job
    ''' <summary>
    ''' Copied onto every saved parameter value's UseRelativeDates. LoadParameters forces it to
    ''' False when no date parameter needs user input.
    ''' </summary>
    Private mbol_JobUseRelativeDateParams As Boolean = False
    Private mbol_HasDateParamNeedingUserInput As Boolean = False
    ''' <summary>
    ''' Supplies the scheduler lists and handles the job's persistence. The path constructor sets
    ''' IncludeReportParamValuesInDataMapping on it before the first job lookup.
    ''' </summary>
    Private mobj_JobManager As New WC_JobManager
    ''' <summary>
    ''' This and the next three lists feed the scheduling drop-downs. Only the path constructor
    ''' fills them, so the parameterless constructor leaves them empty.
    ''' </summary>
    Private mobj_JobSchedulerFrequencyCollection As New WC_ObservableCollection(Of WC_NameValue)
    Private mobj_JobSchedulerDayOfMonthCollection As New WC_ObservableCollection(Of WC_NameValue)
    Private mobj_JobSchedulerDayOfWeekCollection As New WC_ObservableCollection(Of WC_NameValue)
    Private mobj_DisplayTypeCollection As New WC_ObservableCollection(Of WC_NameValue)
    ''' <summary>
    ''' Chooses how SetParameterPickListValuesForReport adds defaults: True adds the raw values
    ''' through DefaultValues.AddRange, and False builds typed ParameterDiscreteValue objects and
    ''' calls ApplyDefaultValues.
    ''' </summary>
    Private mbol_AddParameterDefaultValuesWithAddRangeMethod As Boolean = True
    ''' <summary>
    ''' Decides whether ApplyLogonInfoToTable attaches an OLE DB logon property set. The environment
    ''' flag CrystalReportsDoNotUseNativeSqlClient can reset it to False during logon.
    ''' </summary>
    Private mbol_UseNativeSqlClient As Boolean = False
    Private _logManager As New WC_LogManager

#End Region

#Region "Public Properties"

    Public Property Report As ReportDocument
        Get
            Return mobj_Report
        End Get
        Set(value As ReportDocument)
            mobj_Report = value
            OnPropertyChanged("Report")
        End Set
    End Property

    Public Property ReportPath As String
        Get
            Return mstr_ReportPath
        End Get
        Set(value As String)
            mstr_ReportPath = value
            OnPropertyChanged("ReportPath")
        End Set
    End Property

    ''' <summary>
    ''' Starts from the raw path's file name. The metadata menu text replaces it when metadata is
    ''' shown and that text is not blank, and custom reports get the prefix. Example:
    ''' "\Reports\Sales.rpt" resolving into Reports\Custom with no menu text gives "Custom -
    ''' Sales.rpt".
    ''' </summary>
    Public ReadOnly Property ReportDisplayName As String
        Get
            Dim strToReturn As String
            strToReturn = Path.GetFileName(ReportPath)

            If ReportMeta.ShowMetaData Then
                If ReportMeta.CurrentMenuText.Trim <> "" Then
                    strToReturn = ReportMeta.CurrentMenuText
                End If
            End If

            If IsCustomReport Then
                strToReturn = CustomReportDisplayNamePrefixText & " - " & strToReturn
            End If

            Return strToReturn
        End Get
    End Property

    ''' <summary>
    ''' Same rules as ReportDisplayName but starting from the name without its extension, so the
    ''' same example gives "Custom - Sales". The path constructor uses this value as the default job
    ''' title.
    ''' </summary>
    Public ReadOnly Property ReportDisplayNameWithoutFileExtension As String
        Get
            Dim strToReturn As String
            strToReturn = Path.GetFileNameWithoutExtension(ReportPath)

            If ReportMeta.ShowMetaData Then
                If ReportMeta.CurrentMenuText.Trim <> "" Then
                    strToReturn = ReportMeta.CurrentMenuText
                End If
            End If

            If IsCustomReport Then
                strToReturn = CustomReportDisplayNamePrefixText & " - " & strToReturn
            End If

            Return strToReturn
        End Get
    End Property

    ''' <summary>
    ''' Case-insensitive test of the resolved path for a "\custom\" folder segment. Because it reads
    ''' ReportFullPath, it turns True whenever the Reports\Custom override won, and it hits the file
    ''' system on every read.
    ''' </summary>
    Public ReadOnly Property IsCustomReport As Boolean
        Get
            If ReportFullPath.ToLower.Trim.Contains("\custom\") Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' The file name of the raw path, or an empty string when the path is blank. LoadReport matches
    ''' metadata on it, and LoadParameters uses it to look up dynamic pick lists.
    ''' </summary>
    Public ReadOnly Property ReportFileName As String
        Get
            If Not String.IsNullOrEmpty(ReportPath.Trim) Then
                Return Path.GetFileName(ReportPath)
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Recomputed with file-system checks on every read. A leading "\Reports" is anchored to the
    ''' application folder. A copy in the configured Reports sub-folder beats the given path, and
    ''' the given path is used when it exists. Otherwise the unresolved string is returned even
    ''' though it is missing, which makes the path constructor throw. Last, a copy in Reports\Custom
    ''' beats everything unless IgnoreCustomDirectoryLocation is set.
    ''' </summary>
    Public ReadOnly Property ReportFullPath As String
        Get
            Dim strToReturn As String = ""
            'this overrides the basic filepath from the menu system, as its broken on a lot of
            'the configs, adding reports to the path
            If Mid(mstr_ReportPath, 2, 7).ToUpper = "REPORTS" Then
                strToReturn = WC_ApplicationManager.ApplicationInstance.ApplicationFolder.FullName & mstr_ReportPath
            Else
                strToReturn = mstr_ReportPath
            End If

            ' bob is used only for its file name, to build the alternative locations, and for its
            ' existence check.
            Dim bob As FileInfo = New FileInfo(strToReturn)

            ' Built from the bare file name only, so a report from any folder maps to
            ' Reports\Custom\<name>. A custom copy therefore shadows every report that shares its
            ' file name.
            Dim mobj_CustomReportPath As New FileInfo(WC_ApplicationManager.ApplicationInstance.ApplicationFolder.FullName & "\Reports\Custom\" & bob.Name)
            Dim reportsSubPath As String = WC_AssociationInfoManager.GetReportsSubPath()
            Dim mobj_ConfigReportPath As FileInfo
            ' The configured sub-path is optional. When it is blank, mobj_ConfigReportPath stays
            ' Nothing and the Nothing check below skips it.
            If Not String.IsNullOrWhiteSpace(reportsSubPath) Then
                mobj_ConfigReportPath = New FileInfo(String.Format("{0}\Reports\{1}\{2}", WC_ApplicationManager.ApplicationInstance.ApplicationFolder.FullName, reportsSubPath, bob.Name))
            End If

            ' Priority before the custom check: the configured sub-folder copy if it exists, then
            ' the path as resolved if it exists, otherwise the unresolved string unchanged.
            If Not mobj_ConfigReportPath Is Nothing AndAlso mobj_ConfigReportPath.Exists Then
                strToReturn = mobj_ConfigReportPath.FullName
            ElseIf bob.Exists Then
                strToReturn = bob.FullName
            End If

            ' Runs after the checks above, so an existing custom copy wins over both. Setting
            ' IgnoreCustomDirectoryLocation before LoadReport therefore changes which file gets
            ' opened.
            If Not mbol_IgnoreCustomDirectoryLocation Then
                If mobj_CustomReportPath.Exists Then
                    strToReturn = mobj_CustomReportPath.FullName
                End If
            End If

            Return strToReturn
        End Get
    End Property

    Public Property CustomReportDisplayNamePrefixText As String
        Get
            Return mstr_CustomReportDisplayNamePrefixText
        End Get
        Set(value As String)
            ' Both display-name properties embed this prefix, so they are announced along with it.
            mstr_CustomReportDisplayNamePrefixText = value
            OnPropertyChanged("CustomReportDisplayNamePrefixText")
            OnPropertyChanged("ReportDisplayName")
            OnPropertyChanged("ReportDisplayNameWithoutFileExtension")
        End Set
    End Property

    Public Property ReportMeta As WC_ReportMeta
        Get
            Return mobj_ReportMeta
        End Get
        Set(value As WC_ReportMeta)
            ' Only ReportDisplayName is announced here. LoadReport raises the icon and
            ' without-extension properties itself after it assigns the metadata.
            mobj_ReportMeta = value
            OnPropertyChanged("ReportMeta")
            OnPropertyChanged("ReportDisplayName")
        End Set
    End Property

    Public ReadOnly Property ShowInformationIcon As Boolean
        Get
            ' The information icon needs metadata display switched on and a non-blank description.
            If ReportMeta.ShowMetaData And ReportMeta.Descr.Trim <> "" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property ShowHelpIcon As Boolean
        Get
            ' The help icon also needs the link to pass WC_WebUtilities.IsValidURL, the same check
            ' that guards LaunchHelpWebPageCommandMethod. That keeps the icon from offering a link
            ' the command would ignore.
            If ReportMeta.ShowMetaData And ReportMeta.HelpLink.Trim <> "" Then
                If WC_WebUtilities.IsValidURL(ReportMeta.HelpLink) Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Setters are matched to report parameters by trimmed, case-insensitive name. LoadParameters
    ''' uses them to skip prompting for stored-procedure parameters. The two Initialize methods
    ''' write their values and pick lists into the report. SetReportParameterSetterPickListValue
    ''' edits or extends the list.
    ''' </summary>
    Public Property ReportParameterSetters As List(Of WC_ReportParameterSetter)
        Get
            Return mlst_ReportParameterSetters
        End Get
        Set(value As List(Of WC_ReportParameterSetter))
            mlst_ReportParameterSetters = value
            OnPropertyChanged("ParameterPickListValues")
            OnPropertyChanged("ReportParametersNeedingUserInputValue")
        End Set
    End Property

    Public ReadOnly Property Parameters As WC_ObservableCollection(Of WC_ReportParameter)
        Get
            Return mobj_Parameters
        End Get
    End Property

    Public ReadOnly Property ParametersNeedingUserValues As WC_ObservableCollection(Of WC_ReportParameter)
        Get
            Return mobj_ParametersNeedingUserValues
        End Get
    End Property

    ''' <summary>
    ''' True as soon as one prompted parameter allows multiple values, and False for an empty list.
    ''' CollectionChanged re-announces it whenever a parameter value is added or removed.
    ''' </summary>
    Public ReadOnly Property ParametersNeedingUserValuesContainAllowMultipleValueParameters() As Boolean
        Get
            Dim bol_toReturn As Boolean = False
            For Each i As WC_ReportParameter In mobj_ParametersNeedingUserValues
                If i.AllowMultipleValues Then
                    bol_toReturn = True
                    Exit For
                End If
            Next

            Return bol_toReturn
        End Get
    End Property

    Public Property SelectionCriteria As String
        Get
            Return mstr_SelectionCriteria
        End Get
        Set(value As String)
            mstr_SelectionCriteria = value
            OnPropertyChanged("SelectionCriteria")
        End Set
    End Property

    Public Property ReportUsesSQLCommandInsteadOfATable As Boolean
        Get
            Return mbol_ReportUsesSQLCommandInsteadOfATable
        End Get
        Set(value As Boolean)
            mbol_ReportUsesSQLCommandInsteadOfATable = value
            OnPropertyChanged("ReportUsesSQLCommandInsteadOfATable")
        End Set
    End Property

    Public Property PrintDirectly As Boolean
        Get
            Return mbol_PrintDirectly
        End Get
        Set(value As Boolean)
            ' InitializingText depends on this flag, so it is announced as well.
            mbol_PrintDirectly = value
            OnPropertyChanged("PrintDirectly")
            OnPropertyChanged("InitializingText")
        End Set
    End Property

    Public Property IgnoreCustomDirectoryLocation As Boolean
        Get
            Return mbol_IgnoreCustomDirectoryLocation
        End Get
        Set(value As Boolean)
            mbol_IgnoreCustomDirectoryLocation = value
            OnPropertyChanged("IgnoreCustomDirectoryLocation")
        End Set
    End Property

    Public Property GetReportRecordSelection As Boolean
        Get
            Return mbol_GetReportRecordSelection
        End Get
        Set(value As Boolean)
            mbol_GetReportRecordSelection = value
            OnPropertyChanged("GetReportRecordSelection")
        End Set
    End Property

    ''' <summary>
    ''' Read by SetRecordSelection, which joins the IDs into the bracketed list of its "in" filter.
    ''' </summary>
    Public Property ProfileIDs As List(Of Integer)
        Get
            Return mlst_ProfileIDs
        End Get
        Set(value As List(Of Integer))
            mlst_ProfileIDs = value
            OnPropertyChanged("ProfileIDs")
        End Set
    End Property

    Public ReadOnly Property IsIntialized As Boolean
        Get
            Return mbol_IsIntialized
        End Get
    End Property

    Public Property SendReportText As String
        Get
            Return mstr_SendReportText
        End Get
        Set(value As String)
            mstr_SendReportText = value
            OnPropertyChanged("SendReportText")
        End Set
    End Property

    Public Property RefreshReportText As String
        Get
            Return mstr_RefreshReportText
        End Get
        Set(value As String)
            mstr_RefreshReportText = value
            OnPropertyChanged("RefreshReportText")
        End Set
    End Property

    Public Property PrintReportText As String
        Get
            Return mstr_PrintReportText
        End Get
        Set(value As String)
            mstr_PrintReportText = value
            OnPropertyChanged("PrintReportText")
        End Set
    End Property

    Public Property ScheduleReportText As String
        Get
            Return mstr_ScheduleReportText
        End Get
        Set(value As String)
            mstr_ScheduleReportText = value
            OnPropertyChanged("ScheduleReportText")
        End Set
    End Property

    Public Property ScheduleReportTitleText As String
        Get
            Return mstr_ScheduleReportTitleText
        End Get
        Set(value As String)
            mstr_ScheduleReportTitleText = value
            OnPropertyChanged("ScheduleReportTitleText")
        End Set
    End Property

    Public Property ReportParameterPromptSectionTitle As String
        Get
            Return mstr_ReportParameterPromptSectionTitle
        End Get
        Set(value As String)
            mstr_ReportParameterPromptSectionTitle = value
            OnPropertyChanged("ReportParameterPromptSectionTitle")
        End Set
    End Property

    Public Property ReportParameterPromptColumnParameterNameTitle As String
        Get
            Return mstr_ReportParameterPromptColumnParameterNameTitle
        End Get
        Set(value As String)
            mstr_ReportParameterPromptColumnParameterNameTitle = value
            OnPropertyChanged("ReportParameterPromptColumnParameterNameTitle")
        End Set
    End Property

    Public Property ReportParameterPromptColumnParameterValueTitle As String
        Get
            Return mstr_ReportParameterPromptColumnParameterValueTitle
        End Get
        Set(value As String)
            mstr_ReportParameterPromptColumnParameterValueTitle = value
            OnPropertyChanged("ReportParameterPromptColumnParameterValueTitle")
        End Set
    End Property

    Public Property ReportParameterPromptColumnParameterCurrentValueTitle As String
        Get
            Return mstr_ReportParameterPromptColumnParameterCurrentValueTitle
        End Get
        Set(value As String)
            mstr_ReportParameterPromptColumnParameterCurrentValueTitle = value
            OnPropertyChanged("ReportParameterPromptColumnParameterCurrentValueTitle")
        End Set
    End Property

    Public Property ParameterButtonAcceptText As String
        Get
            Return mstr_ParameterButtonAcceptText
        End Get
        Set(value As String)
            mstr_ParameterButtonAcceptText = value
            OnPropertyChanged("ParameterButtonAcceptText")
        End Set
    End Property

    Public Property IsReportLoaded As Boolean
        Get
            Return mbol_IsReportLoaded
        End Get
        Set(value As Boolean)
            mbol_IsReportLoaded = value
            OnPropertyChanged("IsReportLoaded")
        End Set
    End Property

    Public Property ParameterValueDiscreteAddButtonText As String
        Get
            Return mstr_ParameterValueDiscreteAddButtonText
        End Get
        Set(value As String)
            mstr_ParameterValueDiscreteAddButtonText = value
            OnPropertyChanged("ParameterValueDiscreteAddButtonText")
        End Set
    End Property

    Public Property ParameterValueRangeAddButtonText As String
        Get
            Return mstr_ParameterValueRangeAddButtonText
        End Get
        Set(value As String)
            mstr_ParameterValueRangeAddButtonText = value
            OnPropertyChanged("ParameterValueRangeAddButtonText")
        End Set
    End Property

    Public Property ParameterValueDiscreteRemoveButtonText As String
        Get
            Return mstr_ParameterValueDiscreteRemoveButtonText
        End Get
        Set(value As String)
            mstr_ParameterValueDiscreteRemoveButtonText = value
            OnPropertyChanged("ParameterValueDiscreteRemoveButtonText")
        End Set
    End Property

    Public Property ParameterValueRangeRemoveButtonText As String
        Get
            Return mstr_ParameterValueRangeRemoveButtonText
        End Get
        Set(value As String)
            mstr_ParameterValueRangeRemoveButtonText = value
            OnPropertyChanged("ParameterValueRangeRemoveButtonText")
        End Set
    End Property

    Public Property ParameterValueDiscreteValueTitle As String
        Get
            Return mstr_ParameterValueDiscreteValueTitle
        End Get
        Set(value As String)
            mstr_ParameterValueDiscreteValueTitle = value
            OnPropertyChanged("ParameterValueDiscreteValueTitle")
        End Set
    End Property

    Public Property ParameterValueRangeValueStartTitle As String
        Get
            Return mstr_ParameterValueRangeValueStartTitle
        End Get
        Set(value As String)
            mstr_ParameterValueRangeValueStartTitle = value
            OnPropertyChanged("ParameterValueRangeValueStartTitle")
        End Set
    End Property

    Public Property ParameterValueRangeValueEndTitle As String
        Get
            Return mstr_ParameterValueRangeValueEndTitle
        End Get
        Set(value As String)
            mstr_ParameterValueRangeValueEndTitle = value
            OnPropertyChanged("ParameterValueRangeValueEndTitle")
        End Set
    End Property

    ''' <summary>
    ''' Returns the printing caption when PrintDirectly is set, otherwise the report caption. Each
    ''' of the three properties it depends on announces it from its setter.
    ''' </summary>
    Public ReadOnly Property InitializingText As String
        Get
            If PrintDirectly Then
                Return InitializingPrintingText
            Else
                Return InitializingReportText
            End If
        End Get
    End Property

    Public Property InitializingReportText As String
        Get
            Return mstr_InitializingReportText
        End Get
        Set(value As String)
            mstr_InitializingReportText = value
            OnPropertyChanged("InitializingReportText")
            OnPropertyChanged("InitializingText")
        End Set
    End Property

    Public Property InitializingPrintingText As String
        Get
            Return mstr_InitializingPrintingText
        End Get
        Set(value As String)
            mstr_InitializingPrintingText = value
            OnPropertyChanged("InitializingPrintingText")
            OnPropertyChanged("InitializingText")
        End Set
    End Property

    Public Property HasJobID As Boolean
        Get
            Return mbol_HasJobID
        End Get
        Set(value As Boolean)
            mbol_HasJobID = value
            OnPropertyChanged("HasJobID")
        End Set
    End Property

    Public Property JobID As Integer
        Get
            Return mint_JobID
        End Get
        Set(value As Integer)
            mint_JobID = value
            OnPropertyChanged("JobID")
        End Set
    End Property

    Public Property Job As WC_Job
        Get
            Return mobj_Job
        End Get
        Set(value As WC_Job)
            mobj_Job = value
            OnPropertyChanged("Job")
        End Set
    End Property

    Public Property JobUseRelativeDateParams As Boolean
        Get
            Return mbol_JobUseRelativeDateParams
        End Get
        Set(value As Boolean)
            mbol_JobUseRelativeDateParams = value
            OnPropertyChanged("JobUseRelativeDateParams")
        End Set
    End Property

    Public Property HasDateParamNeedingUserInput As Boolean
        Get
            Return mbol_HasDateParamNeedingUserInput
        End Get
        Set(value As Boolean)
            mbol_HasDateParamNeedingUserInput = value
            OnPropertyChanged("HasDateParamNeedingUserInput")
        End Set
    End Property

    Public ReadOnly Property JobSchedulerFrequencyCollection As WC_ObservableCollection(Of WC_NameValue)
        Get
            Return mobj_JobSchedulerFrequencyCollection
        End Get
    End Property

    Public ReadOnly Property JobSchedulerDayOfMonthCollection As WC_ObservableCollection(Of WC_NameValue)
        Get
            Return mobj_JobSchedulerDayOfMonthCollection
        End Get
    End Property

    Public ReadOnly Property JobSchedulerDayOfWeekCollection As WC_ObservableCollection(Of WC_NameValue)
        Get
            Return mobj_JobSchedulerDayOfWeekCollection
        End Get
    End Property

    Public ReadOnly Property DisplayTypeCollection As WC_ObservableCollection(Of WC_NameValue)
        Get
            Return mobj_DisplayTypeCollection
        End Get
    End Property

    ''' <summary>
    ''' Raises no change notification. It only needs to be set before
    ''' InitializeParameterDefaultValues runs to take effect.
    ''' </summary>
    Public Property AddParameterDefaultValuesWithAddRangeMethod As Boolean
        Get
            Return mbol_AddParameterDefaultValuesWithAddRangeMethod
        End Get
        Set(value As Boolean)
            mbol_AddParameterDefaultValuesWithAddRangeMethod = value
        End Set
    End Property

    ''' <summary>
    ''' Read by ApplyLogonInfoToTable, which can reset the backing field to False for the rest of
    ''' the object's life when the environment config asks for it.
    ''' </summary>
    Public Property UseNativeSqlClient As String
        Get
            Return mbol_UseNativeSqlClient
        End Get
        Set(value As String)
            mbol_UseNativeSqlClient = value
        End Set
    End Property

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Loads only the environment config. It performs no file check, scheduler-list fill or job
    ''' lookup, so ReportPath and Job must be set up by the caller.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        Dim environmentManager As New WC_EnvironmentManager
        _environmentConfig = environmentManager.GetEnvironmentConfig


    End Sub

    ''' <summary>
    ''' Order matters. The environment config is fixed first, then the path is set and checked, then
    ''' the scheduler lists are loaded. Last, either the stored job for this report and user is
    ''' picked up, or a new job is given defaults.
    ''' </summary>
    Public Sub New(ReportPath As String)
        MyBase.New()

        Dim environmentManager As New WC_EnvironmentManager
        _environmentConfig = environmentManager.GetEnvironmentConfig

        ' Applies the overrides for the current customer's WebServer1ID to the config, so flags
        ' read later during database logon reflect that server.
        Dim customerManager As New WC_AppManager_CustomerManager()
        Dim customer As WC_AppManager_Customer = customerManager.GetCustomer(BelreNo.WC_ApplicationManager.ApplicationInstance().CustomerID)
        environmentManager.ApplyServerConfigOverrides(customer.WebServer1ID, _environmentConfig)


        ' Me qualifies the property because the parameter shadows it. Going through the setter
        ' also raises ReportPath's change notification before ReportFullPath is evaluated.
        Me.ReportPath = ReportPath
        Dim reportFileInfo As New FileInfo(ReportFullPath)

        ' Fails fast when resolution produced no existing file. No lists are filled and no job is
        ' touched in that case.
        If Not reportFileInfo.Exists Then
            Throw New Exception("The file " & ReportFullPath & " does not exist.")
        End If

        mobj_JobSchedulerFrequencyCollection = New WC_ObservableCollection(Of WC_NameValue)(mobj_JobManager.GetClientFacingJobFrequencyCronList())
        mobj_JobSchedulerDayOfWeekCollection = New WC_ObservableCollection(Of WC_NameValue)(mobj_JobManager.GetClientFacingJobDayOfWeekCronList())
        mobj_JobSchedulerDayOfMonthCollection = New WC_ObservableCollection(Of WC_NameValue)(mobj_JobManager.GetClientFacingJobDayOfMonthCronList())
        mobj_DisplayTypeCollection = New WC_ObservableCollection(Of WC_NameValue)(mobj_JobManager.GetClientFacingJobDisplayTypes())

        ' Set before the job lookup below, whose result's ReportParamValues are read straight
        ' away.
        mobj_JobManager.IncludeReportParamValuesInDataMapping = True

        ' The lookup uses the raw ReportPath, not the resolved full path, so the stored job key
        ' matches whatever form of path the caller passed.
        If mobj_JobManager.JobExistsForReportPathAndUserNum(ReportPath, WC_ApplicationManager.ApplicationInstance.WC_UserNum) Then

            Me.HasJobID = True
            Me.Job = mobj_JobManager.GetJobForReportPathAndUserNum(ReportPath, WC_ApplicationManager.ApplicationInstance.WC_UserNum)
            Me.JobID = Me.Job.JobID


            ' Any stored value flagged with relative dates turns the whole job's flag on. With no
            ' stored values it stays False.
            For Each i As WC_Job_ReportParamValue In Me.Job.ReportParamValues
                If i.ReportParameterValue.UseRelativeDates Then
                    Me.JobUseRelativeDateParams = True
                End If
            Next

            ' Cleared after the flag has been read. SaveScheduledJobCommandMethod rebuilds the
            ' list from the parameters' current values, so the values entered in this session are
            ' the ones that get stored.
            Me.Job.ReportParamValues.Clear()

        Else

            ' LoadReport has not yet replaced ReportMeta here, so Title and Description come from
            ' the default WC_ReportMeta instance rather than the cached report metadata.
            Me.Job.ReportPath = Me.ReportPath
            Me.Job.Title = Me.ReportDisplayNameWithoutFileExtension
            Me.Job.Description = Me.ReportMeta.Descr
            Me.Job.UserNum = WC_ApplicationManager.ApplicationInstance.WC_UserNum
            Me.Job.Email = WC_UserManager.GetUserEmail(Me.Job.UserNum)
            Me.Job.DisplayType = mobj_JobManager.GetClientFacingDisplayTypeCSV

        End If

    End Sub

    ''' <summary>
    ''' Removes the handlers LoadParameters attached, so the parameter objects and their collections
    ''' no longer hold references back to this view model after disposal.
    ''' </summary>
    Protected Overrides Sub OnDispose()
        MyBase.OnDispose()

        For Each tempParameter As WC_ReportParameter In ParametersNeedingUserValues
            RemoveHandler tempParameter.PropertyChanged, AddressOf PropertyValueChanged
            RemoveHandler tempParameter.ParameterCurrentValues.CollectionChanged, AddressOf CollectionChanged
        Next

        For Each tempParameter As WC_ReportParameter In Parameters
            RemoveHandler tempParameter.PropertyChanged, AddressOf PropertyValueChanged

        Next
        RemoveHandler Parameters.CollectionChanged, AddressOf CollectionChanged

        RemoveHandler ParametersNeedingUserValues.CollectionChanged, AddressOf CollectionChanged
    End Sub


#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Opens the resolved file with OpenReportByTempCopy, so the engine works on a temporary copy
    ''' rather than the .rpt itself. It then picks up matching metadata and announces every computed
    ''' property that depends on the path or the metadata.
    ''' </summary>
    Public Sub LoadReport()

        ' Captured once because every read of ReportFullPath repeats the file-system checks. The
        ' log line reads it again.
        Dim strPath As String = ReportFullPath

        _logManager.Info("Loading report " & ReportFullPath)

        mobj_Report.Load(strPath, OpenReportMethod.OpenReportByTempCopy)


        ' Matched on trimmed, case-insensitive file name, and the first match wins. With no match,
        ' ReportMeta keeps its previous value.
        For Each tempInfo As WC_ReportMeta In WC_ReportMetaManager.GetActiveReportsMetaDataListFromCachedXML
            If tempInfo.FileName.ToLower.Trim = ReportFileName.ToLower.Trim Then
                ReportMeta = tempInfo
                Exit For
            End If
        Next

        IsReportLoaded = True

        OnPropertyChanged("Parameters")
        OnPropertyChanged("ParametersNeedingUserValues")
        OnPropertyChanged("ReportPath")
        OnPropertyChanged("IsCustomReport")
        OnPropertyChanged("ReportFullPath")
        OnPropertyChanged("ReportFileName")
        OnPropertyChanged("ReportDisplayName")
        OnPropertyChanged("ShowInformationIcon")
        OnPropertyChanged("ShowHelpIcon")
        OnPropertyChanged("ReportDisplayNameWithoutFileExtension")

    End Sub

    ''' <summary>
    ''' Rebuilds both parameter lists from the loaded report's parameter definitions. For each field
    ''' it fills in the available values by type and decides whether the user must be prompted. It
    ''' then wires up change handlers, which keep the command states and the single-value auto-fill
    ''' working.
    ''' </summary>
    Public Sub LoadParameters()

        ' Both lists are cleared so repeated calls do not duplicate parameters.
        Parameters.Clear()
        ParametersNeedingUserValues.Clear()
        Dim parameterInformation As WC_ReportParameter

        For Each parameterField As ParameterFieldDefinition In Report.DataDefinition.ParameterFields

            parameterInformation = New WC_ReportParameter
            parameterInformation.ParameterName = parameterField.Name
            parameterInformation.ReportName = Report.Name
            ' Report is the main document, so the name is recorded as a sub report name only when
            ' that document is itself a subreport.
            If Report.IsSubreport Then
                parameterInformation.SubReportName = Report.Name
                parameterInformation.IsSubreportParameter = True
            Else
                parameterInformation.SubReportName = ""
                parameterInformation.IsSubreportParameter = False
            End If
            parameterInformation.AllowMultipleValues = parameterField.EnableAllowMultipleValue
            parameterInformation.AllowCustomValues = parameterField.EnableAllowEditingDefaultValue

            If Not parameterField.PromptText Is Nothing Then
                parameterInformation.Description = parameterField.PromptText.Trim
            End If

            ' Maps Crystal's discrete, range or both kinds onto the view's own enum. An unknown
            ' kind throws and leaves the lists partly filled.
            Select Case parameterField.DiscreteOrRangeKind
                Case DiscreteOrRangeKind.DiscreteValue
                    parameterInformation.DiscreteOrRangeType = WC_ReportParameter.DiscreteOrRangeTypeEnum.Discrete
                Case DiscreteOrRangeKind.RangeValue
                    parameterInformation.DiscreteOrRangeType = WC_ReportParameter.DiscreteOrRangeTypeEnum.Range
                Case DiscreteOrRangeKind.DiscreteAndRangeValue
                    parameterInformation.DiscreteOrRangeType = WC_ReportParameter.DiscreteOrRangeTypeEnum.DiscreteOrRange
                Case Else
                    Throw New Exception("DiscreteOrRangeKind Not Known")
            End Select

            ' Asked once per parameter even though the answer depends only on the report's file
            ' name.
            Dim HasParemeterNeedingDynamicPickList As Boolean = mobj_ReportManager.ReportHasParemeterNeedingADynamicPickList(ReportFileName)

            Select Case parameterField.ParameterValueKind
                ' Booleans always offer exactly True and False for the discrete, range-start and
                ' range-end choices.
                Case ParameterValueKind.BooleanParameter
                    parameterInformation.ParameterType = GetType(Boolean)

                    parameterInformation.ParameterAvailableValues_Discrete.Add(True)
                    parameterInformation.ParameterAvailableValues_Discrete.Add(False)

                    parameterInformation.ParameterAvailableValues_RangeStart.Add(True)
                    parameterInformation.ParameterAvailableValues_RangeStart.Add(False)

                    parameterInformation.ParameterAvailableValues_RangeEnd.Add(True)
                    parameterInformation.ParameterAvailableValues_RangeEnd.Add(False)

                ' Currency and number are both exposed as Double. The report's own defaults come
                ' first, then dynamic pick-list entries whose parameter name matches.
                Case ParameterValueKind.CurrencyParameter, ParameterValueKind.NumberParameter
                    parameterInformation.ParameterType = GetType(Double)

                    ' Each default is cast to ParameterDiscreteValue, so a range default in the
                    ' report raises InvalidCastException here.
                    If parameterField.DefaultValues.Count > 0 Then

                        For Each parameterValue As ParameterValue In parameterField.DefaultValues
                            parameterInformation.ParameterAvailableValues_Discrete.Add(CDbl(DirectCast(parameterValue, ParameterDiscreteValue).Value))
                            parameterInformation.ParameterAvailableValues_RangeStart.Add(CDbl(DirectCast(parameterValue, ParameterDiscreteValue).Value))
                            parameterInformation.ParameterAvailableValues_RangeEnd.Add(CDbl(DirectCast(parameterValue, ParameterDiscreteValue).Value))
                        Next

                    End If

                    If HasParemeterNeedingDynamicPickList Then
                        ' Pick-list entries arrive as strings and are matched on trimmed,
                        ' case-insensitive parameter name. CDbl converts them with the current
                        ' culture and throws on text that is not numeric.
                        For Each tempDynamicParamPickList As WC_ReportParameterPickList In mobj_ReportManager.GetDynamicReportParameterPickList(ReportFileName)
                            If tempDynamicParamPickList.ParameterName.ToLower.Trim = parameterField.Name.ToLower.Trim Then
                                For Each tempDefaultValue As String In tempDynamicParamPickList.ParameterPickListValues
                                    parameterInformation.ParameterAvailableValues_Discrete.Add(CDbl(tempDefaultValue))
                                    parameterInformation.ParameterAvailableValues_RangeStart.Add(CDbl(tempDefaultValue))
                                    parameterInformation.ParameterAvailableValues_RangeEnd.Add(CDbl(tempDefaultValue))
                                Next
                            End If
                        Next
                    End If

                ' Date and date-time parameters are both exposed as Date, converted with CDate
                ' under the same rules as the numeric case.
                Case ParameterValueKind.DateParameter, ParameterValueKind.DateTimeParameter
                    parameterInformation.ParameterType = GetType(Date)

                    If parameterField.DefaultValues.Count > 0 Then

                        For Each parameterValue As ParameterValue In parameterField.DefaultValues
                            parameterInformation.ParameterAvailableValues_Discrete.Add(CDate(DirectCast(parameterValue, ParameterDiscreteValue).Value))
                            parameterInformation.ParameterAvailableValues_RangeStart.Add(CDate(DirectCast(parameterValue, ParameterDiscreteValue).Value))
                            parameterInformation.ParameterAvailableValues_RangeEnd.Add(CDate(DirectCast(parameterValue, ParameterDiscreteValue).Value))
                        Next

                    End If

                    If HasParemeterNeedingDynamicPickList Then
                        For Each tempDynamicParamPickList As WC_ReportParameterPickList In mobj_ReportManager.GetDynamicReportParameterPickList(ReportFileName)
                            If tempDynamicParamPickList.ParameterName.ToLower.Trim = parameterField.Name.ToLower.Trim Then
                                For Each tempDefaultValue As String In tempDynamicParamPickList.ParameterPickListValues
                                    parameterInformation.ParameterAvailableValues_Discrete.Add(CDate(tempDefaultValue))
                                    parameterInformation.ParameterAvailableValues_RangeStart.Add(CDate(tempDefaultValue))
                                    parameterInformation.ParameterAvailableValues_RangeEnd.Add(CDate(tempDefaultValue))
                                Next
                            End If
                        Next
                    End If
                ' Strings take the defaults and the pick-list entries as text, with no conversion.
                Case ParameterValueKind.StringParameter

                    parameterInformation.ParameterType = GetType(String)

                    If parameterField.DefaultValues.Count > 0 Then

                        For Each parameterValue As ParameterValue In parameterField.DefaultValues
                            parameterInformation.ParameterAvailableValues_Discrete.Add(DirectCast(parameterValue, ParameterDiscreteValue).Value.ToString)
                            parameterInformation.ParameterAvailableValues_RangeStart.Add(DirectCast(parameterValue, ParameterDiscreteValue).Value.ToString)
                            parameterInformation.ParameterAvailableValues_RangeEnd.Add(DirectCast(parameterValue, ParameterDiscreteValue).Value.ToString)
                        Next

                    End If

                    If HasParemeterNeedingDynamicPickList Then
                        For Each tempDynamicParamPickList As WC_ReportParameterPickList In mobj_ReportManager.GetDynamicReportParameterPickList(ReportFileName)
                            If tempDynamicParamPickList.ParameterName.ToLower.Trim = parameterField.Name.ToLower.Trim Then
                                For Each tempDefaultValue As String In tempDynamicParamPickList.ParameterPickListValues
                                    parameterInformation.ParameterAvailableValues_Discrete.Add(tempDefaultValue)
                                    parameterInformation.ParameterAvailableValues_RangeStart.Add(tempDefaultValue)
                                    parameterInformation.ParameterAvailableValues_RangeEnd.Add(tempDefaultValue)
                                Next
                            End If
                        Next
                    End If
                ' Any other value kind, such as a time parameter, aborts the whole load.
                Case Else
                    Throw New Exception("Parameter Type Not Known")
            End Select

            ' Decides whether to prompt. Linked parameters never prompt. Other
            ' non-stored-procedure parameters prompt only without a current value.
            ' Stored-procedure parameters prompt without a current value, or when they have one
            ' but no setter. A report-defined usage overrides all of these to no prompt.
            Dim bol_NeedsUserInput As Boolean = False

            If parameterField.IsLinked Then
                bol_NeedsUserInput = False
            ElseIf Not parameterField.ParameterType = ParameterType.StoreProcedureParameter Then
                If Not parameterField.HasCurrentValue Then
                    bol_NeedsUserInput = True
                Else
                    bol_NeedsUserInput = False
                End If
            ElseIf Not parameterField.HasCurrentValue Then
                bol_NeedsUserInput = True
            Else
                ' Example: stored-procedure parameter @Region with current value "East". If a
                ' setter exists, no prompt is shown. Without a setter, "East" is added as a
                ' discrete choice and the user is still asked.
                Dim bol_ReportAlreadyHasAParameterSetter As Boolean = False

                For Each tempReportParameterSetter As WC_ReportParameterSetter In Me.ReportParameterSetters
                    If tempReportParameterSetter.ParameterName.ToLower.Trim = parameterField.Name.ToLower.Trim Then
                        bol_ReportAlreadyHasAParameterSetter = True
                    End If
                Next

                If bol_ReportAlreadyHasAParameterSetter = True Then
                    bol_NeedsUserInput = False
                Else
                    ' The first current value is cast to a discrete value and added as text, even
                    ' when ParameterType is Double or Date.
                    parameterInformation.ParameterAvailableValues_Discrete.Add(DirectCast(parameterField.CurrentValues.Item(0), CrystalDecisions.Shared.ParameterDiscreteValue).Value.ToString)
                    bol_NeedsUserInput = True
                End If

            End If

            ' Checked last, so it overrides every branch above.
            If parameterField.ParameterFieldUsage2 = ParameterFieldUsage2.ReportDefined Then
                bol_NeedsUserInput = False
            End If

            If bol_NeedsUserInput Then
                Me.ParametersNeedingUserValues.Add(parameterInformation)
                ' Records that a date prompt exists. The relative-date option for jobs depends on
                ' this flag.
                If parameterInformation.ParameterType Is GetType(Date) Then
                    Me.HasDateParamNeedingUserInput = True
                End If
            End If
            Me.Parameters.Add(parameterInformation)

        Next

        ' Relative dates only make sense for prompted date parameters, so the job flag is dropped
        ' when none exist.
        If Me.HasDateParamNeedingUserInput = False Then
            Me.JobUseRelativeDateParams = False
        End If

        ' A parameter's PropertyChanged drives PropertyValueChanged, which auto-fills single-value
        ' parameters. Changes to its current values go to CollectionChanged, which refreshes the
        ' Can properties.
        For Each tempParameter As WC_ReportParameter In ParametersNeedingUserValues
            AddHandler tempParameter.PropertyChanged, AddressOf PropertyValueChanged
            AddHandler tempParameter.ParameterCurrentValues.CollectionChanged, AddressOf CollectionChanged
            For Each tempParameterValue As WC_ReportParameterValue In tempParameter.ParameterCurrentValues
                AddHandler tempParameterValue.PropertyChanged, AddressOf PropertyValueChanged
            Next
        Next

        For Each tempParameter As WC_ReportParameter In Parameters
            AddHandler tempParameter.PropertyChanged, AddressOf PropertyValueChanged
        Next

        ' Additions and removals on the two lists themselves are also routed to CollectionChanged
        ' for state tracking.
        AddHandler Parameters.CollectionChanged, AddressOf CollectionChanged
        AddHandler ParametersNeedingUserValues.CollectionChanged, AddressOf CollectionChanged

    End Sub

    ''' <summary>
    ''' Example: with ProfileIDs 3 and 7 joined as "3,7", an existing formula "{Order.Total} &gt; 0"
    ''' and a first table that is not a command, the result is "{Order.Total} &gt; 0 AND
    ''' {Profile.ProfileID} in [3,7]".
    ''' </summary>
    Public Sub SetRecordSelection()
        ' A non-blank SelectionCriteria replaces the report's formula first, and the ProfileID
        ' filter is then ANDed onto it.
        If Not SelectionCriteria.Trim = "" Then
            mobj_Report.RecordSelectionFormula = SelectionCriteria
        End If


        If GetReportRecordSelection Then

            ' Only the first table is looked at. A report whose data comes from a SQL command
            ' filters on {Command.ProfileID}, any other on {Profile.ProfileID}.
            Dim strTablename As String = mobj_Report.Database.Tables(0).Name
            Dim strFieldName As String = ""
            Dim strProfileIDs As String = WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False)

            If strTablename.ToUpper = "COMMAND" Then
                strFieldName = "{Command.ProfileID}"
            Else
                strFieldName = "{Profile.ProfileID}"
            End If


            ' Brackets are added only when missing, so a joined string that already has them is
            ' not wrapped twice.
            If Not strProfileIDs.Contains("[") Then
                strProfileIDs = "[" & strProfileIDs
            End If

            If Not strProfileIDs.Contains("]") Then
                strProfileIDs = strProfileIDs & "]"
            End If


            ' With no formula the filter stands alone. Otherwise it is ANDed onto the trimmed
            ' formula, which may be one stored in the report file.
            If mobj_Report.RecordSelectionFormula.Trim = "" Then
                mobj_Report.RecordSelectionFormula = strFieldName & " in " & strProfileIDs
            Else
                mobj_Report.RecordSelectionFormula = mobj_Report.RecordSelectionFormula.Trim & " AND " & strFieldName & " in " & strProfileIDs
            End If

        End If

    End Sub

    ''' <summary>
    ''' Writes each setter's value into the main report and then into every subreport, opened by
    ''' name. Setters whose value is Nothing are skipped, which covers the pick-list-only setters
    ''' created by SetReportParameterSetterPickListValue.
    ''' </summary>
    Public Sub InitializeParameterCurrentValues()

        If Me.ReportParameterSetters.Count > 0 Then
            For Each tempParamSetter As WC_ReportParameterSetter In Me.ReportParameterSetters

                If tempParamSetter.ParameterValue IsNot Nothing Then

                    SetParameteterValueForReport(tempParamSetter.ParameterName, tempParamSetter.ParameterValue, mobj_Report)

                    If Report.Subreports.Count > 0 Then

                        For Each tempSubReport As ReportDocument In Report.Subreports
                            Dim mobj_ReportToAddSubReportTo As ReportDocument = Report.OpenSubreport(tempSubReport.Name)
                            SetParameteterValueForReport(tempParamSetter.ParameterName, tempParamSetter.ParameterValue, mobj_ReportToAddSubReportTo)
                        Next

                    End If

                End If


            Next
        End If
    End Sub

    ''' <summary>
    ''' Writes each setter's pick list as default values into the main report and then into every
    ''' subreport. Setters with an empty pick list are skipped.
    ''' </summary>
    Public Sub InitializeParameterDefaultValues()

        If Me.ReportParameterSetters.Count > 0 Then
            For Each tempParamSetter As WC_ReportParameterSetter In Me.ReportParameterSetters

                If tempParamSetter.ParameterPickListValues.Count > 0 Then

                    Dim listOfValues As New ArrayList

                    listOfValues = WC_ListHelper.ConvertListToArraylist(tempParamSetter.ParameterPickListValues)

                    SetParameterPickListValuesForReport(tempParamSetter.ParameterName, listOfValues, mobj_Report)

                    If Report.Subreports.Count > 0 Then

                        For Each tempSubReport As ReportDocument In Report.Subreports
                            Dim mobj_ReportToAddSubReportTo As ReportDocument = Report.OpenSubreport(tempSubReport.Name)
                            SetParameterPickListValuesForReport(tempParamSetter.ParameterName, listOfValues, mobj_ReportToAddSubReportTo)
                        Next

                    End If

                End If


            Next
        End If
    End Sub

    ''' <summary>
    ''' Applies the application's database credentials to every table of the main report and to
    ''' every table of each subreport, which is opened by name. Exceptions go back to the caller.
    ''' </summary>
    Public Sub LogOnToDatabase(ByVal cr As ReportDocument)
        Try

            For Each tempTable As Table In cr.Database.Tables
                ApplyLogonInfoToTable(tempTable)
            Next

            For Each tempSubReport As ReportDocument In cr.Subreports

                Dim mobj_ReportToAddSubReportTo As ReportDocument = cr.OpenSubreport(tempSubReport.Name)
                For Each tempTable As Table In mobj_ReportToAddSubReportTo.Database.Tables
                    ApplyLogonInfoToTable(tempTable)
                Next

            Next

        Catch exc As Exception
            Throw exc
        End Try
    End Sub

    ''' <summary>
    ''' Builds a SQL ConnectionInfo from the application instance's server, catalog and credentials.
    ''' It optionally attaches an OLE DB logon property set, applies the result to the table, and
    ''' qualifies non-command table locations with the catalog.
    ''' </summary>
    Private Sub ApplyLogonInfoToTable(ByVal Table As Table)

        _logManager.Info("Crystal ApplyLogonInfoToTable " & Table.Name)

        Dim mobj_Tablelogoninfo As TableLogOnInfo = Table.LogOnInfo
        Dim mobj_Connectioninfo As New ConnectionInfo

        With mobj_Connectioninfo
            .DatabaseName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            .ServerName = WC_ApplicationManager.ApplicationInstance.DatabaseServer
            .UserID = WC_ApplicationManager.ApplicationInstance.Username
            .Password = WC_ApplicationManager.ApplicationInstance.Password
            .Type = ConnectionInfoType.SQL
        End With

        ' The reset persists in the field, so once the environment asks for it, every later table
        ' and call also skips the native client.
        If _environmentConfig.CrystalReportsDoNotUseNativeSqlClient = True Then
            mbol_UseNativeSqlClient = False
            _logManager.Info("set mbol_UseNativeSqlClient = false  due to environmentConfig.CrystalReportsDoNotUseNativeSqlClient = True")
        End If

        ' The attribute names and values are passed to the Crystal engine as given. The same set
        ' is attached both nested under QE_LogonProperties and as the connection's
        ' LogonProperties.
        If mbol_UseNativeSqlClient Then

            _logManager.Info("Using Native SqlClient")

            Dim mobj_DbConnectionAttributes As New DbConnectionAttributes
            mobj_DbConnectionAttributes.Collection.Add(New NameValuePair2("Application Intent", "READWRITE"))
            mobj_DbConnectionAttributes.Collection.Add(New NameValuePair2("DataTypeCompatibility", "0"))
            mobj_DbConnectionAttributes.Collection.Add(New NameValuePair2("MARS Connection", "0"))
            mobj_DbConnectionAttributes.Collection.Add(New NameValuePair2("Auto Translate", "-1"))
            mobj_DbConnectionAttributes.Collection.Add(New NameValuePair2("Connect Timeout", "15"))
            mobj_DbConnectionAttributes.Collection.Add(New NameValuePair2("Data Source", mobj_Connectioninfo.ServerName))
            mobj_DbConnectionAttributes.Collection.Add(New NameValuePair2("General Timeout", 0))
            mobj_DbConnectionAttributes.Collection.Add(New NameValuePair2("Initial Catalog", mobj_Connectioninfo.DatabaseName))
            mobj_DbConnectionAttributes.Collection.Add(New NameValuePair2("Integrated Security", False)) 'Since integrated security is false for a sql server catalog, false is proper here.
            mobj_DbConnectionAttributes.Collection.Add(New NameValuePair2("Locale Identifier", "1033"))
            mobj_DbConnectionAttributes.Collection.Add(New NameValuePair2("OLE DB Services", "-5"))
            mobj_DbConnectionAttributes.Collection.Add(New NameValuePair2("Provider", "SQLNCLI10"))
            mobj_DbConnectionAttributes.Collection.Add(New NameValuePair2("Tag with column collation when possible", "0"))
            mobj_DbConnectionAttributes.Collection.Add(New NameValuePair2("Trust Server Certificate", False)) 'this was false by default in the DB connection object
            mobj_DbConnectionAttributes.Collection.Add(New NameValuePair2("Use DSN Default Properties", False))  'no idea if this is right it's default value was false
            mobj_DbConnectionAttributes.Collection.Add(New NameValuePair2("Use Encryption for Data", "0"))   'not sure what this is

            mobj_Connectioninfo.Attributes.Collection.Add(New NameValuePair2("Database DLL", "crdb_ado.dll"))
            mobj_Connectioninfo.Attributes.Collection.Add(New NameValuePair2("QE_DatabaseName", mobj_Connectioninfo.DatabaseName))
            mobj_Connectioninfo.Attributes.Collection.Add(New NameValuePair2("QE_DatabaseType", "OLE DB (ADO)"))
            mobj_Connectioninfo.Attributes.Collection.Add(New NameValuePair2("QE_LogonProperties", mobj_DbConnectionAttributes))
            mobj_Connectioninfo.Attributes.Collection.Add(New NameValuePair2("QE_ServerDescription", mobj_Connectioninfo.ServerName))
            mobj_Connectioninfo.Attributes.Collection.Add(New NameValuePair2("QE_SQLDB", True))
            mobj_Connectioninfo.Attributes.Collection.Add(New NameValuePair2("SSO Enabled", False)) 'this was false by default in the DB connection object

            mobj_Connectioninfo.LogonProperties = mobj_DbConnectionAttributes.Collection

        Else
            _logManager.Info("NOT Using Native SqlClient")
        End If

        ' The new connection is placed onto the table's existing logon info, so other settings on
        ' that object are kept when it is applied.
        mobj_Tablelogoninfo.ConnectionInfo = mobj_Connectioninfo
        Table.ApplyLogOnInfo(mobj_Tablelogoninfo)

        _logManager.Info("Table.ApplyLogOnInfo set")

        ' Not done for command tables or on the native-client path. Example: location
        ' "OldDb.dbo.Customer" with catalog "Sales" becomes "Sales.dbo.Customer", and a bare
        ' "Customer" becomes "Sales.dbo.Customer" because LastIndexOf returns -1.
        If Not Table.Location.ToLower.Trim = "command" AndAlso Not mbol_UseNativeSqlClient Then
            Dim tableName As String = mobj_Connectioninfo.DatabaseName & ".dbo." & Table.Location.Substring(Table.Location.LastIndexOf(".") + 1)
            Table.Location = tableName
            _logManager.Info("Table.Location set to " & tableName)
        End If

    End Sub

    ''' <summary>
    ''' Searches the main report first. It then walks every section's report objects, opens each
    ''' subreport object by name and stops at the first hit. Returns False when no report is loaded.
    ''' </summary>
    Public Function HasParameter(ByVal ParameterName As String)

        Dim bol_ReportHasParameterMain As Boolean = False

        If Not mobj_Report Is Nothing Then

            bol_ReportHasParameterMain = HasParameterInReport(ParameterName, mobj_Report)

            If bol_ReportHasParameterMain = False Then
                For Each section As Section In mobj_Report.ReportDefinition.Sections
                    For Each reportObject As Object In section.ReportObjects
                        ' reportObject is typed Object, so Kind is read through late binding.
                        If reportObject.Kind = ReportObjectKind.SubreportObject Then

                            Dim subReportObj As SubreportObject = CType(reportObject, SubreportObject)
                            Dim mobj_ReportToAddSubReportTo As ReportDocument = mobj_Report.OpenSubreport(subReportObj.Name)
                            bol_ReportHasParameterMain = HasParameterInReport(ParameterName, mobj_ReportToAddSubReportTo)
                            If bol_ReportHasParameterMain Then
                                Exit For
                            End If

                        End If
                    Next
                    If bol_ReportHasParameterMain Then
                        Exit For
                    End If
                Next
            End If
        End If

        Return bol_ReportHasParameterMain
    End Function

    ''' <summary>
    ''' Trimmed, case-insensitive name match against the setter list. Returns False for an empty
    ''' list.
    ''' </summary>
    Public Function HasReportParameterSetter(ByVal ParameterName As String) As Boolean

        Dim bol_ReportAlreadyHasAParameterSetter As Boolean = False

        For Each tempReportParameterSetter As WC_ReportParameterSetter In ReportParameterSetters
            If tempReportParameterSetter.ParameterName.ToLower.Trim = ParameterName.ToLower.Trim Then
                bol_ReportAlreadyHasAParameterSetter = True
                Exit For
            End If
        Next

        Return bol_ReportAlreadyHasAParameterSetter
    End Function

    ''' <summary>
    ''' Replaces the pick list of the first setter with a matching name. Otherwise it appends a new
    ''' setter with no value, which InitializeParameterCurrentValues skips and
    ''' InitializeParameterDefaultValues applies. It must run before that method to affect the
    ''' report.
    ''' </summary>
    Public Sub SetReportParameterSetterPickListValue(ByVal ParameterName As String, ByVal PickListValue As List(Of Object))
        Dim bol_ReportAlreadyHasAParameterSetter As Boolean = False

        For Each tempReportParameterSetter As WC_ReportParameterSetter In ReportParameterSetters
            If tempReportParameterSetter.ParameterName.ToLower.Trim = ParameterName.ToLower.Trim Then
                tempReportParameterSetter.ParameterPickListValues = PickListValue
                bol_ReportAlreadyHasAParameterSetter = True
                Exit For
            End If
        Next

        If bol_ReportAlreadyHasAParameterSetter = False Then
            Dim mobj_NewParameterSetter As New WC_ReportParameterSetter
            mobj_NewParameterSetter.ParameterName = ParameterName
            mobj_NewParameterSetter.SubReportName = ""
            mobj_NewParameterSetter.ParameterValue = Nothing
            mobj_NewParameterSetter.ParameterPickListValues = PickListValue
            ReportParameterSetters.Add(mobj_NewParameterSetter)
        End If

    End Sub

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Upper-cased, trimmed name comparison over the document's parameter fields. It keeps looping
    ''' after a match, and a Nothing document gives False.
    ''' </summary>
    Private Function HasParameterInReport(ByVal ParameterName As String, ByVal ReportObject As ReportDocument) As Boolean

        Dim bol_ReportHasParameter As Boolean = False
        Dim mstr_ParameterName As String = ParameterName
        If Not ReportObject Is Nothing Then
            For Each tempParameterField As ParameterField In ReportObject.ParameterFields
                If tempParameterField.Name.ToUpper.Trim = mstr_ParameterName.ToUpper.Trim Then
                    bol_ReportHasParameter = True
                End If
            Next
        End If

        Return bol_ReportHasParameter
    End Function

    ''' <summary>
    ''' An empty sub report name targets the main document. Any other name opens each subreport
    ''' object whose SubreportName matches exactly and sets the value there.
    ''' </summary>
    Private Sub SetParameterValue(ByVal ParameterName As String, ByVal SubReportNameIfAny As String, ByVal ParameterValue As Object, Optional ByVal ForceParameterToAllowMultipleValues As Boolean = False)

        If Not mobj_Report Is Nothing Then

            If SubReportNameIfAny = "" Then
                SetParameteterValueForReport(ParameterName, ParameterValue, mobj_Report, ForceParameterToAllowMultipleValues)
            Else
                For Each section As Section In mobj_Report.ReportDefinition.Sections
                    For Each reportObject As Object In section.ReportObjects
                        If reportObject.Kind = ReportObjectKind.SubreportObject Then

                            Dim subReportObj As SubreportObject = CType(reportObject, SubreportObject)
                            If subReportObj.SubreportName = SubReportNameIfAny Then
                                Dim mobj_ReportToAddSubReportTo As ReportDocument = mobj_Report.OpenSubreport(SubReportNameIfAny)
                                SetParameteterValueForReport(ParameterName, ParameterValue, mobj_ReportToAddSubReportTo, ForceParameterToAllowMultipleValues)
                            End If

                        End If
                    Next
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Acts only on fields with a matching name (ignoring case and surrounding spaces) that are not
    ''' linked, and only when the given document is not a subreport. It builds a ParameterValues set
    ''' for the field and replaces the field's current values with it.
    ''' </summary>
    Private Sub SetParameteterValueForReport(ByVal ParameterName As String, ByVal ParameterValue As Object, ByVal ReportObject As ReportDocument, Optional ByVal ForceParameterToAllowMultipleValues As Boolean = False)

        Dim str_ParameterName As String = ParameterName
        For Each pfd In ReportObject.DataDefinition.ParameterFields

            Dim tempParameterField As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition = CType(pfd, CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition)

            If tempParameterField.Name.ToUpper.Trim = str_ParameterName.ToUpper.Trim AndAlso ReportObject.IsSubreport = False AndAlso Not tempParameterField.IsLinked Then

                'ok this is the common use case code where we work with all the parameters on the report
                Dim paramValue As ParameterValues = New ParameterValues

                'Lets first see if we need to force the parametter to be multi-value
                If ForceParameterToAllowMultipleValues Then
                    ' Forcing flips the definition itself, so the field stays multi-value for
                    ' later calls on this document.
                    tempParameterField.EnableAllowMultipleValue = True
                End If

                If tempParameterField.EnableAllowMultipleValue Then

                    ' Multi-value example: a List(Of Integer) holding 4 and 9 adds two values. Any
                    ' other object, a string included, is added whole as one value.
                    If TypeOf ParameterValue Is IEnumerable(Of Integer) Then

                        For Each tempID As Integer In CType(ParameterValue, IEnumerable(Of Integer))
                            paramValue.AddValue(tempID)
                        Next

                    Else
                        paramValue.AddValue(ParameterValue)
                    End If

                Else

                    'well lets figure out what type of parameter this is
                    Dim disParamValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                    ' Single values are typed by kind. Number uses CDbl and the date kinds cast to
                    ' Date, with Nothing skipped. A string value that is Nothing throws on
                    ' ToString. Boolean and currency kinds throw.
                    Select Case tempParameterField.ParameterValueKind
                        Case ParameterValueKind.NumberParameter
                            If Not ParameterValue Is Nothing Then
                                disParamValue.Value = CDbl(ParameterValue)
                                paramValue.Add(disParamValue)
                            End If
                        Case ParameterValueKind.DateParameter
                            If Not ParameterValue Is Nothing Then
                                disParamValue.Value = CType(ParameterValue, Date)
                                paramValue.Add(disParamValue)
                            End If
                        Case ParameterValueKind.DateTimeParameter
                            If Not ParameterValue Is Nothing Then
                                Dim tempdatetime As Date = CType(ParameterValue, Date)
                                disParamValue.Value = tempdatetime
                                paramValue.Add(disParamValue)
                            End If
                        Case ParameterValueKind.StringParameter
                            disParamValue.Value = ParameterValue.ToString
                            paramValue.Add(disParamValue)
                        Case Else
                            Throw New Exception("Param type not found.")
                    End Select

                End If

                'now lets blow out any existing values
                'or set the current value
                If paramValue.Count > 0 Then
                    ' Only when at least one value was built, so a skipped Nothing leaves the
                    ' report's existing current value in place.
                    tempParameterField.CurrentValues.Clear()
                    tempParameterField.ApplyCurrentValues(paramValue)
                End If


            End If

        Next
    End Sub

    ''' <summary>
    ''' Same field-matching rule as SetParameteterValueForReport, but it fills the field's default
    ''' values, which are the pick list offered in the report's own prompt.
    ''' </summary>
    Private Sub SetParameterPickListValuesForReport(ByVal ParameterName As String, ByVal ParameterValues As ArrayList, ByVal ReportObject As ReportDocument)

        Dim str_ParameterName As String = ParameterName
        For Each pfd In ReportObject.DataDefinition.ParameterFields

            Dim tempParameterField As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition = CType(pfd, CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition)

            If tempParameterField.Name.ToUpper.Trim = str_ParameterName.ToUpper.Trim AndAlso ReportObject.IsSubreport = False AndAlso Not tempParameterField.IsLinked Then

                If Me.AddParameterDefaultValuesWithAddRangeMethod Then

                    ' AddRange adds the raw values to whatever defaults the field already has,
                    ' without converting them to the field's type.
                    tempParameterField.DefaultValues.AddRange(ParameterValues.ToArray)

                Else

                    ' The typed path converts each entry by kind. Nothing is skipped for numbers
                    ' and dates, blank strings are skipped, and a Nothing string entry throws on
                    ' ToString.
                    Dim paramValue As ParameterValues = New ParameterValues
                    For Each tempValue In ParameterValues
                        'well lets figure out what type of parameter this is
                        Dim disParamValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                        Select Case tempParameterField.ParameterValueKind
                            Case ParameterValueKind.NumberParameter
                                If Not tempValue Is Nothing Then
                                    disParamValue.Value = CDbl(tempValue)
                                    paramValue.Add(disParamValue)
                                End If
                            Case ParameterValueKind.DateParameter
                                If Not tempValue Is Nothing Then
                                    disParamValue.Value = CType(tempValue, Date)
                                    paramValue.Add(disParamValue)
                                End If
                            Case ParameterValueKind.DateTimeParameter
                                If Not tempValue Is Nothing Then
                                    Dim tempdatetime As Date = CType(tempValue, Date)
                                    disParamValue.Value = tempdatetime
                                    paramValue.Add(disParamValue)
                                End If
                            Case ParameterValueKind.StringParameter
                                If Not String.IsNullOrEmpty(tempValue.ToString.Trim) Then
                                    disParamValue.Value = tempValue.ToString
                                    paramValue.Add(disParamValue)
                                End If
                            Case Else
                                Throw New Exception("Param type not found.")
                        End Select
                    Next

                    'now lets blow out any existing values
                    'or set the pick list values
                    If paramValue.Count > 0 Then
                        ' Applied only when something was built, so an all-blank list leaves the
                        ' existing defaults untouched.
                        tempParameterField.ApplyDefaultValues(paramValue)
                    End If

                End If
            End If

        Next

    End Sub

#End Region

#Region "ICommand Properties"

    Private mobj_LaunchHelpWebPageCommand As WC_RelayCommand
    ''' <summary>
    ''' Created lazily and cached. CanExecute is always True, so the view relies on ShowHelpIcon to
    ''' decide whether the command is offered.
    ''' </summary>
    Public ReadOnly Property LaunchHelpWebPageCommand As WC_RelayCommand
        Get
            If mobj_LaunchHelpWebPageCommand Is Nothing Then
                mobj_LaunchHelpWebPageCommand = New WC_RelayCommand(
                            Sub()
                                LaunchHelpWebPageCommandMethod()
                            End Sub, Function(param)
                                         Return True
                                     End Function)
            End If
            Return mobj_LaunchHelpWebPageCommand
        End Get
    End Property

    ''' <summary>
    ''' Runs the link through the shell's default handler, but only when it passes the same URL
    ''' check as ShowHelpIcon.
    ''' </summary>
    Public Sub LaunchHelpWebPageCommandMethod()

        If WC_WebUtilities.IsValidURL(Me.ReportMeta.HelpLink) Then
            System.Diagnostics.Process.Start(Me.ReportMeta.HelpLink)
        End If

    End Sub

    Private mobj_ApplyUserInputParametersCommand As WC_RelayCommand
    Public ReadOnly Property ApplyUserInputParametersCommand As WC_RelayCommand
        Get
            If mobj_ApplyUserInputParametersCommand Is Nothing Then
                mobj_ApplyUserInputParametersCommand = New WC_RelayCommand(
                            Sub()
                                ApplyUserInputParametersCommandMethod()
                            End Sub, Function(param)
                                         Return True
                                     End Function)
            End If
            Return mobj_ApplyUserInputParametersCommand
        End Get
    End Property

    ''' <summary>
    ''' True only when there is at least one prompted parameter and every prompted parameter has at
    ''' least one current value. Example: with two prompted parameters where the second has no
    ''' values, the loop stops there and returns False.
    ''' </summary>
    Public ReadOnly Property CanApplyUserInputParameters() As Boolean
        Get
            Dim bol_toReturn As Boolean = False
            If Me.ParametersNeedingUserValues.Count > 0 Then
                For Each tempParam As WC_ReportParameter In Me.ParametersNeedingUserValues
                    If tempParam.ParameterCurrentValues.Count = 0 Then
                        bol_toReturn = False
                        Exit For
                    Else
                        bol_toReturn = True
                    End If
                Next
            End If

            Return bol_toReturn
        End Get
    End Property

    ''' <summary>
    ''' Copies every prompted parameter's current values into the report, replacing whatever the
    ''' field held. It does not check CanApplyUserInputParameters, so a parameter with no values
    ''' gets an empty set.
    ''' </summary>
    Public Sub ApplyUserInputParametersCommandMethod()

        For Each tempParameter As WC_ReportParameter In Me.ParametersNeedingUserValues
            Dim paramValues As New ParameterValues
            For Each tempParameterValue As WC_ReportParameterValue In tempParameter.ParameterCurrentValues
                ' Values not marked Discrete are sent as range values built from their start and
                ' end.
                If tempParameterValue.DiscreteOrRangeType = WC_ReportParameter.DiscreteOrRangeTypeEnum.Discrete Then
                    Dim disParamValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                    disParamValue.Value = tempParameterValue.ParameterValueDiscrete
                    paramValues.Add(disParamValue)
                Else
                    Dim rangeParamValue As New CrystalDecisions.Shared.ParameterRangeValue
                    rangeParamValue.StartValue = tempParameterValue.ParameterValueRangeStart
                    rangeParamValue.EndValue = tempParameterValue.ParameterValueRangeEnd
                    paramValues.Add(rangeParamValue)
                End If
            Next

            ' The field is looked up by name in the main report's parameter definitions only.
            Me.Report.DataDefinition.ParameterFields(tempParameter.ParameterName).CurrentValues.Clear()
            Me.Report.DataDefinition.ParameterFields(tempParameter.ParameterName).ApplyCurrentValues(paramValues)
        Next
    End Sub

    Private mobj_AddCurrentValueCommand_Discrete As WC_RelayCommand
    Public ReadOnly Property AddCurrentValueCommand_Discrete As WC_RelayCommand
        Get
            If mobj_AddCurrentValueCommand_Discrete Is Nothing Then
                mobj_AddCurrentValueCommand_Discrete = New WC_RelayCommand(
                            Sub(a)
                                AddCurrentValueCommandMethod_Discrete(a)
                            End Sub, Function(param)
                                         Return True
                                     End Function)
            End If
            Return mobj_AddCurrentValueCommand_Discrete
        End Get
    End Property

    ''' <summary>
    ''' Requires a selected row in the view even when a parameter is passed in. PropertyValueChanged
    ''' passes the parameter whose value changed, and the button passes none, so the selected row is
    ''' used. The proposed discrete value is added unless an equal one is already present.
    ''' </summary>
    Public Sub AddCurrentValueCommandMethod_Discrete(Optional Parameter As WC_ReportParameter = Nothing)
        If Not Me.ParametersNeedingUserValues.CollectionView.CurrentItem Is Nothing Then

            Dim mobj_ThisParameter As WC_ReportParameter
            If Parameter Is Nothing Then
                mobj_ThisParameter = CType(Me.ParametersNeedingUserValues.CollectionView.CurrentItem, WC_ReportParameter)
            Else
                mobj_ThisParameter = Parameter
            End If


            Dim tempParameterValue As New WC_ReportParameterValue
            tempParameterValue.ParameterType = mobj_ThisParameter.ParameterType
            tempParameterValue.ParameterName = mobj_ThisParameter.ParameterName
            tempParameterValue.DiscreteOrRangeType = WC_ReportParameter.DiscreteOrRangeTypeEnum.Discrete
            tempParameterValue.ParameterValueDiscrete = mobj_ThisParameter.ProposedCurrentValue_Discrete

            Dim bol_AlreadyHasParameterValue As Boolean = False

            For Each tempPV As WC_ReportParameterValue In mobj_ThisParameter.ParameterCurrentValues
                ' Duplicates are detected by comparing ToString text, so "East" entered twice is
                ' kept once.
                If tempPV.ParameterValueDiscrete.ToString = tempParameterValue.ParameterValueDiscrete.ToString Then
                    bol_AlreadyHasParameterValue = True
                    Exit For
                End If
            Next

            If bol_AlreadyHasParameterValue = False Then
                mobj_ThisParameter.ParameterCurrentValues.Add(tempParameterValue)
            End If

            ' The parameter's own Can properties and this view model's apply flag depend on the
            ' value list, so they are refreshed here.
            mobj_ThisParameter.RaisePropertyChangedEvent("CanAddCurrentValue_Discrete")
            mobj_ThisParameter.RaisePropertyChangedEvent("CanAddCurrentValue_Range")
            mobj_ThisParameter.RaisePropertyChangedEvent("CanRemoveCurrentValue")
            OnPropertyChanged("CanApplyUserInputParameters")
        End If
    End Sub


    Private mobj_AddCurrentValueCommand_Range As WC_RelayCommand
    Public ReadOnly Property AddCurrentValueCommand_Range As WC_RelayCommand
        Get
            If mobj_AddCurrentValueCommand_Range Is Nothing Then
                mobj_AddCurrentValueCommand_Range = New WC_RelayCommand(
                            Sub()
                                AddCurrentValueCommandMethod_Range()
                            End Sub, Function(param)
                                         Return True
                                     End Function)
            End If
            Return mobj_AddCurrentValueCommand_Range
        End Get
    End Property

    ''' <summary>
    ''' Takes no argument, so it always works on the selected parameter, including when
    ''' PropertyValueChanged executes it with a parameter. The start and end come from that
    ''' parameter's proposed range values.
    ''' </summary>
    Public Sub AddCurrentValueCommandMethod_Range()
        If Not Me.ParametersNeedingUserValues.CollectionView.CurrentItem Is Nothing Then
            Dim mobj_ThisParameter As WC_ReportParameter = CType(Me.ParametersNeedingUserValues.CollectionView.CurrentItem, WC_ReportParameter)
            Dim tempParameterValue As New WC_ReportParameterValue
            tempParameterValue.ParameterType = mobj_ThisParameter.ParameterType
            tempParameterValue.ParameterName = mobj_ThisParameter.ParameterName
            tempParameterValue.DiscreteOrRangeType = WC_ReportParameter.DiscreteOrRangeTypeEnum.Range
            tempParameterValue.ParameterValueRangeStart = mobj_ThisParameter.ProposedCurrentValue_RangeStart
            tempParameterValue.ParameterValueRangeEnd = mobj_ThisParameter.ProposedCurrentValue_RangeEnd

            Dim bol_AlreadyHasParameterValue As Boolean = False

            For Each tempPV As WC_ReportParameterValue In mobj_ThisParameter.ParameterCurrentValues
                ' A range counts as a duplicate only when both its start and end text match an
                ' existing value.
                If tempPV.ParameterValueRangeStart.ToString = tempParameterValue.ParameterValueRangeStart.ToString And tempPV.ParameterValueRangeEnd.ToString = tempParameterValue.ParameterValueRangeEnd.ToString Then
                    bol_AlreadyHasParameterValue = True
                    Exit For
                End If
            Next

            If bol_AlreadyHasParameterValue = False Then
                mobj_ThisParameter.ParameterCurrentValues.Add(tempParameterValue)
            End If

            mobj_ThisParameter.RaisePropertyChangedEvent("CanAddCurrentValue_Discrete")
            mobj_ThisParameter.RaisePropertyChangedEvent("CanAddCurrentValue_Range")
            mobj_ThisParameter.RaisePropertyChangedEvent("CanRemoveCurrentValue")
            OnPropertyChanged("CanApplyUserInputParameters")
        End If
    End Sub

    Private mobj_RemoveCurrentValueCommand As WC_RelayCommand
    Public ReadOnly Property RemoveCurrentValueCommand As WC_RelayCommand
        Get
            If mobj_RemoveCurrentValueCommand Is Nothing Then
                mobj_RemoveCurrentValueCommand = New WC_RelayCommand(
                            Sub()
                                RemoveCurrentValueCommandMethod()
                            End Sub, Function(param)
                                         Return True
                                     End Function)
            End If
            Return mobj_RemoveCurrentValueCommand
        End Get
    End Property

    ''' <summary>
    ''' Removes the selected value of the selected parameter. The Can properties are refreshed by
    ''' the CollectionChanged handler on that value list.
    ''' </summary>
    Public Sub RemoveCurrentValueCommandMethod()
        If Not Me.ParametersNeedingUserValues.CollectionView.CurrentItem Is Nothing Then
            Dim mobj_ThisParameter As WC_ReportParameter = CType(Me.ParametersNeedingUserValues.CollectionView.CurrentItem, WC_ReportParameter)
            Dim objRemoveParameterValue As WC_ReportParameterValue = mobj_ThisParameter.ParameterCurrentValues.CollectionView.CurrentItem
            mobj_ThisParameter.ParameterCurrentValues.Remove(objRemoveParameterValue)
        End If
    End Sub

#End Region

#Region "Jobs"

    ''' <summary>
    ''' When HasJobID is set, it builds the cron schedule and appends every parameter's current
    ''' values, not just the prompted ones. It then validates the email and inserts or updates the
    ''' job. When HasJobID is cleared, it deletes any stored job and resets to a fresh WC_Job. A job
    ''' with an ID is written once more at the end.
    ''' </summary>
    Public Sub SaveScheduledJobCommandMethod()
        ' A positive ID means the job came from storage, so it is marked Modified.
        If Me.JobID > 0 Then
            Me.Job.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified

        End If

        If Me.HasJobID Then
            Me.Job.CronSchedule = Me.mobj_JobManager.GetClientFacingJobCronSchedule(Me.Job)
            'ok now lets set the param values
            For Each tempParameter As WC_ReportParameter In Me.Parameters
                For Each tempParameterValue As WC_ReportParameterValue In tempParameter.ParameterCurrentValues
                    Dim tempJobReportParamValue As New WC_Job_ReportParamValue
                    tempJobReportParamValue.JobID = Me.JobID
                    tempJobReportParamValue.ReportParameterValue = tempParameterValue
                    ' Sets the flag on the shared WC_ReportParameterValue object, so the
                    ' parameter's value in the view carries the same setting.
                    tempJobReportParamValue.ReportParameterValue.UseRelativeDates = Me.JobUseRelativeDateParams
                    Me.Job.ReportParamValues.Add(tempJobReportParamValue)
                Next
            Next

            ' Checked before the job manager is called, so an invalid address throws before
            ' anything is inserted or updated.
            If Not WC_EmailUtilities.IsValidEmailOrSemicolonSeperatedListOfEmails(Me.Job.Email) Then
                Throw New Exception("The email '" & Me.Job.Email & "' is invalid.")
            End If

            If Not Me.Job Is Nothing Then
                ' A positive ID is updated when it still exists and inserted otherwise. A zero ID
                ' is always inserted. The resulting ID is then copied back to JobID.
                If Me.Job.JobID > 0 Then
                    If Me.mobj_JobManager.JobExists(Me.Job.JobID) Then
                        'ok lets update
                        Me.mobj_JobManager.Update(Me.Job)
                    Else
                        Me.mobj_JobManager.Insert(Me.Job)
                    End If
                Else
                    Me.mobj_JobManager.Insert(Me.Job)
                End If
                Me.JobID = Me.Job.JobID
            End If
        Else

            ' Both the job's ID and the view model's JobID are deleted when positive. The reset
            ' lets a later save start a brand-new job.
            If Not Me.Job Is Nothing Then
                If Me.Job.JobID > 0 Then
                    Me.mobj_JobManager.DeleteFromJobID(Me.Job.JobID)
                End If
            End If

            If Me.JobID > 0 Then
                Me.mobj_JobManager.DeleteFromJobID(Me.JobID)
            End If

            Me.JobID = 0
            Me.HasJobID = False
            Me.Job = New WC_Job

        End If

        ' Runs after either branch. Only a job left with a positive ID, which comes from the save
        ' branch, is updated again, and reassigning ReportPath re-raises its change notification.
        If Not Me.Job Is Nothing AndAlso Me.Job.JobID > 0 Then
            Me.ReportPath = Me.ReportPath
            Me.mobj_JobManager.Update(Me.Job)
        End If

    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' Handles single-value parameters. When a proposed value changes on a parameter that does not
    ''' allow multiple values, the current values are replaced with the proposal if it can be added.
    ''' Example: switching from "East" to "West" leaves only "West". The apply flag is always
    ''' re-announced.
    ''' </summary>
    Private Sub PropertyValueChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)

        If e.PropertyName = "ProposedCurrentValue_Discrete" Then

            Dim mobj_Parameter As WC_ReportParameter = CType(sender, WC_ReportParameter)

            'if our parameter does not allow multiple values according to the report, and it does allow discrete values, lets assume single value parameter, and try to jam in the value selected
            If Not mobj_Parameter.AllowMultipleValues AndAlso mobj_Parameter.AllowDiscreteValues Then
                mobj_Parameter.ParameterCurrentValues.Clear()
                If mobj_Parameter.CanAddCurrentValue_Discrete Then
                    Me.AddCurrentValueCommand_Discrete.Execute(mobj_Parameter)
                End If
            End If

        ElseIf e.PropertyName = "ProposedCurrentValue_RangeStart" Then
            Dim mobj_Parameter As WC_ReportParameter = CType(sender, WC_ReportParameter)

            'if our parameter does not allow multiple values according to the report, and it does allow discrete values, lets assume single value parameter, and try to jam in the value selected
            If Not mobj_Parameter.AllowMultipleValues AndAlso mobj_Parameter.AllowRangeValues Then
                mobj_Parameter.ParameterCurrentValues.Clear()
                If mobj_Parameter.CanAddCurrentValue_Range Then
                    Me.AddCurrentValueCommand_Range.Execute(mobj_Parameter)
                End If
            End If

        ElseIf e.PropertyName = "ProposedCurrentValue_RangeEnd" Then
            Dim mobj_Parameter As WC_ReportParameter = CType(sender, WC_ReportParameter)

            'if our parameter does not allow multiple values according to the report, and it does allow discrete values, lets assume single value parameter, and try to jam in the value selected
            If Not mobj_Parameter.AllowMultipleValues AndAlso mobj_Parameter.AllowRangeValues Then
                mobj_Parameter.ParameterCurrentValues.Clear()
                If mobj_Parameter.CanAddCurrentValue_Range Then
                    Me.AddCurrentValueCommand_Range.Execute(mobj_Parameter)
                End If
            End If
        End If

        Me.OnPropertyChanged("CanApplyUserInputParameters")

    End Sub

    ''' <summary>
    ''' Items whose direct base type is WC_DataStructureBase get their ObjectCollectionState set
    ''' from the change action. Parameter values added or removed also refresh the selected
    ''' parameter's Can properties and the two view-model flags.
    ''' </summary>
    Private Sub CollectionChanged(ByVal Sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)

        'this should make it unnecessary to code collection change events at the UI level, typically in xaml
        'if an object in the collection implements the object collection element functionality, then it
        'automatically updates its WC_DataStructureBase.ObjectCollectionState

        If Not e.NewItems Is Nothing Then
            For Each tempObject As Object In e.NewItems
                'if newitem is not a datastructure base, we cant track it 
                If tempObject.GetType.BaseType Is GetType(WC_DataStructureBase) Then
                    Select Case e.Action
                        Case Specialized.NotifyCollectionChangedAction.Add

                            ' tempObject is typed Object, so ObjectCollectionState is set through
                            ' late binding.
                            tempObject.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Case Specialized.NotifyCollectionChangedAction.Remove
                            'lets check and see if this object is from a data store? Its just memory
                            'well lets handle the situation anyways
                            'lets mark the state as marked for deletion
                            tempObject.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                    End Select
                End If

                'ok let make sure and hit on a couple properties in the containing parameter that will impact the UI
                If tempObject.GetType Is GetType(WC_ReportParameterValue) Then
                    CType(Me.ParametersNeedingUserValues.CollectionView.CurrentItem, WC_ReportParameter).RaisePropertyChangedEvent("CanAddCurrentValue_Discrete")
                    CType(Me.ParametersNeedingUserValues.CollectionView.CurrentItem, WC_ReportParameter).RaisePropertyChangedEvent("CanAddCurrentValue_Range")
                    CType(Me.ParametersNeedingUserValues.CollectionView.CurrentItem, WC_ReportParameter).RaisePropertyChangedEvent("CanRemoveCurrentValue")
                    OnPropertyChanged("CanApplyUserInputParameters")
                    OnPropertyChanged("ParametersNeedingUserValuesContainAllowMultipleValueParameters")
                End If
            Next
        End If

        ' Removed items follow the same rules. A Remove action marks them Removed so a later save
        ' can tell they are gone.
        If Not e.OldItems Is Nothing Then
            For Each tempObject As Object In e.OldItems
                'if newitem is not a datastructure base, we cant track it 
                If tempObject.GetType.BaseType Is GetType(WC_DataStructureBase) Then
                    Select Case e.Action
                        Case Specialized.NotifyCollectionChangedAction.Add

                            tempObject.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Case Specialized.NotifyCollectionChangedAction.Remove
                            'lets check and see if this object is from a data store? Its just memory
                            'well lets handle the situation anyways
                            'lets mark the state as marked for deletion
                            tempObject.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                    End Select
                End If

                'ok let make sure and hit on a couple properties in the containing parameter that will impact the UI
                If tempObject.GetType Is GetType(WC_ReportParameterValue) Then
                    CType(Me.ParametersNeedingUserValues.CollectionView.CurrentItem, WC_ReportParameter).RaisePropertyChangedEvent("CanAddCurrentValue_Discrete")
                    CType(Me.ParametersNeedingUserValues.CollectionView.CurrentItem, WC_ReportParameter).RaisePropertyChangedEvent("CanAddCurrentValue_Range")
                    CType(Me.ParametersNeedingUserValues.CollectionView.CurrentItem, WC_ReportParameter).RaisePropertyChangedEvent("CanRemoveCurrentValue")
                    OnPropertyChanged("CanApplyUserInputParameters")
                    OnPropertyChanged("ParametersNeedingUserValuesContainAllowMultipleValueParameters")
                End If
            Next
        End If

    End Sub

#End Region

#Region "Functions"

    ''' <summary>
    ''' Each export writes the current document to FilePath in the named format. The report must
    ''' already be loaded, parameterised and logged on for the data to be fetched.
    ''' </summary>
    Public Sub ExportToExcel(ByVal FilePath As String)
        Report.ExportToDisk(ExportFormatType.Excel, FilePath)
    End Sub
    Public Sub ExportToPDF(ByVal FilePath As String)
        Report.ExportToDisk(ExportFormatType.PortableDocFormat, FilePath)
    End Sub
    ''' <summary>
    ''' HTML40 is the engine's HTML 4.0 export format.
    ''' </summary>
    Public Sub ExportToHTML(ByVal FilePath As String)
        Report.ExportToDisk(ExportFormatType.HTML40, FilePath)
    End Sub

#End Region

End Class
