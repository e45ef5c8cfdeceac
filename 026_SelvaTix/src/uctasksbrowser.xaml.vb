' Shows a grid of tasks that can be reloaded for a chosen user or department, and colors each row
' by its task type. On load, LoadData starts three background workers: one puts the current user's
' dashboard tasks into the grid, one fills the user drop-down and one fills the department
' drop-down. The refresh link runs a single task search, by user when a user is selected and by
' department otherwise. Each completion handler replaces the grid's or drop-down's items with a
' new view. The two converter classes map a task type string to a brush through the same task type
' manager that the row handler uses.
Imports telerikControls = Telerik.Windows.Controls
Imports telerikData = Telerik.Windows.Data
Imports EVRATOR = BelreNo
Imports System.ComponentModel
Imports WCL = WelviNo
Imports System.Windows.Data

''' <summary>
''' Holds one task type manager for the life of the control, so every RowLoaded call asks the same
''' instance for the type colors.
''' </summary>
Public Class ucTasksBrowser


#Region "Varaibles"
    ''' <summary>
    ''' Object that handles all Task Types Related Methods
    ''' </summary>
    Dim mobj_TaskTypeManager As New EVRATOR.WC_TaskTypeManager
#End Region

#Region "Constructor"
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

#Region "Form Routine"
    '''  <summary>
    '''  Runs when control has initially finished loading
    '''  </summary>
    '''  <param name="Sender">Object [Control]</param>
    '''  <param name="e">Event Information</param>
    '''  <remarks>Standard Routine + Custom Implementation</remarks>
    Public Sub Me_LoadedInitially(ByVal Sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.LoadedInitally
        'Load Data
        LoadData()
    End Sub

    ''' <summary>
    ''' Starts three independent workers with no ordering between them. Each completion handler
    ''' fills a different control, so they can finish in any order.
    ''' </summary>
    Public Sub LoadData()
        '1. Search Tasks Related to current user 
        Dim bw_SearchUserTasks As New WC_WPFBackgroundWorker
        ' These names do not match what the workers run: this one runs BW2, which loads the user
        ' pick list, and the next runs BW3, which loads departments.
        Dim bw_SearchDepartmentTasks As New WC_WPFBackgroundWorker
        Dim bw_SearchCompanyTasks As New WC_WPFBackgroundWorker
        AddHandler bw_SearchUserTasks.DoWork, AddressOf BWSearchUser_DoWork
        AddHandler bw_SearchUserTasks.RunWorkerCompleted, AddressOf BWSearchUser_Completed
        AddHandler bw_SearchDepartmentTasks.DoWork, AddressOf BW2_DoWork
        AddHandler bw_SearchDepartmentTasks.RunWorkerCompleted, AddressOf BW2_Completed
        AddHandler bw_SearchCompanyTasks.DoWork, AddressOf BW3_DoWork
        AddHandler bw_SearchCompanyTasks.RunWorkerCompleted, AddressOf BW3_Completed
        ' The current user's number is the worker argument, and BWSearchUser_DoWork reads it back
        ' through CInt(e.Argument).
        bw_SearchUserTasks.RunWorkerAsync(EVRATOR.WC_ApplicationManager.ApplicationInstance.WC_UserNum)
        bw_SearchDepartmentTasks.RunWorkerAsync()
        bw_SearchCompanyTasks.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Loads the department list off the calling thread. The list is handed on as e.Result to
    ''' BW3_Completed.
    ''' </summary>
    Private Sub BW3_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim objDepartmentManager As New BelreNo.WC_DepartmentManager
        e.Result = objDepartmentManager.GetAllDepartments(True, "Any")
    End Sub

    Private Sub BW3_Completed(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)

        ' On failure, the error is shown and the department drop-down keeps its previous items.
        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
        Else
            Dim objDepartments = CType(e.Result, Collections.Generic.List(Of WCL.WC_Department))
            ' Wrapping the list in a CollectionViewSource gives the drop-down a collection view
            ' rather than the raw list.
            Dim cvs As New CollectionViewSource
            cvs.Source = objDepartments
            ddDepartment.ItemsSource = cvs.View
        End If

    End Sub

    ''' <summary>
    ''' Loads the user pick list that fills ddUser. Its selected value later decides which search
    ''' the refresh link runs.
    ''' </summary>
    Private Sub BW2_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim objUserManager As New BelreNo.WC_UserManager
        e.Result = objUserManager.GetUsersPickList(True, True)
    End Sub

    Private Sub BW2_Completed(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
        Else
            ' The cast requires the worker's result to be a List(Of WC_PickList); any other type
            ' fails here.
            Dim objUsers = CType(e.Result, Collections.Generic.List(Of WCL.WC_PickList))
            Dim cvs As New CollectionViewSource
            cvs.Source = objUsers
            ddUser.ItemsSource = cvs.View
        End If
    End Sub

    ''' <summary>
    ''' Only lnkRefresh_Click attaches this handler. The argument is the selected department value,
    ''' converted with CInt.
    ''' </summary>
    Private Sub BWSearchDepartment_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim objTaskManager As New EVRATOR.WC_TaskManager
        e.Result = objTaskManager.GetDepartmentDashboardTasks(CInt(e.Argument))
    End Sub

    Private Sub BWSearchDepartment_Completed(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
        Else
            ' A fresh view replaces the grid's items, so the grid shows only the latest completed
            ' search.
            Dim objData = CType(e.Result, Collections.Generic.List(Of TeltaTia.WC_Task))
            Dim cvs As New CollectionViewSource
            cvs.Source = objData
            dgData.ItemsSource = cvs.View
        End If
    End Sub

    Private Sub BWSearchUser_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim objTaskManager As New EVRATOR.WC_TaskManager
        e.Result = objTaskManager.GetUserDashboardTasks(CInt(e.Argument))
    End Sub

    ''' <summary>
    ''' Runs both at load and from a user refresh. In both cases it replaces the grid's items with
    ''' the returned task list.
    ''' </summary>
    Private Sub BWSearchUser_Completed(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
        Else
            Dim objData = CType(e.Result, Collections.Generic.List(Of TeltaTia.WC_Task))
            Dim cvs As New CollectionViewSource
            cvs.Source = objData
            dgData.ItemsSource = cvs.View
        End If
    End Sub

#End Region

#Region "Grid"
    ''' <summary>
    ''' Set Foreground And Background Color of a row based on Task Type Color
    ''' </summary>
    Private Sub OnGridRowLoaded(ByVal Sender As Object, ByVal e As telerikControls.GridView.RowLoadedEventArgs) Handles dgData.RowLoaded
        ' RowLoaded also fires for rows that carry no task, so rows without a WC_Task data element
        ' are left uncolored.
        If e.DataElement IsNot Nothing Then
            If TypeOf e.DataElement Is TeltaTia.WC_Task Then
                Dim objObject As TeltaTia.WC_Task
                objObject = CType(e.DataElement, TeltaTia.WC_Task)
                ' Both colors are trimmed and lower-cased, so values like " Default " and
                ' "default" are treated the same in the checks below.
                Dim bForeColor As String = mobj_TaskTypeManager.GetTaskTypeFontColor(objObject.TaskType).Trim.ToLower()
                Dim bBackColor As String = mobj_TaskTypeManager.GetTaskTypeBackColor(objObject.TaskType).Trim.ToLower()
                ' An empty value or the word "default" leaves the row's foreground as the grid set
                ' it. Any other text is parsed as a brush.
                If bForeColor <> "" And bForeColor <> "default" Then
                    'Sets the forecolor of the row
                    Dim converter As New System.Windows.Media.BrushConverter()
                    'One of the 140 named colors
                    Dim colorBrush As System.Windows.Media.SolidColorBrush = converter.ConvertFromString(bForeColor)
                    ' The brush is applied only when the converter returned one; a null result
                    ' leaves the row unchanged.
                    If colorBrush IsNot Nothing Then
                        e.Row.Foreground = colorBrush
                    End If
                End If

                ' Background follows the same rule as foreground: empty or "default" keeps the
                ' grid's own row background.
                If bBackColor <> "" And bBackColor <> "default" Then
                    Dim converter As New System.Windows.Media.BrushConverter()
                    'One of the 140 named colors
                    Dim colorBrush As System.Windows.Media.SolidColorBrush = converter.ConvertFromString(bBackColor)
                    If colorBrush IsNot Nothing Then
                        e.Row.Background = colorBrush
                    End If
                End If
            End If
        End If
    End Sub
