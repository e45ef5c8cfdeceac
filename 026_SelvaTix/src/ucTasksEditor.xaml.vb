Imports System.Windows
Imports BelreNo
Imports WelviNo
Imports BeltaNo
Imports System.ComponentModel
Imports Telerik.Windows.Controls
Imports Telerik.Windows.Data
Imports System.Data.SqlClient

''' <summary>
''' Edits the tasks whose IDs are in mlst_TaskIDs. The navigator moves between them, and every bound
''' field feeds OnDataUpdate through SourceUpdated in the XAML.
''' </summary>
Public Class ucTasksEditor
    Inherits WC_UserControl

#Region "Class Declaration"

#Region "Class Member Declarations"

    Private mobj_DataManager As New WC_TaskManager
    ''' <summary>
    ''' There are separate workers for loading and saving, so each has its own DoWork and completion
    ''' handlers.
    ''' </summary>
    Private WithEvents mobj_BackgroundWorker_DataManagerGetData As New WC_WPFBackgroundWorker
    Private WithEvents mobj_BackgroundWorker_DataManagerSaveData As New WC_WPFBackgroundWorker

    Private mobj_UserManager As New WC_UserManager
    Private mobj_ProjectManager As New WC_ProjectManager
    Private mobj_SalesManager As New WC_SalesOpportunityManager
    Private mobj_ProfileManager As New WC_ProfileManager

    ''' <summary>
    ''' This is the working list of tasks. SetMainDataBinding copies it into
    ''' mobj_DataManager.TasksCollection, which is what the screen and Save use.
    ''' </summary>
    Private mlst_Tasks As New List(Of WC_Task)
    Private mlst_TaskTypes As New List(Of String)
    ''' <summary>
    ''' These IDs decide which tasks GetMainData reloads. While the list is empty, mlst_Tasks is
    ''' never replaced from the data store.
    ''' </summary>
    Private mlst_TaskIDs As New List(Of Integer)
    ''' <summary>
    ''' Each list is filled from its own ToList call, so every user dropdown gets its own list
    ''' object.
    ''' </summary>
    Private mlst_Users1 As New List(Of WC_User)
    Private mlst_Users2 As New List(Of WC_User)
    Private mlst_Users3 As New List(Of WC_User)
    Private mlst_Users4 As New List(Of WC_User)
    Private mlst_Users5 As New List(Of WC_User)
    Private mlst_Hours1 As New List(Of Double)
    Private mlst_Hours2 As New List(Of Double)
    Private mlst_Projects As New List(Of WC_PickList)
    Private mlst_SalesOpportuniies As New List(Of WC_PickList)
    Private mlst_MilestoneProjectTasks As New List(Of WC_PickList)
    Private mlst_RelatedProfiles As New List(Of WC_PickList)
    Private mlst_ImpactTypes As New List(Of String)
    Private mlst_SeverityTypes As New List(Of String)
    Private mlst_LevelOfEffortTypes As New List(Of String)
    Private mlst_MagnitudeTypes As New List(Of String)
    ''' <summary>
    ''' When this is zero, binding selects the last task in the collection.
    ''' </summary>
    Private mint_SelectedTaskID As Integer = 0
    Private mint_PreviouslySelectedProjectID As Integer = 0

#End Region 'Class Member Declarations

#Region "Constructors"
#End Region ' Constructors

#Region "Properties"
    Public Property SelectedTaskID As Integer
        Get
            Return mint_SelectedTaskID
        End Get
        Set(value As Integer)
            mint_SelectedTaskID = value
        End Set
    End Property

    ''' <summary>
    ''' The ID must convert to Integer to enter the list. Duplicates are not checked. A session
    ''' tracking row is written on every call, not only when saving.
    ''' </summary>
    Public Sub AddTaskID(TaskID As Object)
        mlst_TaskIDs.Add(TaskID)
        ' SESSION_TRACKING
        WC_WPFCommonDataManager.WC_SessionManager.AddUserTaskSessionTrackingData(WC_WPFCommonDataManager.WC_SessionManager.ActiveSessionID,
                                                                       Me.Title, TaskID)
    End Sub

    ''' <summary>
    ''' Callers get the live list, not a copy, so changing it changes which tasks the next load
    ''' fetches.
    ''' </summary>
    Public ReadOnly Property TaskIDs As List(Of Integer)
        Get
            Return mlst_TaskIDs
        End Get
    End Property
#End Region 'Properties

#Region "Methods"
    ''' <summary>
    ''' The catalog name is trimmed and upper-cased before the match. For any other catalog, the
    ''' survey checkbox and tab index 5 (the Details tab in the XAML) are hidden.
    ''' </summary>
    Private Sub Me_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.LoadedInitally
        Me.LoadData()
        Select Case WC_ApplicationManager.ApplicationInstance.InitialCatalog.ToUpper.Trim
            Case "WELRANO", "CWTDB"
                chkAddClosedTaskSurvey.Visibility = Windows.Visibility.Visible
            Case Else
                chkAddClosedTaskSurvey.Visibility = Windows.Visibility.Collapsed
                CType(tcTaskAdditionalData.Items.Item(5), WC_TabItem).Visibility = Windows.Visibility.Collapsed
        End Select
    End Sub

    ''' <summary>
    ''' The prompt appears only when the collection reports changes. Otherwise the close goes ahead
    ''' without a question.
    ''' </summary>
    Private Sub Me_Closed(sender As Object, e As EventArgs) Handles Me.OnWorkspaceClosing

        ' Check to see if the current record has changed
        ' Need to follow edit - prompt - if changes save changes
        If WC_DataStructureBase.ObjectCollectionHasChanges(mobj_DataManager.TasksCollection.ToList) Then
            Select Case WC_WPFDisplayMessage.DisplayYesNoCancelConfirmation("Do you want to save your changes?", Nothing)
                Case Windows.MessageBoxResult.Yes
                    WC_WPFApplicationHelper.ShowStatusProgressBar()
                    ' RunWorkerAsync returns at once. WorkspaceCanClose is set before the save
                    ' completes.
                    mobj_BackgroundWorker_DataManagerSaveData.RunWorkerAsync()
                    WC_WPFApplicationHelper.StopStatusProgressBar_DefaultPause()
                    Me.WorkspaceCanClose = True
                Case Windows.MessageBoxResult.No
                    Me.WorkspaceCanClose = True
                Case Windows.MessageBoxResult.Cancel
                    Me.WorkspaceCanClose = False
            End Select
        End If
    End Sub

    ''' <summary>
    ''' This runs off the UI thread, so GetMainData fills lists only and never touches controls.
    ''' </summary>
    Private Sub mobj_BackgroundWorker_TasksManagerGetData_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles mobj_BackgroundWorker_DataManagerGetData.DoWork
        GetMainData()
    End Sub

    Private Sub mobj_BackgroundWorker_TasksManagerGetData_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles mobj_BackgroundWorker_DataManagerGetData.RunWorkerCompleted
        ' If the load failed, nothing is rebound, and the previous data stays on screen.
        If e.Error Is Nothing = False Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
        Else
            SetMainDataBinding()
        End If
    End Sub

    Private Sub mobj_BackgroundWorker_TasksManagerSaveData_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles mobj_BackgroundWorker_DataManagerSaveData.DoWork
        ' Save gets a ToList snapshot, not the bound collection itself.
        mobj_DataManager.Save(mobj_DataManager.TasksCollection.ToList)
    End Sub

    ''' <summary>
    ''' DisableSave and the DataContext reset happen whether or not the save raised an error.
    ''' </summary>
    Private Sub mobj_BackgroundWorker_DataManagerSaveData_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles mobj_BackgroundWorker_DataManagerSaveData.RunWorkerCompleted
        If e.Error Is Nothing = False Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
        Else
            ' SESSION_TRACKING
            For Each rPBDS_Process_Tasks As WC_Task In mobj_DataManager.TasksCollection
                WC_WPFCommonDataManager.WC_SessionManager.AddUserTaskSessionTrackingData(WC_WPFCommonDataManager.WC_SessionManager.ActiveSessionID, Me.GetType().ToString(), rPBDS_Process_Tasks.TaskId)
            Next
            ' SESSION_TRACKING
            ' Create any emails for closed tasks
            For Each rPBDS_Process_TaskClosingNotification As WC_TaskClosingNotification In mobj_DataManager.TaskClosingNotifications
                Dim rfrm_EmailAlert As New Belbenix.frmTaskClosed
                rfrm_EmailAlert.txtTO.Text = rPBDS_Process_TaskClosingNotification.EmailTo
                ' The survey checkbox switches every notification form in this batch to HTML.
                If chkAddClosedTaskSurvey.IsChecked = True Then
                    rfrm_EmailAlert.IsHTML = True
                End If
                rfrm_EmailAlert.txtMessage.Text = rPBDS_Process_TaskClosingNotification.Message
                rfrm_EmailAlert.txtSubject.Text = rPBDS_Process_TaskClosingNotification.Subject
                ' For example, task 42 shows as "Task ID 42".
                rfrm_EmailAlert.lblTaskID.Text = "Task ID " & rPBDS_Process_TaskClosingNotification.TaskID.ToString()
                rfrm_EmailAlert.cmdSend.Focus()
                rfrm_EmailAlert.ShowDialog()
            Next
        End If
        Me.navDataNavigator.DisableSave()
        Me.DataContext = mobj_DataManager.TasksCollection
    End Sub

    ''' <summary>
    ''' Cancel also calls this. If mlst_TaskIDs is empty, the same mlst_Tasks objects are rebound as
    ''' they stand.
    ''' </summary>
    Public Sub LoadData()
        mobj_BackgroundWorker_DataManagerGetData.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' A ProfileID of 0 leaves the task without a profile. The new task is selected only when
    ''' SelectedTaskID is 0, because otherwise binding selects that ID instead.
    ''' </summary>
    Public Sub AddNew(ProfileID As Integer)
        ' This routine will add a new contact record to the application
        ' Variable Declarations
        Dim robj_NewRecord As New WC_Task
        ' Set the international values
        SetDefaultNewValues(robj_NewRecord, 0, ProfileID)
        ' The new record goes into mlst_Tasks, not TasksCollection, because SetMainDataBinding
        ' clears and rebuilds TasksCollection from this list.
        mlst_Tasks.Add(robj_NewRecord)

        Me.SetMainDataBinding()
        Me.navDataNavigator.EnableSave()
    End Sub

    ''' <summary>
    ''' The new task is linked to ProjectID and has no profile.
    ''' </summary>
    Public Sub AddNewProjectTask(ProjectID As Integer)
        ' This routine will add a new contact record to the application
        ' Variable Declarations
        Dim robj_NewRecord As New WC_Task
        ' Set the international values
        SetDefaultNewValues(robj_NewRecord, ProjectID)
        mlst_Tasks.Add(robj_NewRecord)

        Me.SetMainDataBinding()
        Me.navDataNavigator.EnableSave()
    End Sub

    ''' <summary>
    ''' Every user field starts as the current user, and every date starts as today with no time
    ''' part. An ID of 0 means no project or no profile.
    ''' </summary>
    Private Sub SetDefaultNewValues(obj As WC_Task, Optional ProjectID As Integer = 0, Optional ProfileID As Integer = 0)
        obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
        obj.UserNum = WC_ApplicationManager.ApplicationInstance.WC_UserNum
        obj.AssignedBy = WC_ApplicationManager.ApplicationInstance.WC_UserNum
        obj.ConfirmedBy = WC_ApplicationManager.ApplicationInstance.WC_UserNum
        obj.StartedBy = WC_ApplicationManager.ApplicationInstance.WC_UserNum
        obj.ReminderFlag = True
        obj.Reminder = DateTime.Today
        obj.ClosedBy = WC_ApplicationManager.ApplicationInstance.WC_UserNum
        obj.DateDue = DateTime.Today
        obj.OriginalDateDue = DateTime.Today
        obj.EstimatedStartDate = DateTime.Today
        obj.FirstResponse = DateTime.Today
        obj.InitialRequest = DateTime.Today
        obj.ProjectID = ProjectID
        obj.ProfileID = ProfileID
        ' The name is looked up only for a positive ID, so new tasks without a profile keep their
        ' default name.
        If ProfileID > 0 Then obj.ProfileName = WC_ProfileManager.GetProfileReportName(ProfileID)
        ' Set the default task type
        If ddTaskType.Items.Count > 0 Then
            obj.TaskType = ddTaskType.Items.Item(0).ToString
        End If
    End Sub

    ''' <summary>
    ''' Until the navigator reports its initial binding, source updates are ignored. This keeps the
    ''' binding step itself from marking records as modified.
    ''' </summary>
    Private Sub OnDataUpdate()
        ' This sub will handle setting fields for data updates
        If Me.navDataNavigator.IntialBindingSet = True Then
            ' If no tasks then just exit the sub
            If mobj_DataManager.TasksCollection.Count = 0 Then
                Me.navDataNavigator.DisableSave()
                Exit Sub
            End If

            ' This assumes a WC_Task is selected whenever the collection is not empty.
            CType(Me.navDataNavigator.SelectedItem, WC_Task).ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified
            Me.navDataNavigator.EnableSave()
        End If
    End Sub

    Private Sub navDataNavigator_RecordNavigated(sender As Object, e As RoutedEventArgs) Handles navDataNavigator.RecordNavigated
        GetChildRelatedData()
    End Sub

    ''' <summary>
    ''' Pick lists load once, guarded by the task type count. The task list reloads on every call
    ''' where IDs are present.
    ''' </summary>
    Private Sub GetMainData()
        ' This sub will hold and load main pick list data
        ' Variable Declarations
        ' If on the initial load or not data load the data needed for other pick lists
        If mlst_TaskTypes.Count = 0 Then
            ' Fill users
            mobj_UserManager.FillUsersCollection(mobj_UserManager.UsersCollection, True, False, "None")
            ' Fill task types
            mlst_TaskTypes = mobj_DataManager.GetTaskTypes(False, "")
            'Fill Hours pick list
            Dim dblHoursSpent As Double = 0 ' For post of hours spent on a task
            Dim dblHoursProjected As Double = 0 ' For projected hours expected needed to complete a task
            ' The step is 0.25, which is exact in binary, so the sum reaches 24 exactly. Each list
            ' holds 97 values: 0, 0.25, 0.5 … 24.
            While dblHoursProjected <= 24
                mlst_Hours1.Add(dblHoursProjected)
                mlst_Hours2.Add(dblHoursSpent)
                dblHoursProjected = dblHoursProjected + 0.25
                dblHoursSpent = dblHoursSpent + 0.25
            End While
            mlst_Users1 = mobj_UserManager.UsersCollection.ToList
            mlst_Users2 = mobj_UserManager.UsersCollection.ToList
            mlst_Users3 = mobj_UserManager.UsersCollection.ToList
            mlst_Users4 = mobj_UserManager.UsersCollection.ToList
            mlst_Users5 = mobj_UserManager.UsersCollection.ToList

            mlst_Projects = mobj_ProjectManager.GetProjectsSelectorList()

            ' Add in task magnitude codes
            mlst_MagnitudeTypes.Add("")
            ' The first entry of each rating list is an empty string, which allows no value to be
            ' chosen.
            mlst_MagnitudeTypes.Add("Low")
            mlst_MagnitudeTypes.Add("Medium")
            mlst_MagnitudeTypes.Add("High")
            ' Below are PELNOVEL only fields
            mlst_ImpactTypes.Add("")
            mlst_ImpactTypes.Add("Low")
            mlst_ImpactTypes.Add("Medium")
            mlst_ImpactTypes.Add("High")
            ' Add in the LOP
            mlst_LevelOfEffortTypes.Add("")
            mlst_LevelOfEffortTypes.Add("Low")
            mlst_LevelOfEffortTypes.Add("Medium")
            mlst_LevelOfEffortTypes.Add("High")
            ' Add in task severity codes
            mlst_SeverityTypes.Add("")
            mlst_SeverityTypes.Add("Low")
            mlst_SeverityTypes.Add("Medium")
            mlst_SeverityTypes.Add("High")
        End If
        ' Without IDs, mlst_Tasks keeps whatever it already holds, including records added by
        ' AddNew.
        If mlst_TaskIDs.Count > 0 Then
            ' Only load main data if specific task is selected as task criteria
            mlst_Tasks.Clear()
            mlst_Tasks = WC_TaskManager.GetTaskList(mlst_TaskIDs)
        End If
    End Sub

    ''' <summary>
    ''' This runs after binding, on navigation, and after any change to hours. Child lists are
    ''' cleared first so that nothing from the previous task stays shown.
    ''' </summary>
    Private Sub GetChildRelatedData()
        If Me.navDataNavigator.SelectedItem Is Nothing = False Then
            ' Clear out any data that is Profile specific like Chapters, Schedule, and Team Data
            mlst_MilestoneProjectTasks.Clear()
            mlst_SalesOpportuniies.Clear()
            mlst_RelatedProfiles.Clear()
            mobj_DataManager.TaskHours.Clear()
            mobj_DataManager.TaskContacts.Clear()
            Dim robj_Task As WC_Task = Me.navDataNavigator.SelectedItem
            ' Hours spent can be picked only for a task not yet saved (TaskId 0). Saved tasks log
            ' hours through the Hours tab.
            If robj_Task.TaskId = 0 Then
                ddHoursSpent.IsEnabled = True
            Else
                ddHoursSpent.IsEnabled = False
            End If

            ' Fill the Sales Manager Sales Opportnities for the Task
            mlst_MilestoneProjectTasks = mobj_DataManager.GetRelatedProjectMilestoneTasksFromProjectID(robj_Task.ProjectID, True, "None")
            mlst_SalesOpportuniies = mobj_SalesManager.GetSalesOpportunityPickListForTask(robj_Task.TaskId, True, "None")
            mlst_RelatedProfiles = mobj_ProfileManager.GetRelatedProfilesPickListFromTaskID(robj_Task.TaskId, True, "None")

            ' Fill the Milestone Task and Project Task Data
            Dim rlst_TaskIDs As New List(Of Integer)
            rlst_TaskIDs.Add(robj_Task.TaskId)


            mobj_DataManager.FillTaskContacts(mobj_DataManager.TaskContacts, rlst_TaskIDs)
            mobj_DataManager.FillTaskHours(mobj_DataManager.TaskHours, rlst_TaskIDs)

            ' Bind the pick list data for related tasks and sales opportunities
            ddParentMilestone.ItemsSource = mlst_MilestoneProjectTasks
            ddSalesOpportunity.ItemsSource = mlst_SalesOpportuniies
            ddOrgContact.ItemsSource = mlst_RelatedProfiles

            ' Load the task contacts and hours into their grid views
            dgContacts.ItemsSource = mobj_DataManager.TaskContactsView
            dgTaskHours.ItemsSource = mobj_DataManager.TaskHoursView
        End If

    End Sub

    ''' <summary>
    ''' This must run on the UI thread. TasksCollection is cleared and refilled in place rather than
    ''' replaced, so the DataContext and the navigator keep pointing at the same collection.
    ''' </summary>
    Private Sub SetMainDataBinding()
        ' This routine will handle the data binding for the main data belonging to a specific
        ' profile being edited
        'Clear the tasks from the data manager collection
        ddAssignedTo.ItemsSource = mlst_Users1
        ddAssignedBy.ItemsSource = mlst_Users2
        ddConfirmedBy.ItemsSource = mlst_Users3
        ddStartedBy.ItemsSource = mlst_Users4
        ddClosedBy.ItemsSource = mlst_Users5
        ddTaskType.ItemsSource = mlst_TaskTypes
        ddHoursProjected.ItemsSource = mlst_Hours1
        ddHoursSpent.ItemsSource = mlst_Hours2
        ddProject.ItemsSource = mlst_Projects
        ddImpact.ItemsSource = mlst_ImpactTypes
        ddLevelOfEffort.ItemsSource = mlst_LevelOfEffortTypes
        ddSeverity.ItemsSource = mlst_SeverityTypes
        ddMagnitude.ItemsSource = mlst_MagnitudeTypes

        ' Remove all records from tasks
        mobj_DataManager.TasksCollection.Clear()
        ' Set the original collection values
        For Each robj_Task As WC_Task In mlst_Tasks
            ' Current values are taken as the starting point, so a later change check on close
            ' sees only edits made after this point.
            robj_Task.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            mobj_DataManager.TasksCollection.Add(robj_Task)
        Next

        ' Set the tabs data context
        Me.DataContext = mobj_DataManager.TasksCollection
        Me.navDataNavigator.SetNavigationBinding(mobj_DataManager.TasksCollection)
        ' If SelectedTaskID is not in the collection, the loop selects nothing, and the navigator
        ' keeps its own choice.
        If mint_SelectedTaskID > 0 Then
            For Each robj_TaskObj As WC_Task In mobj_DataManager.TasksCollection
                If robj_TaskObj.TaskId = mint_SelectedTaskID Then
                    Me.navDataNavigator.SelectedItem = robj_TaskObj
                    Exit For
                End If
            Next
        ElseIf mobj_DataManager.TasksCollection.Count > 0 Then
            Me.navDataNavigator.SelectedItem = mobj_DataManager.TasksCollection(mobj_DataManager.TasksCollection.Count - 1)
        End If

        ' Set the intial binding has been done per the navigator
        Me.navDataNavigator.IntialBindingSet = True
        GetChildRelatedData()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As RoutedEventArgs) Handles navDataNavigator.SaveRecords
        ' This routine will handle the save of data from the editor
        If WC_WPFDisplayMessage.DisplayYesNoConfirmation("Are you sure you want to save your changes?", Nothing) = Windows.MessageBoxResult.Yes Then
            WC_WPFApplicationHelper.ShowStatusProgressBar()
            mobj_BackgroundWorker_DataManagerSaveData.RunWorkerAsync()
            WC_WPFApplicationHelper.StopStatusProgressBar_DefaultPause()
        End If
    End Sub

    Private Sub btnNew_Click(sender As Object, e As RoutedEventArgs) Handles navDataNavigator.NewRecord
        ' This routine will be called when the user wants to add a new record to the database
        AddNew(0)
    End Sub

    ''' <summary>
    ''' The delete goes to the data manager straight away rather than waiting for Save. Save is
    ''' disabled only when no tasks remain.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As RoutedEventArgs) Handles navDataNavigator.DeleteCurrentRecord
        ' This routine will be called when the user wants to delete this record from the system
        If WC_WPFDisplayMessage.DisplayYesNoQuestion("Are you sure you want to delete the current task?", Nothing) = Windows.MessageBoxResult.Yes Then
            WC_WPFApplicationHelper.ShowStatusProgressBar()
            Dim robj_Profile As WC_Task = Me.navDataNavigator.SelectedItem
            mobj_DataManager.Delete(robj_Profile, Nothing, Nothing)
            mobj_DataManager.TasksCollection.Remove(robj_Profile)
            If mobj_DataManager.TasksCollection.Count = 0 Then Me.navDataNavigator.DisableSave()
            WC_WPFApplicationHelper.StopStatusProgressBar()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As RoutedEventArgs) Handles navDataNavigator.CancelChanges
        ' This routine will handle the cancel of data changes in the editor
        LoadData()
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As RoutedEventArgs) Handles navDataNavigator.SearchRecords
        WC_WPFCommands.Task_FindTask()
    End Sub
#End Region 'Methods

#Region "Events"
#Region "Task Fields"
    ''' <summary>
    ''' The related-profile list here is keyed by the chosen profile. GetChildRelatedData keys it by
    ''' task ID instead.
    ''' </summary>
    Private Sub lnkProfileIDLookUp_Click(sender As Object, e As RoutedEventArgs) Handles lnkProfileIDLookUp.Click
        ' This routine will handle the lookup request to find a profile, and then when the lookup process is completed set the data values accordingly
        ' Variable Declarations
        Dim rint_SelectedProfile As Integer = 0

        ' Lookup the salutation
        rint_SelectedProfile = WC_WPFCommands.Profile_LookUpProfileID()

        ' If a salutation is selected assigned that as the text for the textbox
        txtProfileID.Text = rint_SelectedProfile.ToString
        ' Get the Profile Name
        lnkProfileName.Content = WC_ProfileManager.GetProfileReportName(rint_SelectedProfile)

        ' Get the related profile data and change the drop down
        mlst_RelatedProfiles = mobj_ProfileManager.GetRelatedProfilesPickList(rint_SelectedProfile, True, "None")
        ddOrgContact.ItemsSource = mlst_RelatedProfiles
    End Sub

    ''' <summary>
    ''' This sets the profile to 0 and loads the related list for profile 0.
    ''' </summary>
    Private Sub lnkProfileIDLookUpNone_Click(sender As Object, e As RoutedEventArgs) Handles lnkProfileIDLookUpNone.Click
        ' This routine will handle the lookup request to find a profile, and then when the lookup process is completed set the data values accordingly
        ' Variable Declarations
        Dim rint_SelectedProfile As Integer = 0

        ' If a salutation is selected assigned that as the text for the textbox
        txtProfileID.Text = "0"
        ' Get the Profile Name
        lnkProfileName.Content = ""

        ' Get the related profile data and change the drop down
        mlst_RelatedProfiles = mobj_ProfileManager.GetRelatedProfilesPickList(rint_SelectedProfile, True, "None")
        ddOrgContact.ItemsSource = mlst_RelatedProfiles
    End Sub

    Private Sub lnkProfileName_Click(sender As Object, e As RoutedEventArgs) Handles lnkProfileName.Click
        ' This routine will handle the event when the user clicks the profile name link
        ' Variable Declarations
        Dim robj_Task As WC_Task = Me.navDataNavigator.SelectedItem

        If robj_Task.ProfileID > 0 Then
            ' Open the profile 
            WC_WPFCommands.Profile_ViewProfile(robj_Task.ProfileID)
        End If
    End Sub

    ''' <summary>
    ''' Splitting on commas keeps the spaces. "a, b" opens "a" and " b", and a trailing comma passes
    ''' an empty string.
    ''' </summary>
    Private Sub lnkURL_Click(sender As Object, e As RoutedEventArgs) Handles lnkURL.Click
        ' Variable Declations
        Dim rstr_Addresses As String() = txtURL.Text.Split(",".ToCharArray)

        'Load each web address
        'Each address should be saved with a space between the address and comma
        'This allows for wrapping within the textbox.
        For Each rstr_Address As String In rstr_Addresses
            WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser(rstr_Address)
        Next
    End Sub

    Private Sub lnkCreateWebContentDocURL_Click(sender As Object, e As RoutedEventArgs)
        Dim rint_SelectedWebContentID As Integer = WC_WPFCommands.WebContent_NewWebContentDocument()
        ' Set the text box with the appropriate URL
        If rint_SelectedWebContentID > 0 Then
            ' The new URL replaces the whole text rather than being added to it.
            txtURL.Text = WC_WebContentManager.GetWebContentWebPageURL(rint_SelectedWebContentID)
        End If
    End Sub

    Private Sub lnkCreateImageContentDocURL_Click(sender As Object, e As RoutedEventArgs)
        Dim rint_SelectedWebContentID As Integer = WC_WPFCommands.WebContent_NewWebContentImage()
        ' Set the text box with the appropriate URL
        If rint_SelectedWebContentID > 0 Then
            txtURL.Text = WC_WebContentManager.GetWebContentWebPageURL(rint_SelectedWebContentID)
        End If
    End Sub

    ''' <summary>
    ''' The "contentid=" test is case-insensitive and looks at the whole text, not each part. Once
    ''' any part matches, every part is parsed, and a part is opened only when it yields an ID above
    ''' 0.
    ''' </summary>
    Private Sub lnkOpenURLLocally_Click(sender As Object, e As RoutedEventArgs)
        ' Variable Declarations
        Dim rstr_Addresses As String() = txtURL.Text.Split(",".ToCharArray)

        'Load each web address
        'Each address should be saved with a space between the address and comma
        'This allows for wrapping within the textbox.
        For Each rstr_URL As String In rstr_Addresses
            Dim rint_ContentID As Integer = 0
            ' Check to see if the the text box has a WebContentID
            If txtURL.Text.ToLower.Contains("contentid=") = True Then
                ' Get the WebContentID
                rint_ContentID = WC_WebContentManager.GetContentIDFromWebContentURL(rstr_URL)
            End If
            ' If an ID exists then open the file for viewing
            If rint_ContentID > 0 Then WC_WPFCommands.WebContent_OpenFileLocallyForReview(rint_ContentID)
        Next
    End Sub

#End Region 'Task Fields

#Region "Task Contacts"
    Private Sub mnuNewTaskContact_Click(sender As Object, e As RoutedEventArgs) Handles mnuNewTaskContact.Click
        ' This routine will handle the click event for adding a new salutation object
        Dim robj_Task As WC_Task = Me.navDataNavigator.SelectedItem
        ' Contacts need a saved task. A task with ID 0 gets no contact.
        If robj_Task.TaskId = 0 Then
            Exit Sub
        Else
            WC_WPFCommands.Contact_NewContactFromTask(robj_Task.TaskId, robj_Task.ProfileID, robj_Task.ProjectID)
        End If
    End Sub

    Private Sub mnuViewTaskContact_Click(sender As Object, e As RoutedEventArgs) Handles mnuViewTaskContact.Click
        ' This routine will handle the edit event for the selected salutation object
        ' Variable declarations
        Dim rlst_ContactIDs As New List(Of Integer)

        ' The rows are DataRowView items, and the ID is read from column "Contact_ContactId".
        For Each robj_Contact As DataRowView In dgContacts.SelectedItems
            rlst_ContactIDs.Add(robj_Contact.Item("Contact_ContactId"))
        Next
        ' Check for no contacts
        If rlst_ContactIDs.Count > 0 Then
            WC_WPFCommands.Contact_ViewContacts(rlst_ContactIDs)
        End If
    End Sub
#End Region 'Task Contacts

#Region "Task Hours"
    Private Sub mnuAddTaskHours_Click(sender As Object, e As RoutedEventArgs) Handles mnuAddTaskHours.Click
        ' This routine will handle the click event for adding a task hours object
        Dim robj_Task As WC_Task = Me.navDataNavigator.SelectedItem
        ' Hours are added only for a saved task. The grids are refreshed either way.
        If robj_Task.TaskId <> 0 Then
            WC_WPFCommands.Task_TaskHoursAdd(robj_Task.TaskId)
        End If
        GetChildRelatedData()
    End Sub

    Private Sub mnuEditTaskHours_Click(sender As Object, e As RoutedEventArgs) Handles mnuEditTaskHours.Click
        ' This routine will handle the edit event for the selected salutation object
        ' Variable declarations
        Dim robj_Task As WC_Task = Me.navDataNavigator.SelectedItem
        Dim rlst_TaskHoursIDs As New List(Of Integer)

        For Each robj_TaskHour As DataRowView In dgTaskHours.SelectedItems
            rlst_TaskHoursIDs.Add(robj_TaskHour.Item("TaskHours_ID"))
        Next

        ' One edit dialog opens per selected row, in selection order.
        For Each rint_TaskHoursID As Integer In rlst_TaskHoursIDs
            WC_WPFCommands.Task_TaskHoursEdit(robj_Task.TaskId, rint_TaskHoursID)
        Next

        GetChildRelatedData()
    End Sub

    Private Sub mnuDeleteTaskHours_Click(sender As Object, e As RoutedEventArgs) Handles mnuDeleteTaskHours.Click
        ' This routine will handle the edit event for the selected salutation object
        ' Variable declarations
        Dim rlst_TaskHoursIDs As New List(Of Integer)

        For Each robj_TaskHour As DataRowView In dgTaskHours.SelectedItems
            rlst_TaskHoursIDs.Add(robj_TaskHour.Item("TaskHours_ID"))
        Next

        For Each rint_TaskHoursID As Integer In rlst_TaskHoursIDs
            ' Each selected row is deleted by its TaskHours_ID. The grid is then refilled from the
            ' data store.
            WC_WPFCommands.Task_TaskHoursDelete(rint_TaskHoursID)
        Next
        GetChildRelatedData()
    End Sub
#End Region 'Task Hours

#Region "CheckboxEvents for Auto Populated Values"

    Private Sub chkReminder_Checked(sender As Object, e As RoutedEventArgs) Handles chkReminder.Checked
        ' A date before the cutoff counts as unset. An existing date is kept when the box is
        ' checked again, and a new date gets the current time, not just the day.
        If Me.dteReminder.SelectedValue < (New DateTime(1900, 1, 2)) Then
            ' Assign the current date time
            Me.dteReminder.SelectedValue = Date.Now
        End If
    End Sub

    Private Sub chkConfirmed_Checked(sender As Object, e As RoutedEventArgs) Handles chkConfirmed.Checked
        ' The user is set only together with the date, so checking again never replaces an earlier
        ' confirmer.
        If Me.dteDateConfirmed.SelectedValue < (New DateTime(1900, 1, 2)) Then
            ' Assign the current date time and user
            Me.ddConfirmedBy.SelectedValue = WC_ApplicationManager.ApplicationInstance.WC_UserNum
            Me.dteDateConfirmed.SelectedValue = Date.Now
        End If
    End Sub

    Private Sub chkStarted_Checked(sender As Object, e As RoutedEventArgs) Handles chkStarted.Checked
        If Me.dteDateStarted.SelectedValue < (New DateTime(1900, 1, 2)) Then
            ' Assign the current date time and user
            Me.ddStartedBy.SelectedValue = WC_ApplicationManager.ApplicationInstance.WC_UserNum
            Me.dteDateStarted.SelectedValue = Date.Now
        End If
    End Sub

    Private Sub chkClosed_Checked(sender As Object, e As RoutedEventArgs) Handles chkClosed.Checked
        If Me.dteDateClosed.SelectedValue < (New DateTime(1900, 1, 2)) Then
            ' Assign the current date time and user
            Me.ddClosedBy.SelectedValue = WC_ApplicationManager.ApplicationInstance.WC_UserNum
            Me.dteDateClosed.SelectedValue = Date.Now
        End If
    End Sub

#End Region 'CheckboxEvents for Auto Populated Values

#Region "Dropdown Events"
    ''' <summary>
    ''' Picking a contact other than the task's stored ContactProfileID appends that contact's email
    ''' with a ";" separator, so "first" then "second" gives "first;second". Emails are not checked
    ''' for duplicates.
    ''' </summary>
    Private Sub ddOrgContact_SelectionChanged(sender As Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles ddOrgContact.SelectionChanged
        'If this a user selection then update the txtNotifyWhenComplete
        If ddOrgContact.SelectedValue IsNot Nothing Then
            Dim rint_NewProfileID As Integer = ddOrgContact.SelectedValue
            If Me.navDataNavigator.SelectedItem IsNot Nothing Then
                If CType(Me.navDataNavigator.SelectedItem, WC_Task).ContactProfileID <> rint_NewProfileID Then
                    Dim rstr_Email As String = WC_ProfileManager.GetProfileEmail(rint_NewProfileID, "")
                    If txtNotifyWhenComplete.Text.Trim = "" Then
                        txtNotifyWhenComplete.Text = rstr_Email
                    Else
                        txtNotifyWhenComplete.Text = txtNotifyWhenComplete.Text & ";" & rstr_Email
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub txtProfileID_TextChanged(sender As Object, e As System.Windows.Controls.TextChangedEventArgs) Handles txtProfileID.TextChanged
        ' Any non-digit text resets to "0". That assignment raises this event again, but "0"
        ' passes the check.
        If Not WC_TextUtilities.IsOnlyNumericCharacters(txtProfileID.Text) Then
            txtProfileID.Text = "0"
        End If
    End Sub

    Private Sub ddProject_SelectionChanged(sender As Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles ddProject.SelectionChanged
        'If ProjectID = 0 check to ensure ProjectTeamID <> 0 if so assign a new project id to the Task.ProjectID
        If ddProject.SelectedValue IsNot Nothing AndAlso Me.navDataNavigator.SelectedItem IsNot Nothing Then
            Dim rint_ProjectID As Integer = ddProject.SelectedValue
            ' There has been a change with the selected value
            If rint_ProjectID <> mint_PreviouslySelectedProjectID Then
                ' Get the parent milestones
                mlst_MilestoneProjectTasks.Clear()
                mlst_MilestoneProjectTasks = mobj_DataManager.GetRelatedProjectMilestoneTasksFromProjectID(rint_ProjectID, True, "None")
                ddParentMilestone.ItemsSource = mlst_MilestoneProjectTasks
            End If
        End If
    End Sub
#End Region 'Dropdown Events

#End Region 'Events

#End Region 'Class Declaration


End Class
