''' <summary>
''' Typed DataSet dsTasksSelector: Tasks.
''' Tables and columns are those that frmTasksBrowser select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsTasksSelector")>
Partial Public Class dsTasksSelector
    Inherits System.Data.DataSet

    Private tableTasks As TasksDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsTasksSelector"
        Me.Namespace = "http://www.tempuri.org/dsTasksSelector.xsd"
        Me.tableTasks = New TasksDataTable()
        MyBase.Tables.Add(Me.tableTasks)
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Tasks() As TasksDataTable
        Get
            Return Me.tableTasks
        End Get
    End Property

    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsTasksSelector = CType(MyBase.Clone, dsTasksSelector)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableTasks = CType(MyBase.Tables("Tasks"), TasksDataTable)
    End Sub

    Public Delegate Sub TasksRowChangeEventHandler(ByVal sender As Object, ByVal e As TasksRowChangeEvent)

    <System.Serializable()>
    Partial Public Class TasksDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        Public Sub New()
            MyBase.New("Tasks")
            Me.Columns.Add("TaskId", GetType(Integer))
            Me.Columns.Add("Descr", GetType(String))
            Me.Columns.Add("UserName", GetType(String))
            Me.Columns.Add("UserNum", GetType(Integer))
            Me.Columns.Add("DateCreated", GetType(Date))
            Me.Columns.Add("DateChanged", GetType(Date))
            Me.Columns.Add("DateDue", GetType(Date))
            Me.Columns.Add("Reminder", GetType(Date))
            Me.Columns.Add("Closed", GetType(Integer))
            Me.Columns.Add("GlobalTask", GetType(Integer))
            Me.Columns.Add("ContactID", GetType(Integer))
            Me.Columns.Add("ProfileID", GetType(Integer))
            Me.Columns.Add("AssignedByUserNum", GetType(Integer))
            Me.Columns.Add("AssignedByUsername", GetType(String))
            Me.Columns.Add("ProfileName", GetType(String))
            Me.Columns.Add("ProjectName", GetType(String))
            Me.Columns.Add("Priority", GetType(Integer))
            Me.Columns.Add("MustConfirm", GetType(Boolean))
            Me.Columns.Add("Confirmed", GetType(Boolean))
            Me.Columns.Add("ConfirmedDate", GetType(Date))
            Me.Columns.Add("ConfirmedBy", GetType(String))
            Me.Columns.Add("TaskType", GetType(String))
            Me.Columns.Add("ChangedBy", GetType(String))
            Me.Columns.Add("ReminderFlag", GetType(Boolean))
            Me.Columns.Add("Started", GetType(Boolean))
            Me.Columns.Add("DateStarted", GetType(Date))
            Me.Columns.Add("StartedBy", GetType(String))
            Me.Columns.Add("DateClosed", GetType(Date))
            Me.Columns.Add("ClosedBy", GetType(String))
            Me.Columns.Add("Notes", GetType(String))
            Me.Columns.Add("ProjectID", GetType(Integer))
            Me.Columns.Add("Hours", GetType(Double))
            Me.Columns.Add("IsPublic", GetType(Boolean))
            Me.Columns.Add("AssignedBy", GetType(String))
            Me.Columns.Add("DateAssigned", GetType(Date))
            Me.Columns.Add("HoursProjected", GetType(Decimal))
            Me.Columns.Add("Expr1", GetType(String))
            Me.Columns.Add("Expr2", GetType(String))
            Me.Columns.Add("Expr3", GetType(String))
            Me.Columns.Add("Expr4", GetType(String))
            Me.Columns.Add("FontColor", GetType(String))
            Me.Columns.Add("BackColor", GetType(String))
            Me.Columns.Add("AssignedToUserNum", GetType(Integer))
            Me.Columns.Add("AssignedToUsername", GetType(String))
            Me.Columns.Add("NotifyWhenComplete", GetType(String))
        End Sub

        Public ReadOnly Property TaskIdColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TaskId")
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Descr")
            End Get
        End Property

        Public ReadOnly Property UserNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("UserName")
            End Get
        End Property

        Public ReadOnly Property UserNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("UserNum")
            End Get
        End Property

        Public ReadOnly Property DateCreatedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateCreated")
            End Get
        End Property

        Public ReadOnly Property DateChangedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateChanged")
            End Get
        End Property

        Public ReadOnly Property DateDueColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateDue")
            End Get
        End Property

        Public ReadOnly Property ReminderColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Reminder")
            End Get
        End Property

        Public ReadOnly Property ClosedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Closed")
            End Get
        End Property

        Public ReadOnly Property GlobalTaskColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("GlobalTask")
            End Get
        End Property

        Public ReadOnly Property ContactIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ContactID")
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileID")
            End Get
        End Property

        Public ReadOnly Property AssignedByUserNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AssignedByUserNum")
            End Get
        End Property

        Public ReadOnly Property AssignedByUsernameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AssignedByUsername")
            End Get
        End Property

        Public ReadOnly Property ProfileNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProfileName")
            End Get
        End Property

        Public ReadOnly Property ProjectNameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProjectName")
            End Get
        End Property

        Public ReadOnly Property PriorityColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Priority")
            End Get
        End Property

        Public ReadOnly Property MustConfirmColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("MustConfirm")
            End Get
        End Property

        Public ReadOnly Property ConfirmedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Confirmed")
            End Get
        End Property

        Public ReadOnly Property ConfirmedDateColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ConfirmedDate")
            End Get
        End Property

        Public ReadOnly Property ConfirmedByColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ConfirmedBy")
            End Get
        End Property

        Public ReadOnly Property TaskTypeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TaskType")
            End Get
        End Property

        Public ReadOnly Property ChangedByColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ChangedBy")
            End Get
        End Property

        Public ReadOnly Property ReminderFlagColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ReminderFlag")
            End Get
        End Property

        Public ReadOnly Property StartedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Started")
            End Get
        End Property

        Public ReadOnly Property DateStartedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateStarted")
            End Get
        End Property

        Public ReadOnly Property StartedByColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("StartedBy")
            End Get
        End Property

        Public ReadOnly Property DateClosedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateClosed")
            End Get
        End Property

        Public ReadOnly Property ClosedByColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ClosedBy")
            End Get
        End Property

        Public ReadOnly Property NotesColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Notes")
            End Get
        End Property

        Public ReadOnly Property ProjectIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("ProjectID")
            End Get
        End Property

        Public ReadOnly Property HoursColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Hours")
            End Get
        End Property

        Public ReadOnly Property IsPublicColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("IsPublic")
            End Get
        End Property

        Public ReadOnly Property AssignedByColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AssignedBy")
            End Get
        End Property

        Public ReadOnly Property DateAssignedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("DateAssigned")
            End Get
        End Property

        Public ReadOnly Property HoursProjectedColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("HoursProjected")
            End Get
        End Property

        Public ReadOnly Property Expr1Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Expr1")
            End Get
        End Property

        Public ReadOnly Property Expr2Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Expr2")
            End Get
        End Property

        Public ReadOnly Property Expr3Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Expr3")
            End Get
        End Property

        Public ReadOnly Property Expr4Column() As System.Data.DataColumn
            Get
                Return Me.Columns("Expr4")
            End Get
        End Property

        Public ReadOnly Property FontColorColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("FontColor")
            End Get
        End Property

        Public ReadOnly Property BackColorColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("BackColor")
            End Get
        End Property

        Public ReadOnly Property AssignedToUserNumColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AssignedToUserNum")
            End Get
        End Property

        Public ReadOnly Property AssignedToUsernameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AssignedToUsername")
            End Get
        End Property

        Public ReadOnly Property NotifyWhenCompleteColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("NotifyWhenComplete")
            End Get
        End Property

        <System.ComponentModel.Browsable(False)>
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

        Public Event TasksRowChanging As TasksRowChangeEventHandler
        Public Event TasksRowChanged As TasksRowChangeEventHandler
        Public Event TasksRowDeleting As TasksRowChangeEventHandler
        Public Event TasksRowDeleted As TasksRowChangeEventHandler

        Public Overloads Sub AddTasksRow(ByVal row As TasksRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddTasksRow(ByVal TaskId As Integer, ByVal Descr As String, ByVal UserName As String, ByVal UserNum As Integer, ByVal DateCreated As Date, ByVal DateChanged As Date, ByVal DateDue As Date, ByVal Reminder As Date, ByVal Closed As Integer, ByVal GlobalTask As Integer, ByVal ContactID As Integer, ByVal ProfileID As Integer, ByVal AssignedByUserNum As Integer, ByVal AssignedByUsername As String, ByVal ProfileName As String, ByVal ProjectName As String, ByVal Priority As Integer, ByVal MustConfirm As Boolean, ByVal Confirmed As Boolean, ByVal ConfirmedDate As Date, ByVal ConfirmedBy As String, ByVal TaskType As String, ByVal ChangedBy As String, ByVal ReminderFlag As Boolean, ByVal Started As Boolean, ByVal DateStarted As Date, ByVal StartedBy As String, ByVal DateClosed As Date, ByVal ClosedBy As String, ByVal Notes As String, ByVal ProjectID As Integer, ByVal Hours As Double, ByVal IsPublic As Boolean, ByVal AssignedBy As String, ByVal DateAssigned As Date, ByVal HoursProjected As Decimal, ByVal Expr1 As String, ByVal Expr2 As String, ByVal Expr3 As String, ByVal Expr4 As String, ByVal FontColor As String, ByVal BackColor As String, ByVal AssignedToUserNum As Integer, ByVal AssignedToUsername As String, ByVal NotifyWhenComplete As String) As TasksRow
            Dim row As TasksRow = CType(Me.NewRow, TasksRow)
            row.ItemArray = New Object() {TaskId, Descr, UserName, UserNum, DateCreated, DateChanged, DateDue, Reminder, Closed, GlobalTask, ContactID, ProfileID, AssignedByUserNum, AssignedByUsername, ProfileName, ProjectName, Priority, MustConfirm, Confirmed, ConfirmedDate, ConfirmedBy, TaskType, ChangedBy, ReminderFlag, Started, DateStarted, StartedBy, DateClosed, ClosedBy, Notes, ProjectID, Hours, IsPublic, AssignedBy, DateAssigned, HoursProjected, Expr1, Expr2, Expr3, Expr4, FontColor, BackColor, AssignedToUserNum, AssignedToUsername, NotifyWhenComplete}
            Me.Rows.Add(row)
            Return row
        End Function

        Public Function NewTasksRow() As TasksRow
            Return CType(Me.NewRow, TasksRow)
        End Function

        Public Sub RemoveTasksRow(ByVal row As TasksRow)
            Me.Rows.Remove(row)
        End Sub

        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New TasksDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New TasksRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(TasksRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent TasksRowChanged(Me, New TasksRowChangeEvent(CType(e.Row, TasksRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent TasksRowChanging(Me, New TasksRowChangeEvent(CType(e.Row, TasksRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent TasksRowDeleted(Me, New TasksRowChangeEvent(CType(e.Row, TasksRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent TasksRowDeleting(Me, New TasksRowChangeEvent(CType(e.Row, TasksRow), e.Action))
        End Sub
    End Class

    Partial Public Class TasksRow
        Inherits System.Data.DataRow

        Private tableTasks As TasksDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTasks = CType(Me.Table, TasksDataTable)
        End Sub

        Public Property TaskId() As Integer
            Get
                Return CType(Me(Me.tableTasks.TaskIdColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTasks.TaskIdColumn) = value
            End Set
        End Property

        Public Function IsTaskIdNull() As Boolean
            Return Me.IsNull(Me.tableTasks.TaskIdColumn)
        End Function

        Public Sub SetTaskIdNull()
            Me(Me.tableTasks.TaskIdColumn) = System.Convert.DBNull
        End Sub

        Public Property Descr() As String
            Get
                Return CType(Me(Me.tableTasks.DescrColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTasks.DescrColumn) = value
            End Set
        End Property

        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableTasks.DescrColumn)
        End Function

        Public Sub SetDescrNull()
            Me(Me.tableTasks.DescrColumn) = System.Convert.DBNull
        End Sub

        Public Property UserName() As String
            Get
                Return CType(Me(Me.tableTasks.UserNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTasks.UserNameColumn) = value
            End Set
        End Property

        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull(Me.tableTasks.UserNameColumn)
        End Function

        Public Sub SetUserNameNull()
            Me(Me.tableTasks.UserNameColumn) = System.Convert.DBNull
        End Sub

        Public Property UserNum() As Integer
            Get
                Return CType(Me(Me.tableTasks.UserNumColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTasks.UserNumColumn) = value
            End Set
        End Property

        Public Function IsUserNumNull() As Boolean
            Return Me.IsNull(Me.tableTasks.UserNumColumn)
        End Function

        Public Sub SetUserNumNull()
            Me(Me.tableTasks.UserNumColumn) = System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Return CType(Me(Me.tableTasks.DateCreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableTasks.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableTasks.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableTasks.DateCreatedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Return CType(Me(Me.tableTasks.DateChangedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableTasks.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableTasks.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableTasks.DateChangedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateDue() As Date
            Get
                Return CType(Me(Me.tableTasks.DateDueColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableTasks.DateDueColumn) = value
            End Set
        End Property

        Public Function IsDateDueNull() As Boolean
            Return Me.IsNull(Me.tableTasks.DateDueColumn)
        End Function

        Public Sub SetDateDueNull()
            Me(Me.tableTasks.DateDueColumn) = System.Convert.DBNull
        End Sub

        Public Property Reminder() As Date
            Get
                Return CType(Me(Me.tableTasks.ReminderColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableTasks.ReminderColumn) = value
            End Set
        End Property

        Public Function IsReminderNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ReminderColumn)
        End Function

        Public Sub SetReminderNull()
            Me(Me.tableTasks.ReminderColumn) = System.Convert.DBNull
        End Sub

        Public Property Closed() As Integer
            Get
                Return CType(Me(Me.tableTasks.ClosedColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTasks.ClosedColumn) = value
            End Set
        End Property

        Public Function IsClosedNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ClosedColumn)
        End Function

        Public Sub SetClosedNull()
            Me(Me.tableTasks.ClosedColumn) = System.Convert.DBNull
        End Sub

        Public Property GlobalTask() As Integer
            Get
                Return CType(Me(Me.tableTasks.GlobalTaskColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTasks.GlobalTaskColumn) = value
            End Set
        End Property

        Public Function IsGlobalTaskNull() As Boolean
            Return Me.IsNull(Me.tableTasks.GlobalTaskColumn)
        End Function

        Public Sub SetGlobalTaskNull()
            Me(Me.tableTasks.GlobalTaskColumn) = System.Convert.DBNull
        End Sub

        Public Property ContactID() As Integer
            Get
                Return CType(Me(Me.tableTasks.ContactIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTasks.ContactIDColumn) = value
            End Set
        End Property

        Public Function IsContactIDNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ContactIDColumn)
        End Function

        Public Sub SetContactIDNull()
            Me(Me.tableTasks.ContactIDColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                Return CType(Me(Me.tableTasks.ProfileIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTasks.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableTasks.ProfileIDColumn) = System.Convert.DBNull
        End Sub

        Public Property AssignedByUserNum() As Integer
            Get
                Return CType(Me(Me.tableTasks.AssignedByUserNumColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTasks.AssignedByUserNumColumn) = value
            End Set
        End Property

        Public Function IsAssignedByUserNumNull() As Boolean
            Return Me.IsNull(Me.tableTasks.AssignedByUserNumColumn)
        End Function

        Public Sub SetAssignedByUserNumNull()
            Me(Me.tableTasks.AssignedByUserNumColumn) = System.Convert.DBNull
        End Sub

        Public Property AssignedByUsername() As String
            Get
                Return CType(Me(Me.tableTasks.AssignedByUsernameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTasks.AssignedByUsernameColumn) = value
            End Set
        End Property

        Public Function IsAssignedByUsernameNull() As Boolean
            Return Me.IsNull(Me.tableTasks.AssignedByUsernameColumn)
        End Function

        Public Sub SetAssignedByUsernameNull()
            Me(Me.tableTasks.AssignedByUsernameColumn) = System.Convert.DBNull
        End Sub

        Public Property ProfileName() As String
            Get
                Return CType(Me(Me.tableTasks.ProfileNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTasks.ProfileNameColumn) = value
            End Set
        End Property

        Public Function IsProfileNameNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ProfileNameColumn)
        End Function

        Public Sub SetProfileNameNull()
            Me(Me.tableTasks.ProfileNameColumn) = System.Convert.DBNull
        End Sub

        Public Property ProjectName() As String
            Get
                Return CType(Me(Me.tableTasks.ProjectNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTasks.ProjectNameColumn) = value
            End Set
        End Property

        Public Function IsProjectNameNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ProjectNameColumn)
        End Function

        Public Sub SetProjectNameNull()
            Me(Me.tableTasks.ProjectNameColumn) = System.Convert.DBNull
        End Sub

        Public Property Priority() As Integer
            Get
                Return CType(Me(Me.tableTasks.PriorityColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTasks.PriorityColumn) = value
            End Set
        End Property

        Public Function IsPriorityNull() As Boolean
            Return Me.IsNull(Me.tableTasks.PriorityColumn)
        End Function

        Public Sub SetPriorityNull()
            Me(Me.tableTasks.PriorityColumn) = System.Convert.DBNull
        End Sub

        Public Property MustConfirm() As Boolean
            Get
                Return CType(Me(Me.tableTasks.MustConfirmColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTasks.MustConfirmColumn) = value
            End Set
        End Property

        Public Function IsMustConfirmNull() As Boolean
            Return Me.IsNull(Me.tableTasks.MustConfirmColumn)
        End Function

        Public Sub SetMustConfirmNull()
            Me(Me.tableTasks.MustConfirmColumn) = System.Convert.DBNull
        End Sub

        Public Property Confirmed() As Boolean
            Get
                Return CType(Me(Me.tableTasks.ConfirmedColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTasks.ConfirmedColumn) = value
            End Set
        End Property

        Public Function IsConfirmedNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ConfirmedColumn)
        End Function

        Public Sub SetConfirmedNull()
            Me(Me.tableTasks.ConfirmedColumn) = System.Convert.DBNull
        End Sub

        Public Property ConfirmedDate() As Date
            Get
                Return CType(Me(Me.tableTasks.ConfirmedDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableTasks.ConfirmedDateColumn) = value
            End Set
        End Property

        Public Function IsConfirmedDateNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ConfirmedDateColumn)
        End Function

        Public Sub SetConfirmedDateNull()
            Me(Me.tableTasks.ConfirmedDateColumn) = System.Convert.DBNull
        End Sub

        Public Property ConfirmedBy() As String
            Get
                Return CType(Me(Me.tableTasks.ConfirmedByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTasks.ConfirmedByColumn) = value
            End Set
        End Property

        Public Function IsConfirmedByNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ConfirmedByColumn)
        End Function

        Public Sub SetConfirmedByNull()
            Me(Me.tableTasks.ConfirmedByColumn) = System.Convert.DBNull
        End Sub

        Public Property TaskType() As String
            Get
                Return CType(Me(Me.tableTasks.TaskTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTasks.TaskTypeColumn) = value
            End Set
        End Property

        Public Function IsTaskTypeNull() As Boolean
            Return Me.IsNull(Me.tableTasks.TaskTypeColumn)
        End Function

        Public Sub SetTaskTypeNull()
            Me(Me.tableTasks.TaskTypeColumn) = System.Convert.DBNull
        End Sub

        Public Property ChangedBy() As String
            Get
                Return CType(Me(Me.tableTasks.ChangedByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTasks.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableTasks.ChangedByColumn) = System.Convert.DBNull
        End Sub

        Public Property ReminderFlag() As Boolean
            Get
                Return CType(Me(Me.tableTasks.ReminderFlagColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTasks.ReminderFlagColumn) = value
            End Set
        End Property

        Public Function IsReminderFlagNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ReminderFlagColumn)
        End Function

        Public Sub SetReminderFlagNull()
            Me(Me.tableTasks.ReminderFlagColumn) = System.Convert.DBNull
        End Sub

        Public Property Started() As Boolean
            Get
                Return CType(Me(Me.tableTasks.StartedColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTasks.StartedColumn) = value
            End Set
        End Property

        Public Function IsStartedNull() As Boolean
            Return Me.IsNull(Me.tableTasks.StartedColumn)
        End Function

        Public Sub SetStartedNull()
            Me(Me.tableTasks.StartedColumn) = System.Convert.DBNull
        End Sub

        Public Property DateStarted() As Date
            Get
                Return CType(Me(Me.tableTasks.DateStartedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableTasks.DateStartedColumn) = value
            End Set
        End Property

        Public Function IsDateStartedNull() As Boolean
            Return Me.IsNull(Me.tableTasks.DateStartedColumn)
        End Function

        Public Sub SetDateStartedNull()
            Me(Me.tableTasks.DateStartedColumn) = System.Convert.DBNull
        End Sub

        Public Property StartedBy() As String
            Get
                Return CType(Me(Me.tableTasks.StartedByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTasks.StartedByColumn) = value
            End Set
        End Property

        Public Function IsStartedByNull() As Boolean
            Return Me.IsNull(Me.tableTasks.StartedByColumn)
        End Function

        Public Sub SetStartedByNull()
            Me(Me.tableTasks.StartedByColumn) = System.Convert.DBNull
        End Sub

        Public Property DateClosed() As Date
            Get
                Return CType(Me(Me.tableTasks.DateClosedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableTasks.DateClosedColumn) = value
            End Set
        End Property

        Public Function IsDateClosedNull() As Boolean
            Return Me.IsNull(Me.tableTasks.DateClosedColumn)
        End Function

        Public Sub SetDateClosedNull()
            Me(Me.tableTasks.DateClosedColumn) = System.Convert.DBNull
        End Sub

        Public Property ClosedBy() As String
            Get
                Return CType(Me(Me.tableTasks.ClosedByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTasks.ClosedByColumn) = value
            End Set
        End Property

        Public Function IsClosedByNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ClosedByColumn)
        End Function

        Public Sub SetClosedByNull()
            Me(Me.tableTasks.ClosedByColumn) = System.Convert.DBNull
        End Sub

        Public Property Notes() As String
            Get
                Return CType(Me(Me.tableTasks.NotesColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTasks.NotesColumn) = value
            End Set
        End Property

        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableTasks.NotesColumn)
        End Function

        Public Sub SetNotesNull()
            Me(Me.tableTasks.NotesColumn) = System.Convert.DBNull
        End Sub

        Public Property ProjectID() As Integer
            Get
                Return CType(Me(Me.tableTasks.ProjectIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTasks.ProjectIDColumn) = value
            End Set
        End Property

        Public Function IsProjectIDNull() As Boolean
            Return Me.IsNull(Me.tableTasks.ProjectIDColumn)
        End Function

        Public Sub SetProjectIDNull()
            Me(Me.tableTasks.ProjectIDColumn) = System.Convert.DBNull
        End Sub

        Public Property Hours() As Double
            Get
                Return CType(Me(Me.tableTasks.HoursColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableTasks.HoursColumn) = value
            End Set
        End Property

        Public Function IsHoursNull() As Boolean
            Return Me.IsNull(Me.tableTasks.HoursColumn)
        End Function

        Public Sub SetHoursNull()
            Me(Me.tableTasks.HoursColumn) = System.Convert.DBNull
        End Sub

        Public Property IsPublic() As Boolean
            Get
                Return CType(Me(Me.tableTasks.IsPublicColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTasks.IsPublicColumn) = value
            End Set
        End Property

        Public Function IsIsPublicNull() As Boolean
            Return Me.IsNull(Me.tableTasks.IsPublicColumn)
        End Function

        Public Sub SetIsPublicNull()
            Me(Me.tableTasks.IsPublicColumn) = System.Convert.DBNull
        End Sub

        Public Property AssignedBy() As String
            Get
                Return CType(Me(Me.tableTasks.AssignedByColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTasks.AssignedByColumn) = value
            End Set
        End Property

        Public Function IsAssignedByNull() As Boolean
            Return Me.IsNull(Me.tableTasks.AssignedByColumn)
        End Function

        Public Sub SetAssignedByNull()
            Me(Me.tableTasks.AssignedByColumn) = System.Convert.DBNull
        End Sub

        Public Property DateAssigned() As Date
            Get
                Return CType(Me(Me.tableTasks.DateAssignedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableTasks.DateAssignedColumn) = value
            End Set
        End Property

        Public Function IsDateAssignedNull() As Boolean
            Return Me.IsNull(Me.tableTasks.DateAssignedColumn)
        End Function

        Public Sub SetDateAssignedNull()
            Me(Me.tableTasks.DateAssignedColumn) = System.Convert.DBNull
        End Sub

        Public Property HoursProjected() As Decimal
            Get
                Return CType(Me(Me.tableTasks.HoursProjectedColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTasks.HoursProjectedColumn) = value
            End Set
        End Property

        Public Function IsHoursProjectedNull() As Boolean
            Return Me.IsNull(Me.tableTasks.HoursProjectedColumn)
        End Function

        Public Sub SetHoursProjectedNull()
            Me(Me.tableTasks.HoursProjectedColumn) = System.Convert.DBNull
        End Sub

        Public Property Expr1() As String
            Get
                Return CType(Me(Me.tableTasks.Expr1Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTasks.Expr1Column) = value
            End Set
        End Property

        Public Function IsExpr1Null() As Boolean
            Return Me.IsNull(Me.tableTasks.Expr1Column)
        End Function

        Public Sub SetExpr1Null()
            Me(Me.tableTasks.Expr1Column) = System.Convert.DBNull
        End Sub

        Public Property Expr2() As String
            Get
                Return CType(Me(Me.tableTasks.Expr2Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTasks.Expr2Column) = value
            End Set
        End Property

        Public Function IsExpr2Null() As Boolean
            Return Me.IsNull(Me.tableTasks.Expr2Column)
        End Function

        Public Sub SetExpr2Null()
            Me(Me.tableTasks.Expr2Column) = System.Convert.DBNull
        End Sub

        Public Property Expr3() As String
            Get
                Return CType(Me(Me.tableTasks.Expr3Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTasks.Expr3Column) = value
            End Set
        End Property

        Public Function IsExpr3Null() As Boolean
            Return Me.IsNull(Me.tableTasks.Expr3Column)
        End Function

        Public Sub SetExpr3Null()
            Me(Me.tableTasks.Expr3Column) = System.Convert.DBNull
        End Sub

        Public Property Expr4() As String
            Get
                Return CType(Me(Me.tableTasks.Expr4Column), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTasks.Expr4Column) = value
            End Set
        End Property

        Public Function IsExpr4Null() As Boolean
            Return Me.IsNull(Me.tableTasks.Expr4Column)
        End Function

        Public Sub SetExpr4Null()
            Me(Me.tableTasks.Expr4Column) = System.Convert.DBNull
        End Sub

        Public Property FontColor() As String
            Get
                Return CType(Me(Me.tableTasks.FontColorColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTasks.FontColorColumn) = value
            End Set
        End Property

        Public Function IsFontColorNull() As Boolean
            Return Me.IsNull(Me.tableTasks.FontColorColumn)
        End Function

        Public Sub SetFontColorNull()
            Me(Me.tableTasks.FontColorColumn) = System.Convert.DBNull
        End Sub

        Public Property BackColor() As String
            Get
                Return CType(Me(Me.tableTasks.BackColorColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTasks.BackColorColumn) = value
            End Set
        End Property

        Public Function IsBackColorNull() As Boolean
            Return Me.IsNull(Me.tableTasks.BackColorColumn)
        End Function

        Public Sub SetBackColorNull()
            Me(Me.tableTasks.BackColorColumn) = System.Convert.DBNull
        End Sub

        Public Property AssignedToUserNum() As Integer
            Get
                Return CType(Me(Me.tableTasks.AssignedToUserNumColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTasks.AssignedToUserNumColumn) = value
            End Set
        End Property

        Public Function IsAssignedToUserNumNull() As Boolean
            Return Me.IsNull(Me.tableTasks.AssignedToUserNumColumn)
        End Function

        Public Sub SetAssignedToUserNumNull()
            Me(Me.tableTasks.AssignedToUserNumColumn) = System.Convert.DBNull
        End Sub

        Public Property AssignedToUsername() As String
            Get
                Return CType(Me(Me.tableTasks.AssignedToUsernameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTasks.AssignedToUsernameColumn) = value
            End Set
        End Property

        Public Function IsAssignedToUsernameNull() As Boolean
            Return Me.IsNull(Me.tableTasks.AssignedToUsernameColumn)
        End Function

        Public Sub SetAssignedToUsernameNull()
            Me(Me.tableTasks.AssignedToUsernameColumn) = System.Convert.DBNull
        End Sub

        Public Property NotifyWhenComplete() As String
            Get
                Return CType(Me(Me.tableTasks.NotifyWhenCompleteColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTasks.NotifyWhenCompleteColumn) = value
            End Set
        End Property

        Public Function IsNotifyWhenCompleteNull() As Boolean
            Return Me.IsNull(Me.tableTasks.NotifyWhenCompleteColumn)
        End Function

        Public Sub SetNotifyWhenCompleteNull()
            Me(Me.tableTasks.NotifyWhenCompleteColumn) = System.Convert.DBNull
        End Sub
    End Class

    Public Class TasksRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As TasksRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As TasksRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As TasksRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