#End Region

#Region "CheckBox"

    Private Sub lnkRefresh_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles lnkRefresh.Click
        ' CInt of an empty selection is 0, so with no user chosen, the department branch runs. For
        ' example, a SelectedValue of 5 searches user 5's tasks.
        If CInt(ddUser.SelectedValue) > 0 Then
            Dim bw_SearchUserTasks As New WC_WPFBackgroundWorker
            AddHandler bw_SearchUserTasks.DoWork, AddressOf BWSearchUser_DoWork
            AddHandler bw_SearchUserTasks.RunWorkerCompleted, AddressOf BWSearchUser_Completed
            bw_SearchUserTasks.RunWorkerAsync(CInt(ddUser.SelectedValue))
        Else
            Dim bw_SearchDepartmentTasks As New WC_WPFBackgroundWorker
            AddHandler bw_SearchDepartmentTasks.DoWork, AddressOf BWSearchDepartment_DoWork
            AddHandler bw_SearchDepartmentTasks.RunWorkerCompleted, AddressOf BWSearchDepartment_Completed
            ' With no department selected either, CInt gives 0 and the department search runs with
            ' 0.
            bw_SearchDepartmentTasks.RunWorkerAsync(CInt(ddDepartment.SelectedValue))
        End If
    End Sub

    Private Sub lnkViewTasks_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles lnkViewTasks.Click
        Dim objList As New List(Of Integer)
        ' Collects the TaskId of each selected row. An empty selection yields an empty list.
        For Each objObject As Object In dgData.SelectedItems
            objList.Add(CType(objObject, TeltaTia.WC_Task).TaskId)
        Next
        WC_WPFCommands.Task_ViewTasks(objList, 0)
    End Sub
