Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsTasks (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the Tasks table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsTasks")> _
Partial Public Class dsTasks
    Inherits Global.System.Data.DataSet

    Private tableTasks As TasksDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsTasks"
        Me.tableTasks = New TasksDataTable()
        MyBase.Tables.Add(Me.tableTasks)
    End Sub

    Public ReadOnly Property Tasks() As TasksDataTable
        Get
            Return Me.tableTasks
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsTasks = CType(MyBase.Clone, dsTasks)
        cln.tableTasks = CType(cln.Tables("Tasks"), TasksDataTable)
        Return cln
    End Function

    Partial Public Class TasksDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnProfileID As Global.System.Data.DataColumn
        Private columnDateStarted As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn
        Private columnChangedBy As Global.System.Data.DataColumn
        Private columnDateDue As Global.System.Data.DataColumn
        Private columnClosed As Global.System.Data.DataColumn
        Private columnDateClosed As Global.System.Data.DataColumn
        Private columnClosedBy As Global.System.Data.DataColumn
        Private columnUserNum As Global.System.Data.DataColumn
        Private columnDescr As Global.System.Data.DataColumn
        Private columnPriority As Global.System.Data.DataColumn
        Private columnMustConfirm As Global.System.Data.DataColumn
        Private columnConfirmed As Global.System.Data.DataColumn
        Private columnConfirmedDate As Global.System.Data.DataColumn
        Private columnConfirmedBy As Global.System.Data.DataColumn
        Private columnTaskType As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnReminderFlag As Global.System.Data.DataColumn
        Private columnReminder As Global.System.Data.DataColumn
        Private columnStarted As Global.System.Data.DataColumn
        Private columnStartedBy As Global.System.Data.DataColumn
        Private columnGlobalTask As Global.System.Data.DataColumn
        Private columnContactID As Global.System.Data.DataColumn
        Private columnNotes As Global.System.Data.DataColumn
        Private columnProjectID As Global.System.Data.DataColumn
        Private columnHours As Global.System.Data.DataColumn
        Private columnIsPublic As Global.System.Data.DataColumn
        Private columnAssignedBy As Global.System.Data.DataColumn
        Private columnDateAssigned As Global.System.Data.DataColumn
        Private columnHoursProjected As Global.System.Data.DataColumn
        Private columnNotifyWhenComplete As Global.System.Data.DataColumn
        Private columnBudget As Global.System.Data.DataColumn
        Private columnActual As Global.System.Data.DataColumn
        Private columnCreateContactOnClose As Global.System.Data.DataColumn
        Private columnPublicNotes As Global.System.Data.DataColumn
        Private columnURL As Global.System.Data.DataColumn
        Private columnParentTaskID As Global.System.Data.DataColumn
        Private columnOriginalDateDue As Global.System.Data.DataColumn
        Private columnEstimatedStartDate As Global.System.Data.DataColumn
        Private columnDaysDueFromParentTaskClosed As Global.System.Data.DataColumn
        Private columnMilestone As Global.System.Data.DataColumn
        Private columnFirstResponse As Global.System.Data.DataColumn
        Private columnInitialRequest As Global.System.Data.DataColumn
        Private columnTaskIsError As Global.System.Data.DataColumn
        Private columnPhoneCall As Global.System.Data.DataColumn
        Private columnDidNotRespond As Global.System.Data.DataColumn
        Private columnFirstTimeResolution As Global.System.Data.DataColumn
        Private columnHowTo As Global.System.Data.DataColumn
        Private columnTechnical As Global.System.Data.DataColumn
        Private columnContactProfileID As Global.System.Data.DataColumn
        Private columnPercentComplete As Global.System.Data.DataColumn
        Private columnClosedSurveyResponse As Global.System.Data.DataColumn
        Private columnClosedSurveyResponseDate As Global.System.Data.DataColumn
        Private columnSalesID As Global.System.Data.DataColumn
        Private columnImpact As Global.System.Data.DataColumn
        Private columnSeverity As Global.System.Data.DataColumn
        Private columnLevelOfEffort As Global.System.Data.DataColumn
        Private columnFYIOnly As Global.System.Data.DataColumn
        Private columnMagnitude As Global.System.Data.DataColumn
        Private columnRelease As Global.System.Data.DataColumn
        Private columnNoAction As Global.System.Data.DataColumn
        Private columnRelatedTaskID As Global.System.Data.DataColumn
        Private columnCustom1 As Global.System.Data.DataColumn
        Private columnCustom2 As Global.System.Data.DataColumn
        Private columnCustom3 As Global.System.Data.DataColumn
        Private columnCustom4 As Global.System.Data.DataColumn
        Private columnCustom5 As Global.System.Data.DataColumn
        Private columnTaskId As Global.System.Data.DataColumn
        Private columnUserName As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "Tasks"
            Me.InitClass()
        End Sub

        Public ReadOnly Property ProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileID
            End Get
        End Property

        Public ReadOnly Property DateStartedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateStarted
            End Get
        End Property

        Public ReadOnly Property DateChangedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateChanged
            End Get
        End Property

        Public ReadOnly Property ChangedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChangedBy
            End Get
        End Property

        Public ReadOnly Property DateDueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateDue
            End Get
        End Property

        Public ReadOnly Property ClosedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClosed
            End Get
        End Property

        Public ReadOnly Property DateClosedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateClosed
            End Get
        End Property

        Public ReadOnly Property ClosedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClosedBy
            End Get
        End Property

        Public ReadOnly Property UserNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserNum
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescr
            End Get
        End Property

        Public ReadOnly Property PriorityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPriority
            End Get
        End Property

        Public ReadOnly Property MustConfirmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMustConfirm
            End Get
        End Property

        Public ReadOnly Property ConfirmedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnConfirmed
            End Get
        End Property

        Public ReadOnly Property ConfirmedDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnConfirmedDate
            End Get
        End Property

        Public ReadOnly Property ConfirmedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnConfirmedBy
            End Get
        End Property

        Public ReadOnly Property TaskTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaskType
            End Get
        End Property

        Public ReadOnly Property DateCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateCreated
            End Get
        End Property

        Public ReadOnly Property ReminderFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReminderFlag
            End Get
        End Property

        Public ReadOnly Property ReminderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReminder
            End Get
        End Property

        Public ReadOnly Property StartedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStarted
            End Get
        End Property

        Public ReadOnly Property StartedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStartedBy
            End Get
        End Property

        Public ReadOnly Property GlobalTaskColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGlobalTask
            End Get
        End Property

        Public ReadOnly Property ContactIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactID
            End Get
        End Property

        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property

        Public ReadOnly Property ProjectIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjectID
            End Get
        End Property

        Public ReadOnly Property HoursColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHours
            End Get
        End Property

        Public ReadOnly Property IsPublicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsPublic
            End Get
        End Property

        Public ReadOnly Property AssignedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAssignedBy
            End Get
        End Property

        Public ReadOnly Property DateAssignedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateAssigned
            End Get
        End Property

        Public ReadOnly Property HoursProjectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHoursProjected
            End Get
        End Property

        Public ReadOnly Property NotifyWhenCompleteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotifyWhenComplete
            End Get
        End Property

        Public ReadOnly Property BudgetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBudget
            End Get
        End Property

        Public ReadOnly Property ActualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActual
            End Get
        End Property

        Public ReadOnly Property CreateContactOnCloseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreateContactOnClose
            End Get
        End Property

        Public ReadOnly Property PublicNotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPublicNotes
            End Get
        End Property

        Public ReadOnly Property URLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnURL
            End Get
        End Property

        Public ReadOnly Property ParentTaskIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParentTaskID
            End Get
        End Property

        Public ReadOnly Property OriginalDateDueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOriginalDateDue
            End Get
        End Property

        Public ReadOnly Property EstimatedStartDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEstimatedStartDate
            End Get
        End Property

        Public ReadOnly Property DaysDueFromParentTaskClosedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDaysDueFromParentTaskClosed
            End Get
        End Property

        Public ReadOnly Property MilestoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMilestone
            End Get
        End Property

        Public ReadOnly Property FirstResponseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstResponse
            End Get
        End Property

        Public ReadOnly Property InitialRequestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInitialRequest
            End Get
        End Property

        Public ReadOnly Property TaskIsErrorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaskIsError
            End Get
        End Property

        Public ReadOnly Property PhoneCallColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhoneCall
            End Get
        End Property

        Public ReadOnly Property DidNotRespondColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDidNotRespond
            End Get
        End Property

        Public ReadOnly Property FirstTimeResolutionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstTimeResolution
            End Get
        End Property

        Public ReadOnly Property HowToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHowTo
            End Get
        End Property

        Public ReadOnly Property TechnicalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTechnical
            End Get
        End Property

        Public ReadOnly Property ContactProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactProfileID
            End Get
        End Property

        Public ReadOnly Property PercentCompleteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPercentComplete
            End Get
        End Property

        Public ReadOnly Property ClosedSurveyResponseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClosedSurveyResponse
            End Get
        End Property

        Public ReadOnly Property ClosedSurveyResponseDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClosedSurveyResponseDate
            End Get
        End Property

        Public ReadOnly Property SalesIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesID
            End Get
        End Property

        Public ReadOnly Property ImpactColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImpact
            End Get
        End Property

        Public ReadOnly Property SeverityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSeverity
            End Get
        End Property

        Public ReadOnly Property LevelOfEffortColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLevelOfEffort
            End Get
        End Property

        Public ReadOnly Property FYIOnlyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFYIOnly
            End Get
        End Property

        Public ReadOnly Property MagnitudeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMagnitude
            End Get
        End Property

        Public ReadOnly Property ReleaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRelease
            End Get
        End Property

        Public ReadOnly Property NoActionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoAction
            End Get
        End Property

        Public ReadOnly Property RelatedTaskIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRelatedTaskID
            End Get
        End Property

        Public ReadOnly Property Custom1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom1
            End Get
        End Property

        Public ReadOnly Property Custom2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom2
            End Get
        End Property

        Public ReadOnly Property Custom3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom3
            End Get
        End Property

        Public ReadOnly Property Custom4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom4
            End Get
        End Property

        Public ReadOnly Property Custom5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom5
            End Get
        End Property

        Public ReadOnly Property TaskIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaskId
            End Get
        End Property

        Public ReadOnly Property UserNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserName
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TasksRow
            Get
                Return CType(Me.Rows(index), TasksRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddTasksRow(ByVal row As TasksRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTasksRow() As TasksRow
            Return CType(Me.NewRow, TasksRow)
        End Function

        Public Sub RemoveTasksRow(ByVal row As TasksRow)
            Me.Rows.Remove(row)
        End Sub

        Public Function FindByTaskId(ByVal TaskId As Integer) As TasksRow
            Return CType(Me.Rows.Find(New Object() {TaskId}), TasksRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TasksDataTable = CType(MyBase.Clone, TasksDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TasksDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnProfileID = MyBase.Columns("ProfileID")
            Me.columnDateStarted = MyBase.Columns("DateStarted")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
            Me.columnChangedBy = MyBase.Columns("ChangedBy")
            Me.columnDateDue = MyBase.Columns("DateDue")
            Me.columnClosed = MyBase.Columns("Closed")
            Me.columnDateClosed = MyBase.Columns("DateClosed")
            Me.columnClosedBy = MyBase.Columns("ClosedBy")
            Me.columnUserNum = MyBase.Columns("UserNum")
            Me.columnDescr = MyBase.Columns("Descr")
            Me.columnPriority = MyBase.Columns("Priority")
            Me.columnMustConfirm = MyBase.Columns("MustConfirm")
            Me.columnConfirmed = MyBase.Columns("Confirmed")
            Me.columnConfirmedDate = MyBase.Columns("ConfirmedDate")
            Me.columnConfirmedBy = MyBase.Columns("ConfirmedBy")
            Me.columnTaskType = MyBase.Columns("TaskType")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnReminderFlag = MyBase.Columns("ReminderFlag")
            Me.columnReminder = MyBase.Columns("Reminder")
            Me.columnStarted = MyBase.Columns("Started")
            Me.columnStartedBy = MyBase.Columns("StartedBy")
            Me.columnGlobalTask = MyBase.Columns("GlobalTask")
            Me.columnContactID = MyBase.Columns("ContactID")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnProjectID = MyBase.Columns("ProjectID")
            Me.columnHours = MyBase.Columns("Hours")
            Me.columnIsPublic = MyBase.Columns("IsPublic")
            Me.columnAssignedBy = MyBase.Columns("AssignedBy")
            Me.columnDateAssigned = MyBase.Columns("DateAssigned")
            Me.columnHoursProjected = MyBase.Columns("HoursProjected")
            Me.columnNotifyWhenComplete = MyBase.Columns("NotifyWhenComplete")
            Me.columnBudget = MyBase.Columns("Budget")
            Me.columnActual = MyBase.Columns("Actual")
            Me.columnCreateContactOnClose = MyBase.Columns("CreateContactOnClose")
            Me.columnPublicNotes = MyBase.Columns("PublicNotes")
            Me.columnURL = MyBase.Columns("URL")
            Me.columnParentTaskID = MyBase.Columns("ParentTaskID")
            Me.columnOriginalDateDue = MyBase.Columns("OriginalDateDue")
            Me.columnEstimatedStartDate = MyBase.Columns("EstimatedStartDate")
            Me.columnDaysDueFromParentTaskClosed = MyBase.Columns("DaysDueFromParentTaskClosed")
            Me.columnMilestone = MyBase.Columns("Milestone")
            Me.columnFirstResponse = MyBase.Columns("FirstResponse")
            Me.columnInitialRequest = MyBase.Columns("InitialRequest")
            Me.columnTaskIsError = MyBase.Columns("TaskIsError")
            Me.columnPhoneCall = MyBase.Columns("PhoneCall")
            Me.columnDidNotRespond = MyBase.Columns("DidNotRespond")
            Me.columnFirstTimeResolution = MyBase.Columns("FirstTimeResolution")
            Me.columnHowTo = MyBase.Columns("HowTo")
            Me.columnTechnical = MyBase.Columns("Technical")
            Me.columnContactProfileID = MyBase.Columns("ContactProfileID")
            Me.columnPercentComplete = MyBase.Columns("PercentComplete")
            Me.columnClosedSurveyResponse = MyBase.Columns("ClosedSurveyResponse")
            Me.columnClosedSurveyResponseDate = MyBase.Columns("ClosedSurveyResponseDate")
            Me.columnSalesID = MyBase.Columns("SalesID")
            Me.columnImpact = MyBase.Columns("Impact")
            Me.columnSeverity = MyBase.Columns("Severity")
            Me.columnLevelOfEffort = MyBase.Columns("LevelOfEffort")
            Me.columnFYIOnly = MyBase.Columns("FYIOnly")
            Me.columnMagnitude = MyBase.Columns("Magnitude")
            Me.columnRelease = MyBase.Columns("Release")
            Me.columnNoAction = MyBase.Columns("NoAction")
            Me.columnRelatedTaskID = MyBase.Columns("RelatedTaskID")
            Me.columnCustom1 = MyBase.Columns("Custom1")
            Me.columnCustom2 = MyBase.Columns("Custom2")
            Me.columnCustom3 = MyBase.Columns("Custom3")
            Me.columnCustom4 = MyBase.Columns("Custom4")
            Me.columnCustom5 = MyBase.Columns("Custom5")
            Me.columnTaskId = MyBase.Columns("TaskId")
            Me.columnUserName = MyBase.Columns("UserName")
        End Sub

        Private Sub InitClass()
            Me.columnProfileID = New Global.System.Data.DataColumn("ProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileID)
            Me.columnDateStarted = New Global.System.Data.DataColumn("DateStarted", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateStarted)
            Me.columnDateChanged = New Global.System.Data.DataColumn("DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateChanged)
            Me.columnChangedBy = New Global.System.Data.DataColumn("ChangedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChangedBy)
            Me.columnDateDue = New Global.System.Data.DataColumn("DateDue", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateDue)
            Me.columnClosed = New Global.System.Data.DataColumn("Closed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClosed)
            Me.columnDateClosed = New Global.System.Data.DataColumn("DateClosed", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateClosed)
            Me.columnClosedBy = New Global.System.Data.DataColumn("ClosedBy", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClosedBy)
            Me.columnUserNum = New Global.System.Data.DataColumn("UserNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserNum)
            Me.columnDescr = New Global.System.Data.DataColumn("Descr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescr)
            Me.columnPriority = New Global.System.Data.DataColumn("Priority", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPriority)
            Me.columnMustConfirm = New Global.System.Data.DataColumn("MustConfirm", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMustConfirm)
            Me.columnConfirmed = New Global.System.Data.DataColumn("Confirmed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConfirmed)
            Me.columnConfirmedDate = New Global.System.Data.DataColumn("ConfirmedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConfirmedDate)
            Me.columnConfirmedBy = New Global.System.Data.DataColumn("ConfirmedBy", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConfirmedBy)
            Me.columnTaskType = New Global.System.Data.DataColumn("TaskType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaskType)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnReminderFlag = New Global.System.Data.DataColumn("ReminderFlag", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReminderFlag)
            Me.columnReminder = New Global.System.Data.DataColumn("Reminder", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReminder)
            Me.columnStarted = New Global.System.Data.DataColumn("Started", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStarted)
            Me.columnStartedBy = New Global.System.Data.DataColumn("StartedBy", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStartedBy)
            Me.columnGlobalTask = New Global.System.Data.DataColumn("GlobalTask", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGlobalTask)
            Me.columnContactID = New Global.System.Data.DataColumn("ContactID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactID)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnProjectID = New Global.System.Data.DataColumn("ProjectID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProjectID)
            Me.columnHours = New Global.System.Data.DataColumn("Hours", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHours)
            Me.columnIsPublic = New Global.System.Data.DataColumn("IsPublic", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsPublic)
            Me.columnAssignedBy = New Global.System.Data.DataColumn("AssignedBy", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAssignedBy)
            Me.columnDateAssigned = New Global.System.Data.DataColumn("DateAssigned", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateAssigned)
            Me.columnHoursProjected = New Global.System.Data.DataColumn("HoursProjected", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHoursProjected)
            Me.columnNotifyWhenComplete = New Global.System.Data.DataColumn("NotifyWhenComplete", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotifyWhenComplete)
            Me.columnBudget = New Global.System.Data.DataColumn("Budget", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBudget)
            Me.columnActual = New Global.System.Data.DataColumn("Actual", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActual)
            Me.columnCreateContactOnClose = New Global.System.Data.DataColumn("CreateContactOnClose", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreateContactOnClose)
            Me.columnPublicNotes = New Global.System.Data.DataColumn("PublicNotes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPublicNotes)
            Me.columnURL = New Global.System.Data.DataColumn("URL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnURL)
            Me.columnParentTaskID = New Global.System.Data.DataColumn("ParentTaskID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParentTaskID)
            Me.columnOriginalDateDue = New Global.System.Data.DataColumn("OriginalDateDue", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOriginalDateDue)
            Me.columnEstimatedStartDate = New Global.System.Data.DataColumn("EstimatedStartDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEstimatedStartDate)
            Me.columnDaysDueFromParentTaskClosed = New Global.System.Data.DataColumn("DaysDueFromParentTaskClosed", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDaysDueFromParentTaskClosed)
            Me.columnMilestone = New Global.System.Data.DataColumn("Milestone", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMilestone)
            Me.columnFirstResponse = New Global.System.Data.DataColumn("FirstResponse", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstResponse)
            Me.columnInitialRequest = New Global.System.Data.DataColumn("InitialRequest", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInitialRequest)
            Me.columnTaskIsError = New Global.System.Data.DataColumn("TaskIsError", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaskIsError)
            Me.columnPhoneCall = New Global.System.Data.DataColumn("PhoneCall", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhoneCall)
            Me.columnDidNotRespond = New Global.System.Data.DataColumn("DidNotRespond", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDidNotRespond)
            Me.columnFirstTimeResolution = New Global.System.Data.DataColumn("FirstTimeResolution", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstTimeResolution)
            Me.columnHowTo = New Global.System.Data.DataColumn("HowTo", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHowTo)
            Me.columnTechnical = New Global.System.Data.DataColumn("Technical", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTechnical)
            Me.columnContactProfileID = New Global.System.Data.DataColumn("ContactProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactProfileID)
            Me.columnPercentComplete = New Global.System.Data.DataColumn("PercentComplete", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPercentComplete)
            Me.columnClosedSurveyResponse = New Global.System.Data.DataColumn("ClosedSurveyResponse", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClosedSurveyResponse)
            Me.columnClosedSurveyResponseDate = New Global.System.Data.DataColumn("ClosedSurveyResponseDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClosedSurveyResponseDate)
            Me.columnSalesID = New Global.System.Data.DataColumn("SalesID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesID)
            Me.columnImpact = New Global.System.Data.DataColumn("Impact", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImpact)
            Me.columnSeverity = New Global.System.Data.DataColumn("Severity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeverity)
            Me.columnLevelOfEffort = New Global.System.Data.DataColumn("LevelOfEffort", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLevelOfEffort)
            Me.columnFYIOnly = New Global.System.Data.DataColumn("FYIOnly", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFYIOnly)
            Me.columnMagnitude = New Global.System.Data.DataColumn("Magnitude", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMagnitude)
            Me.columnRelease = New Global.System.Data.DataColumn("Release", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRelease)
            Me.columnNoAction = New Global.System.Data.DataColumn("NoAction", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoAction)
            Me.columnRelatedTaskID = New Global.System.Data.DataColumn("RelatedTaskID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRelatedTaskID)
            Me.columnCustom1 = New Global.System.Data.DataColumn("Custom1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustom1)
            Me.columnCustom2 = New Global.System.Data.DataColumn("Custom2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustom2)
            Me.columnCustom3 = New Global.System.Data.DataColumn("Custom3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustom3)
            Me.columnCustom4 = New Global.System.Data.DataColumn("Custom4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustom4)
            Me.columnCustom5 = New Global.System.Data.DataColumn("Custom5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustom5)
            Me.columnTaskId = New Global.System.Data.DataColumn("TaskId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaskId)
            Me.columnUserName = New Global.System.Data.DataColumn("UserName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserName)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnTaskId}, true))
            Me.columnProfileID.DefaultValue = CType(0,Integer)
            Me.columnChangedBy.DefaultValue = ""
            Me.columnClosed.DefaultValue = CType(false,Boolean)
            Me.columnClosedBy.DefaultValue = CType(0,Integer)
            Me.columnUserNum.DefaultValue = CType(0,Integer)
            Me.columnDescr.DefaultValue = ""
            Me.columnPriority.DefaultValue = ""
            Me.columnMustConfirm.DefaultValue = CType(false,Boolean)
            Me.columnConfirmed.DefaultValue = CType(false,Boolean)
            Me.columnConfirmedBy.DefaultValue = CType(0,Integer)
            Me.columnTaskType.DefaultValue = ""
            Me.columnReminderFlag.DefaultValue = CType(false,Boolean)
            Me.columnStarted.DefaultValue = CType(false,Boolean)
            Me.columnStartedBy.DefaultValue = CType(0,Integer)
            Me.columnGlobalTask.DefaultValue = CType(0,Integer)
            Me.columnContactID.DefaultValue = CType(0,Integer)
            Me.columnNotes.DefaultValue = ""
            Me.columnProjectID.DefaultValue = CType(0,Integer)
            Me.columnHours.DefaultValue = CType(0,Double)
            Me.columnIsPublic.DefaultValue = CType(false,Boolean)
            Me.columnAssignedBy.DefaultValue = CType(0,Integer)
            Me.columnHoursProjected.DefaultValue = CType(0,Double)
            Me.columnNotifyWhenComplete.DefaultValue = ""
            Me.columnBudget.DefaultValue = CType(0,Double)
            Me.columnActual.DefaultValue = CType(0,Double)
            Me.columnCreateContactOnClose.DefaultValue = CType(false,Boolean)
            Me.columnPublicNotes.DefaultValue = ""
            Me.columnURL.DefaultValue = ""
            Me.columnParentTaskID.DefaultValue = CType(0,Integer)
            Me.columnDaysDueFromParentTaskClosed.DefaultValue = CType(0,Integer)
            Me.columnMilestone.DefaultValue = CType(false,Boolean)
            Me.columnTaskIsError.DefaultValue = CType(false,Boolean)
            Me.columnPhoneCall.DefaultValue = CType(false,Boolean)
            Me.columnDidNotRespond.DefaultValue = CType(false,Boolean)
            Me.columnFirstTimeResolution.DefaultValue = CType(false,Boolean)
            Me.columnHowTo.DefaultValue = CType(false,Boolean)
            Me.columnTechnical.DefaultValue = CType(false,Boolean)
            Me.columnContactProfileID.DefaultValue = CType(0,Integer)
            Me.columnPercentComplete.DefaultValue = CType(0,Integer)
            Me.columnClosedSurveyResponse.DefaultValue = CType(0,Integer)
            Me.columnSalesID.DefaultValue = CType(0,Integer)
            Me.columnImpact.DefaultValue = ""
            Me.columnSeverity.DefaultValue = ""
            Me.columnLevelOfEffort.DefaultValue = ""
            Me.columnFYIOnly.DefaultValue = CType(false,Boolean)
            Me.columnMagnitude.DefaultValue = ""
            Me.columnRelease.DefaultValue = ""
            Me.columnNoAction.DefaultValue = CType(false,Boolean)
            Me.columnRelatedTaskID.DefaultValue = CType(0,Integer)
            Me.columnCustom1.DefaultValue = ""
            Me.columnCustom2.DefaultValue = ""
            Me.columnCustom3.DefaultValue = ""
            Me.columnCustom4.DefaultValue = ""
            Me.columnCustom5.DefaultValue = ""
            Me.columnTaskId.AutoIncrement = true
            Me.columnTaskId.AutoIncrementSeed = -1
            Me.columnTaskId.AutoIncrementStep = -1
            Me.columnTaskId.AllowDBNull = false
            Me.columnUserName.DefaultValue = ""
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TasksRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TasksRow)
        End Function
    End Class

    Partial Public Class TasksRow
        Inherits Global.System.Data.DataRow

        Private tableTasks As TasksDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTasks = CType(Me.Table, TasksDataTable)
        End Sub

        Public Property ProfileID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTasks.ProfileIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfileID' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableTasks.ProfileIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateStarted() As Date
            Get
                Try
                    Return CType(Me(Me.tableTasks.DateStartedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateStarted' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.DateStartedColumn) = value
            End Set
        End Property

        Public Function IsDateStartedNull() As Boolean
            Return Me.IsNull(Me.tableTasks.DateStartedColumn)
        End Function

        Public Sub SetDateStartedNull()
            Me(Me.tableTasks.DateStartedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Try
                    Return CType(Me(Me.tableTasks.DateChangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateChanged' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableTasks.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableTasks.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ChangedBy() As String
            Get
                Try
                    Return CType(Me(Me.tableTasks.ChangedByColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChangedBy' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableTasks.ChangedByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateDue() As Date
            Get
                Try
                    Return CType(Me(Me.tableTasks.DateDueColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateDue' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.DateDueColumn) = value
            End Set
        End Property

        Public Function IsDateDueNull() As Boolean
            Return Me.IsNull(Me.tableTasks.DateDueColumn)
        End Function

        Public Sub SetDateDueNull()
            Me(Me.tableTasks.DateDueColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Closed() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTasks.ClosedColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Closed' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.ClosedColumn) = value
            End Set
        End Property

        Public Function IsClosedNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ClosedColumn)
        End Function

        Public Sub SetClosedNull()
            Me(Me.tableTasks.ClosedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateClosed() As Date
            Get
                Try
                    Return CType(Me(Me.tableTasks.DateClosedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateClosed' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.DateClosedColumn) = value
            End Set
        End Property

        Public Function IsDateClosedNull() As Boolean
            Return Me.IsNull(Me.tableTasks.DateClosedColumn)
        End Function

        Public Sub SetDateClosedNull()
            Me(Me.tableTasks.DateClosedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ClosedBy() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTasks.ClosedByColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClosedBy' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.ClosedByColumn) = value
            End Set
        End Property

        Public Function IsClosedByNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ClosedByColumn)
        End Function

        Public Sub SetClosedByNull()
            Me(Me.tableTasks.ClosedByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property UserNum() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTasks.UserNumColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserNum' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.UserNumColumn) = value
            End Set
        End Property

        Public Function IsUserNumNull() As Boolean
            Return Me.IsNull(Me.tableTasks.UserNumColumn)
        End Function

        Public Sub SetUserNumNull()
            Me(Me.tableTasks.UserNumColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Try
                    Return CType(Me(Me.tableTasks.DescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableTasks.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableTasks.DescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Priority() As String
            Get
                Try
                    Return CType(Me(Me.tableTasks.PriorityColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Priority' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.PriorityColumn) = value
            End Set
        End Property

        Public Function IsPriorityNull() As Boolean
            Return Me.IsNull(Me.tableTasks.PriorityColumn)
        End Function

        Public Sub SetPriorityNull()
            Me(Me.tableTasks.PriorityColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MustConfirm() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTasks.MustConfirmColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MustConfirm' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.MustConfirmColumn) = value
            End Set
        End Property

        Public Function IsMustConfirmNull() As Boolean
            Return Me.IsNull(Me.tableTasks.MustConfirmColumn)
        End Function

        Public Sub SetMustConfirmNull()
            Me(Me.tableTasks.MustConfirmColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Confirmed() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTasks.ConfirmedColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Confirmed' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.ConfirmedColumn) = value
            End Set
        End Property

        Public Function IsConfirmedNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ConfirmedColumn)
        End Function

        Public Sub SetConfirmedNull()
            Me(Me.tableTasks.ConfirmedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ConfirmedDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableTasks.ConfirmedDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ConfirmedDate' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.ConfirmedDateColumn) = value
            End Set
        End Property

        Public Function IsConfirmedDateNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ConfirmedDateColumn)
        End Function

        Public Sub SetConfirmedDateNull()
            Me(Me.tableTasks.ConfirmedDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ConfirmedBy() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTasks.ConfirmedByColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ConfirmedBy' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.ConfirmedByColumn) = value
            End Set
        End Property

        Public Function IsConfirmedByNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ConfirmedByColumn)
        End Function

        Public Sub SetConfirmedByNull()
            Me(Me.tableTasks.ConfirmedByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property TaskType() As String
            Get
                Try
                    Return CType(Me(Me.tableTasks.TaskTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TaskType' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.TaskTypeColumn) = value
            End Set
        End Property

        Public Function IsTaskTypeNull() As Boolean
            Return Me.IsNull(Me.tableTasks.TaskTypeColumn)
        End Function

        Public Sub SetTaskTypeNull()
            Me(Me.tableTasks.TaskTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tableTasks.DateCreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableTasks.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableTasks.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ReminderFlag() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTasks.ReminderFlagColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReminderFlag' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.ReminderFlagColumn) = value
            End Set
        End Property

        Public Function IsReminderFlagNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ReminderFlagColumn)
        End Function

        Public Sub SetReminderFlagNull()
            Me(Me.tableTasks.ReminderFlagColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Reminder() As Date
            Get
                Try
                    Return CType(Me(Me.tableTasks.ReminderColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Reminder' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.ReminderColumn) = value
            End Set
        End Property

        Public Function IsReminderNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ReminderColumn)
        End Function

        Public Sub SetReminderNull()
            Me(Me.tableTasks.ReminderColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Started() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTasks.StartedColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Started' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.StartedColumn) = value
            End Set
        End Property

        Public Function IsStartedNull() As Boolean
            Return Me.IsNull(Me.tableTasks.StartedColumn)
        End Function

        Public Sub SetStartedNull()
            Me(Me.tableTasks.StartedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property StartedBy() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTasks.StartedByColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StartedBy' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.StartedByColumn) = value
            End Set
        End Property

        Public Function IsStartedByNull() As Boolean
            Return Me.IsNull(Me.tableTasks.StartedByColumn)
        End Function

        Public Sub SetStartedByNull()
            Me(Me.tableTasks.StartedByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property GlobalTask() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTasks.GlobalTaskColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GlobalTask' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.GlobalTaskColumn) = value
            End Set
        End Property

        Public Function IsGlobalTaskNull() As Boolean
            Return Me.IsNull(Me.tableTasks.GlobalTaskColumn)
        End Function

        Public Sub SetGlobalTaskNull()
            Me(Me.tableTasks.GlobalTaskColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ContactID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTasks.ContactIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContactID' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.ContactIDColumn) = value
            End Set
        End Property

        Public Function IsContactIDNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ContactIDColumn)
        End Function

        Public Sub SetContactIDNull()
            Me(Me.tableTasks.ContactIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Notes() As String
            Get
                Try
                    Return CType(Me(Me.tableTasks.NotesColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Notes' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.NotesColumn) = value
            End Set
        End Property

        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableTasks.NotesColumn)
        End Function

        Public Sub SetNotesNull()
            Me(Me.tableTasks.NotesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ProjectID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTasks.ProjectIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProjectID' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.ProjectIDColumn) = value
            End Set
        End Property

        Public Function IsProjectIDNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ProjectIDColumn)
        End Function

        Public Sub SetProjectIDNull()
            Me(Me.tableTasks.ProjectIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Hours() As Double
            Get
                Try
                    Return CType(Me(Me.tableTasks.HoursColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Hours' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.HoursColumn) = value
            End Set
        End Property

        Public Function IsHoursNull() As Boolean
            Return Me.IsNull(Me.tableTasks.HoursColumn)
        End Function

        Public Sub SetHoursNull()
            Me(Me.tableTasks.HoursColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property IsPublic() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTasks.IsPublicColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsPublic' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.IsPublicColumn) = value
            End Set
        End Property

        Public Function IsIsPublicNull() As Boolean
            Return Me.IsNull(Me.tableTasks.IsPublicColumn)
        End Function

        Public Sub SetIsPublicNull()
            Me(Me.tableTasks.IsPublicColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property AssignedBy() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTasks.AssignedByColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AssignedBy' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.AssignedByColumn) = value
            End Set
        End Property

        Public Function IsAssignedByNull() As Boolean
            Return Me.IsNull(Me.tableTasks.AssignedByColumn)
        End Function

        Public Sub SetAssignedByNull()
            Me(Me.tableTasks.AssignedByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateAssigned() As Date
            Get
                Try
                    Return CType(Me(Me.tableTasks.DateAssignedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateAssigned' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.DateAssignedColumn) = value
            End Set
        End Property

        Public Function IsDateAssignedNull() As Boolean
            Return Me.IsNull(Me.tableTasks.DateAssignedColumn)
        End Function

        Public Sub SetDateAssignedNull()
            Me(Me.tableTasks.DateAssignedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property HoursProjected() As Double
            Get
                Try
                    Return CType(Me(Me.tableTasks.HoursProjectedColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HoursProjected' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.HoursProjectedColumn) = value
            End Set
        End Property

        Public Function IsHoursProjectedNull() As Boolean
            Return Me.IsNull(Me.tableTasks.HoursProjectedColumn)
        End Function

        Public Sub SetHoursProjectedNull()
            Me(Me.tableTasks.HoursProjectedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property NotifyWhenComplete() As String
            Get
                Try
                    Return CType(Me(Me.tableTasks.NotifyWhenCompleteColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NotifyWhenComplete' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.NotifyWhenCompleteColumn) = value
            End Set
        End Property

        Public Function IsNotifyWhenCompleteNull() As Boolean
            Return Me.IsNull(Me.tableTasks.NotifyWhenCompleteColumn)
        End Function

        Public Sub SetNotifyWhenCompleteNull()
            Me(Me.tableTasks.NotifyWhenCompleteColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Budget() As Double
            Get
                Try
                    Return CType(Me(Me.tableTasks.BudgetColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Budget' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.BudgetColumn) = value
            End Set
        End Property

        Public Function IsBudgetNull() As Boolean
            Return Me.IsNull(Me.tableTasks.BudgetColumn)
        End Function

        Public Sub SetBudgetNull()
            Me(Me.tableTasks.BudgetColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Actual() As Double
            Get
                Try
                    Return CType(Me(Me.tableTasks.ActualColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Actual' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.ActualColumn) = value
            End Set
        End Property

        Public Function IsActualNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ActualColumn)
        End Function

        Public Sub SetActualNull()
            Me(Me.tableTasks.ActualColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property CreateContactOnClose() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTasks.CreateContactOnCloseColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreateContactOnClose' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.CreateContactOnCloseColumn) = value
            End Set
        End Property

        Public Function IsCreateContactOnCloseNull() As Boolean
            Return Me.IsNull(Me.tableTasks.CreateContactOnCloseColumn)
        End Function

        Public Sub SetCreateContactOnCloseNull()
            Me(Me.tableTasks.CreateContactOnCloseColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PublicNotes() As String
            Get
                Try
                    Return CType(Me(Me.tableTasks.PublicNotesColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PublicNotes' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.PublicNotesColumn) = value
            End Set
        End Property

        Public Function IsPublicNotesNull() As Boolean
            Return Me.IsNull(Me.tableTasks.PublicNotesColumn)
        End Function

        Public Sub SetPublicNotesNull()
            Me(Me.tableTasks.PublicNotesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property URL() As String
            Get
                Try
                    Return CType(Me(Me.tableTasks.URLColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'URL' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.URLColumn) = value
            End Set
        End Property

        Public Function IsURLNull() As Boolean
            Return Me.IsNull(Me.tableTasks.URLColumn)
        End Function

        Public Sub SetURLNull()
            Me(Me.tableTasks.URLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ParentTaskID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTasks.ParentTaskIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ParentTaskID' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.ParentTaskIDColumn) = value
            End Set
        End Property

        Public Function IsParentTaskIDNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ParentTaskIDColumn)
        End Function

        Public Sub SetParentTaskIDNull()
            Me(Me.tableTasks.ParentTaskIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property OriginalDateDue() As Date
            Get
                Try
                    Return CType(Me(Me.tableTasks.OriginalDateDueColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OriginalDateDue' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.OriginalDateDueColumn) = value
            End Set
        End Property

        Public Function IsOriginalDateDueNull() As Boolean
            Return Me.IsNull(Me.tableTasks.OriginalDateDueColumn)
        End Function

        Public Sub SetOriginalDateDueNull()
            Me(Me.tableTasks.OriginalDateDueColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property EstimatedStartDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableTasks.EstimatedStartDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EstimatedStartDate' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.EstimatedStartDateColumn) = value
            End Set
        End Property

        Public Function IsEstimatedStartDateNull() As Boolean
            Return Me.IsNull(Me.tableTasks.EstimatedStartDateColumn)
        End Function

        Public Sub SetEstimatedStartDateNull()
            Me(Me.tableTasks.EstimatedStartDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DaysDueFromParentTaskClosed() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTasks.DaysDueFromParentTaskClosedColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DaysDueFromParentTaskClosed' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.DaysDueFromParentTaskClosedColumn) = value
            End Set
        End Property

        Public Function IsDaysDueFromParentTaskClosedNull() As Boolean
            Return Me.IsNull(Me.tableTasks.DaysDueFromParentTaskClosedColumn)
        End Function

        Public Sub SetDaysDueFromParentTaskClosedNull()
            Me(Me.tableTasks.DaysDueFromParentTaskClosedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Milestone() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTasks.MilestoneColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Milestone' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.MilestoneColumn) = value
            End Set
        End Property

        Public Function IsMilestoneNull() As Boolean
            Return Me.IsNull(Me.tableTasks.MilestoneColumn)
        End Function

        Public Sub SetMilestoneNull()
            Me(Me.tableTasks.MilestoneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property FirstResponse() As Date
            Get
                Try
                    Return CType(Me(Me.tableTasks.FirstResponseColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FirstResponse' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.FirstResponseColumn) = value
            End Set
        End Property

        Public Function IsFirstResponseNull() As Boolean
            Return Me.IsNull(Me.tableTasks.FirstResponseColumn)
        End Function

        Public Sub SetFirstResponseNull()
            Me(Me.tableTasks.FirstResponseColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property InitialRequest() As Date
            Get
                Try
                    Return CType(Me(Me.tableTasks.InitialRequestColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InitialRequest' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.InitialRequestColumn) = value
            End Set
        End Property

        Public Function IsInitialRequestNull() As Boolean
            Return Me.IsNull(Me.tableTasks.InitialRequestColumn)
        End Function

        Public Sub SetInitialRequestNull()
            Me(Me.tableTasks.InitialRequestColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property TaskIsError() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTasks.TaskIsErrorColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TaskIsError' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.TaskIsErrorColumn) = value
            End Set
        End Property

        Public Function IsTaskIsErrorNull() As Boolean
            Return Me.IsNull(Me.tableTasks.TaskIsErrorColumn)
        End Function

        Public Sub SetTaskIsErrorNull()
            Me(Me.tableTasks.TaskIsErrorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PhoneCall() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTasks.PhoneCallColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PhoneCall' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.PhoneCallColumn) = value
            End Set
        End Property

        Public Function IsPhoneCallNull() As Boolean
            Return Me.IsNull(Me.tableTasks.PhoneCallColumn)
        End Function

        Public Sub SetPhoneCallNull()
            Me(Me.tableTasks.PhoneCallColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DidNotRespond() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTasks.DidNotRespondColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DidNotRespond' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.DidNotRespondColumn) = value
            End Set
        End Property

        Public Function IsDidNotRespondNull() As Boolean
            Return Me.IsNull(Me.tableTasks.DidNotRespondColumn)
        End Function

        Public Sub SetDidNotRespondNull()
            Me(Me.tableTasks.DidNotRespondColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property FirstTimeResolution() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTasks.FirstTimeResolutionColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FirstTimeResolution' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.FirstTimeResolutionColumn) = value
            End Set
        End Property

        Public Function IsFirstTimeResolutionNull() As Boolean
            Return Me.IsNull(Me.tableTasks.FirstTimeResolutionColumn)
        End Function

        Public Sub SetFirstTimeResolutionNull()
            Me(Me.tableTasks.FirstTimeResolutionColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property HowTo() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTasks.HowToColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HowTo' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.HowToColumn) = value
            End Set
        End Property

        Public Function IsHowToNull() As Boolean
            Return Me.IsNull(Me.tableTasks.HowToColumn)
        End Function

        Public Sub SetHowToNull()
            Me(Me.tableTasks.HowToColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Technical() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTasks.TechnicalColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Technical' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.TechnicalColumn) = value
            End Set
        End Property

        Public Function IsTechnicalNull() As Boolean
            Return Me.IsNull(Me.tableTasks.TechnicalColumn)
        End Function

        Public Sub SetTechnicalNull()
            Me(Me.tableTasks.TechnicalColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ContactProfileID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTasks.ContactProfileIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContactProfileID' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.ContactProfileIDColumn) = value
            End Set
        End Property

        Public Function IsContactProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ContactProfileIDColumn)
        End Function

        Public Sub SetContactProfileIDNull()
            Me(Me.tableTasks.ContactProfileIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PercentComplete() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTasks.PercentCompleteColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PercentComplete' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.PercentCompleteColumn) = value
            End Set
        End Property

        Public Function IsPercentCompleteNull() As Boolean
            Return Me.IsNull(Me.tableTasks.PercentCompleteColumn)
        End Function

        Public Sub SetPercentCompleteNull()
            Me(Me.tableTasks.PercentCompleteColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ClosedSurveyResponse() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTasks.ClosedSurveyResponseColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClosedSurveyResponse' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.ClosedSurveyResponseColumn) = value
            End Set
        End Property

        Public Function IsClosedSurveyResponseNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ClosedSurveyResponseColumn)
        End Function

        Public Sub SetClosedSurveyResponseNull()
            Me(Me.tableTasks.ClosedSurveyResponseColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ClosedSurveyResponseDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableTasks.ClosedSurveyResponseDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClosedSurveyResponseDate' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.ClosedSurveyResponseDateColumn) = value
            End Set
        End Property

        Public Function IsClosedSurveyResponseDateNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ClosedSurveyResponseDateColumn)
        End Function

        Public Sub SetClosedSurveyResponseDateNull()
            Me(Me.tableTasks.ClosedSurveyResponseDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property SalesID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTasks.SalesIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SalesID' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.SalesIDColumn) = value
            End Set
        End Property

        Public Function IsSalesIDNull() As Boolean
            Return Me.IsNull(Me.tableTasks.SalesIDColumn)
        End Function

        Public Sub SetSalesIDNull()
            Me(Me.tableTasks.SalesIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Impact() As String
            Get
                Try
                    Return CType(Me(Me.tableTasks.ImpactColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Impact' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.ImpactColumn) = value
            End Set
        End Property

        Public Function IsImpactNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ImpactColumn)
        End Function

        Public Sub SetImpactNull()
            Me(Me.tableTasks.ImpactColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Severity() As String
            Get
                Try
                    Return CType(Me(Me.tableTasks.SeverityColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Severity' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.SeverityColumn) = value
            End Set
        End Property

        Public Function IsSeverityNull() As Boolean
            Return Me.IsNull(Me.tableTasks.SeverityColumn)
        End Function

        Public Sub SetSeverityNull()
            Me(Me.tableTasks.SeverityColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property LevelOfEffort() As String
            Get
                Try
                    Return CType(Me(Me.tableTasks.LevelOfEffortColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LevelOfEffort' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.LevelOfEffortColumn) = value
            End Set
        End Property

        Public Function IsLevelOfEffortNull() As Boolean
            Return Me.IsNull(Me.tableTasks.LevelOfEffortColumn)
        End Function

        Public Sub SetLevelOfEffortNull()
            Me(Me.tableTasks.LevelOfEffortColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property FYIOnly() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTasks.FYIOnlyColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FYIOnly' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.FYIOnlyColumn) = value
            End Set
        End Property

        Public Function IsFYIOnlyNull() As Boolean
            Return Me.IsNull(Me.tableTasks.FYIOnlyColumn)
        End Function

        Public Sub SetFYIOnlyNull()
            Me(Me.tableTasks.FYIOnlyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Magnitude() As String
            Get
                Try
                    Return CType(Me(Me.tableTasks.MagnitudeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Magnitude' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.MagnitudeColumn) = value
            End Set
        End Property

        Public Function IsMagnitudeNull() As Boolean
            Return Me.IsNull(Me.tableTasks.MagnitudeColumn)
        End Function

        Public Sub SetMagnitudeNull()
            Me(Me.tableTasks.MagnitudeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Release() As String
            Get
                Try
                    Return CType(Me(Me.tableTasks.ReleaseColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Release' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.ReleaseColumn) = value
            End Set
        End Property

        Public Function IsReleaseNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ReleaseColumn)
        End Function

        Public Sub SetReleaseNull()
            Me(Me.tableTasks.ReleaseColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property NoAction() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTasks.NoActionColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NoAction' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.NoActionColumn) = value
            End Set
        End Property

        Public Function IsNoActionNull() As Boolean
            Return Me.IsNull(Me.tableTasks.NoActionColumn)
        End Function

        Public Sub SetNoActionNull()
            Me(Me.tableTasks.NoActionColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property RelatedTaskID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTasks.RelatedTaskIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RelatedTaskID' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.RelatedTaskIDColumn) = value
            End Set
        End Property

        Public Function IsRelatedTaskIDNull() As Boolean
            Return Me.IsNull(Me.tableTasks.RelatedTaskIDColumn)
        End Function

        Public Sub SetRelatedTaskIDNull()
            Me(Me.tableTasks.RelatedTaskIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Custom1() As String
            Get
                Try
                    Return CType(Me(Me.tableTasks.Custom1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Custom1' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.Custom1Column) = value
            End Set
        End Property

        Public Function IsCustom1Null() As Boolean
            Return Me.IsNull(Me.tableTasks.Custom1Column)
        End Function

        Public Sub SetCustom1Null()
            Me(Me.tableTasks.Custom1Column) = Global.System.Convert.DBNull
        End Sub

        Public Property Custom2() As String
            Get
                Try
                    Return CType(Me(Me.tableTasks.Custom2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Custom2' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.Custom2Column) = value
            End Set
        End Property

        Public Function IsCustom2Null() As Boolean
            Return Me.IsNull(Me.tableTasks.Custom2Column)
        End Function

        Public Sub SetCustom2Null()
            Me(Me.tableTasks.Custom2Column) = Global.System.Convert.DBNull
        End Sub

        Public Property Custom3() As String
            Get
                Try
                    Return CType(Me(Me.tableTasks.Custom3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Custom3' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.Custom3Column) = value
            End Set
        End Property

        Public Function IsCustom3Null() As Boolean
            Return Me.IsNull(Me.tableTasks.Custom3Column)
        End Function

        Public Sub SetCustom3Null()
            Me(Me.tableTasks.Custom3Column) = Global.System.Convert.DBNull
        End Sub

        Public Property Custom4() As String
            Get
                Try
                    Return CType(Me(Me.tableTasks.Custom4Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Custom4' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.Custom4Column) = value
            End Set
        End Property

        Public Function IsCustom4Null() As Boolean
            Return Me.IsNull(Me.tableTasks.Custom4Column)
        End Function

        Public Sub SetCustom4Null()
            Me(Me.tableTasks.Custom4Column) = Global.System.Convert.DBNull
        End Sub

        Public Property Custom5() As String
            Get
                Try
                    Return CType(Me(Me.tableTasks.Custom5Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Custom5' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.Custom5Column) = value
            End Set
        End Property

        Public Function IsCustom5Null() As Boolean
            Return Me.IsNull(Me.tableTasks.Custom5Column)
        End Function

        Public Sub SetCustom5Null()
            Me(Me.tableTasks.Custom5Column) = Global.System.Convert.DBNull
        End Sub

        Public Property TaskId() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTasks.TaskIdColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TaskId' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.TaskIdColumn) = value
            End Set
        End Property

        Public Function IsTaskIdNull() As Boolean
            Return Me.IsNull(Me.tableTasks.TaskIdColumn)
        End Function

        Public Sub SetTaskIdNull()
            Me(Me.tableTasks.TaskIdColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property UserName() As String
            Get
                Try
                    Return CType(Me(Me.tableTasks.UserNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserName' in table 'Tasks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTasks.UserNameColumn) = value
            End Set
        End Property

        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull(Me.tableTasks.UserNameColumn)
        End Function

        Public Sub SetUserNameNull()
            Me(Me.tableTasks.UserNameColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