#End Region


End Class

#Region "Converters"
''' <summary>
''' Converts Task Type to Fore Color Code to show on Grid
''' </summary>
Public Class TaskForeColorConveter : Implements IValueConverter

#Region "Variables"
    ''' <summary>
    ''' Task Type Manager 
    ''' </summary>
    Private mobj_TaskTypeManager As New EVRATOR.WC_TaskTypeManager
#End Region

    'Default Control Font Color
    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ' The bound value must be a String or Nothing; any other type makes DirectCast throw.
        Dim strTaskType As String = DirectCast(value, String)
        ' The system control brush is kept whenever the type's font color is empty after trimming.
        Dim bForeColor As System.Windows.Media.SolidColorBrush = System.Windows.SystemColors.ControlBrush
        Dim taskbackcolor As String = mobj_TaskTypeManager.GetTaskTypeFontColor(strTaskType).Trim
        ' Only an empty string is skipped. Unlike the row handler, the text is neither lower-cased
        ' nor compared with "default".
        If taskbackcolor <> "" Then
            Dim converter As New System.Windows.Media.BrushConverter()
            'One of the 140 named colors
            bForeColor = CType(converter.ConvertFromString(taskbackcolor), System.Windows.Media.SolidColorBrush)
        End If
        Return bForeColor
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        ' Throws, so bindings using this converter can only pass values from source to target.
        Throw New System.NotImplementedException
    End Function

End Class

''' <summary>
''' Converts Task Type to get Back Color Code to show on Grid
''' </summary>
Public Class TaskBackColorConveter : Implements IValueConverter

#Region "Variables"
    ''' <summary>
    ''' Task Type Manager 
    ''' </summary>
    Private mobj_TaskTypeManager As New EVRATOR.WC_TaskTypeManager
#End Region

    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        Dim strTaskType As String = DirectCast(value, String)
        ' The system window brush is the fallback when the type's back color is empty after
        ' trimming.
        Dim bBackColor As System.Windows.Media.SolidColorBrush = System.Windows.SystemColors.WindowBrush
        Dim taskbackcolor As String = mobj_TaskTypeManager.GetTaskTypeBackColor(strTaskType).Trim
        ' Any non-empty text goes to BrushConverter, and the parsed object is cast to a
        ' SolidColorBrush before it is returned.
        If taskbackcolor <> "" Then
            Dim converter As New System.Windows.Media.BrushConverter()
            'One of the 140 named colors
            bBackColor = CType(converter.ConvertFromString(taskbackcolor), System.Windows.Media.SolidColorBrush)
        End If
        Return bBackColor
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        ' Like the fore color converter, there is no reverse conversion, so only one-way binding
        ' is usable.
        Throw New System.NotImplementedException
    End Function

End Class
#End Region
