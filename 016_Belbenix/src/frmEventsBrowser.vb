' Lists events from the EventList table in the dgEvents grid and lets the user pick some of them.
' On load, GetSetup fills DsEvents1 through daEvents with events that have not yet ended. Preview
' re-runs the query that GetEventSQLText builds from the date range, the name text and the entity.
' Select reads the IDs of the selected grid rows and acts in one of two modes, set by the caller
' through the properties before the form is shown. It either writes the IDs back into a named
' control on a named open form, or opens the events in frmEventsMain.
Option Explicit On
Option Infer Off

Imports Xceed.Grid
Imports WelviNo

Imports BelreNo

Public Class frmEventsBrowser
    Inherits WC_WindowsForm

    ''' <summary>
    ''' When true, Select sends the selected IDs back to the calling form and closes, instead of
    ''' opening frmEventsMain.
    ''' </summary>
    Private mbol_ReturnEventIDList As Boolean = False
    ''' <summary>
    ''' PopulateCallingFormsListBox uses this to treat the target control as a ListBox (true) or a
    ''' TextBox (false). A control of the other type fails the cast and ends in the error handler.
    ''' </summary>
    Private mbol_MultipleEventsToReturn As Boolean = False
    ''' <summary>
    ''' Compared with Form.Name of each open form, so it must match the calling form's Name exactly.
    ''' </summary>
    Private mstr_CallingFormsName As String
    ''' <summary>
    ''' Compared with Control.Name of the calling form's top-level controls only. A control nested
    ''' inside a panel or group box is not found.
    ''' </summary>
    Private mstr_CallingFormsControlToPopulate As String

    Public Property ReturnEventIDList() As Boolean
        Get
            Return mbol_ReturnEventIDList
        End Get
        Set(ByVal value As Boolean)
            mbol_ReturnEventIDList = value
        End Set
    End Property

    Public Property MultipleEventsToReturn() As Boolean
        Get
            Return mbol_MultipleEventsToReturn
        End Get
        Set(ByVal value As Boolean)
            mbol_MultipleEventsToReturn = value
        End Set
    End Property

    Public Property CallingFormsName() As String
        Get
            Return mstr_CallingFormsName
        End Get
        Set(ByVal value As String)
            mstr_CallingFormsName = value
        End Set
    End Property

    Public Property CallingFormsControlToPopulate() As String
        Get
            Return mstr_CallingFormsControlToPopulate
        End Get
        Set(ByVal value As String)
            mstr_CallingFormsControlToPopulate = value
        End Set
    End Property

    Private Sub frmContactsBrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetup()
    End Sub

    ''' <summary>
    ''' Runs once on load. It applies form defaults, loads the current events, adds hyperlinks to
    ''' the grid, and shows the entity filter only when the licence allows entity management.
    ''' </summary>
    Private Sub GetSetup()
        Dim objFormSetUp As FormSetUp = New FormSetUp
        objFormSetUp.ApplyDefaults(Me)

        DsEvents1.Tables(0).Clear()

        ' The date is built as a culture-formatted short date inside quotes, so the database must
        ' parse that format. EventEndDate compared as today or later keeps events that end today.
        daEvents.SelectCommand.CommandText = "Select * From EventList Where EventEndDate >= '" & Date.Now().ToShortDateString & "'"

        daEvents.Fill(DsEvents1)

        Dim objIg_DataGridUtilities As IG_DataGridUtilities = New IG_DataGridUtilities()
        objIg_DataGridUtilities.AddEmailAndURLHyperlinks(dgEvents, Me)

        If WC_WindowsFormApplication.GetProductLicenseManager().HasEntityManagement Then
            Dim objIg_Entity As IG_Entity = New IG_Entity
            objIg_Entity.DataBindDropDownListToEntityTable(ddEntity)
        Else
            ddEntity.Visible = False
            lblEntity.Visible = False
        End If

        ' For example, opened on the 1st of a 30-day month, the end date defaults to 90 days
        ' later.
        dteEndDate.Value = Date.Today.AddDays(90)

        txtSearch.Focus()

    End Sub

    ''' <summary>
    ''' Builds the filtered query. For the search text O'Neil and entity 3 it returns: Select * from
    ''' EventList Where EventDate Between 'start' AND 'end' AND EventName LIKE '%O''Neil%' AND
    ''' EntityID = 3 Order By EventDate Desc.
    ''' </summary>
    Friend Function GetEventSQLText() As String
        Dim iCounter As Integer
        Dim strExpression As String = ""
        Dim strTempName As String = ""
        Dim strAnd As String = ""
        Dim strStartDate As String = "'" & dteStartDate.Value.ToShortDateString() & "'"
        Dim strEndDate As String = "'" & dteEndDate.Value.ToShortDateString() & "'"
        Dim strEntityID As String = ""

        ' The date clause is always present, so strAnd below depends only on whether a name filter
        ' exists.
        strExpression = " EventDate Between " & strStartDate & " AND " & strEndDate

        'Set the event name part if needed.
        If Trim(txtSearch.Text) <> "" Then strTempName = " EventName LIKE '%" & Replace(txtSearch.Text, "'", "''") & "%'"

        'Set the AND between name and start and end dates if needed.
        If strTempName <> "" And strExpression <> "" Then strAnd = " AND "

        ' CInt of an empty selection is 0, and 0 equals Nothing for an Integer. The entity clause
        ' is therefore added only for a nonzero selected value.
        If Not CInt(ddEntity.SelectedValue) = Nothing Then strEntityID = " AND EntityID = " & ddEntity.SelectedValue.ToString


        GetEventSQLText = "Select * from EventList Where " & strExpression & strAnd & strTempName & strEntityID & " Order By EventDate Desc"

    End Function

    ''' <summary>
    ''' Clears the table before filling it, so rows from an earlier query do not pile up. On failure
    ''' the error is logged through IG_Error, shown to the user, and the grid stays empty.
    ''' </summary>
    Friend Sub GetEvents()
        Try

            DsEvents1.Tables(0).Clear()
            daEvents.SelectCommand.CommandText = GetEventSQLText()

            daEvents.Fill(DsEvents1)
        Catch Ex As Exception
            Dim objIG_Error As New IG_Error
            objIG_Error.ErrorDate = Date.Now.ToString
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIG_Error.StackTrace = Ex.StackTrace
            objIG_Error.ErrorMessage = Ex.Message
            If Not Ex.InnerException Is Nothing Then objIG_Error.InnerException = Ex.InnerException.ToString
            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

            MessageBox.Show(Ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click

        Cursor = Cursors.WaitCursor

        Try

            ' Return mode. The IDs are written back only when MultipleEventsToReturn is false, and
            ' the form closes either way.
            If mbol_ReturnEventIDList Then

                If mbol_MultipleEventsToReturn = False Then
                    PopulateCallingFormsListBox(DataGridHasSelectedRows())
                End If

                Me.Close()
                Exit Sub
            Else
                ' Runs the current filter when nothing has been loaded yet. The ID lists below
                ' come from selected grid rows, so they need loaded rows.
                If DsEvents1.Tables(0).Rows.Count = 0 Then GetEvents()

                Dim objfrmEventsMain As New frmEventsMain

                If chkUseExistingEventMain.Checked Then
                    Dim objIG_Event As New IG_Event
                    Dim arEventIDs As New ArrayList
                    Dim strEventID As String = ""
                    ' Collects the selected rows' EventId values as strings, in grid order.
                    For Each drrow As Xceed.Grid.DataRow In dgEvents.DataRows
                        If drrow.IsSelected Then
                            arEventIDs.Add(drrow.Cells("EventId").Value.ToString)
                        End If
                    Next

                    For Each strEventID In arEventIDs

                        ' Passes True for the first collected ID and False for the rest. Any ID
                        ' equal to the first one also gets True.
                        If strEventID = arEventIDs(0).ToString Then
                            objIG_Event.AddMultipleEventsToEventMainForm_Add(CInt(strEventID), True)
                        Else
                            objIG_Event.AddMultipleEventsToEventMainForm_Add(CInt(strEventID), False)
                        End If

                    Next

                    objIG_Event.AddMultipleEventsToEventMainFormShow()
                Else
                    ' Otherwise it opens a maximized child of the same MDI parent and hands it an
                    ' IN query built from the selected IDs.
                    objfrmEventsMain.MdiParent = Me.MdiParent
                    objfrmEventsMain.WindowState = FormWindowState.Maximized
                    objfrmEventsMain.AddSQLString(GetSQLToPassToMainForm())
                    objfrmEventsMain.ShowInSelvaTix()

                End If


            End If

        Catch ex As Exception
            Dim objIG_Error As New IG_Error
            objIG_Error.ErrorDate = Date.Now.ToString
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then objIG_Error.InnerException = ex.InnerException.ToString
            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        Cursor = Cursors.Default
    End Sub

    Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click

        Cursor = Cursors.WaitCursor
        GetEvents()
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Finds every open form whose Name matches, activates it, and fills the matching control with
    ''' the selected IDs. It then closes this browser. When the flag is false, GetEventIDs returns
    ''' an empty list.
    ''' </summary>
    Public Sub PopulateCallingFormsListBox(ByVal bolDataGridHasSelectedRows As Boolean)
        Dim frm As Form
        Dim ctrl As Control
        Dim ctrlChild As Control

        Try

            For Each frm In WC_WindowsFormApplication.ApplicationInstance.OpenForms()

                If frm.Name = mstr_CallingFormsName Then

                    frm.Activate()

                    For Each ctrl In frm.Controls

                        If ctrl.Name = mstr_CallingFormsControlToPopulate Then
                            If mbol_MultipleEventsToReturn Then
                                Dim objString As Object
                                CType(ctrl, ListBox).Items.Clear()
                                For Each objString In GetEventIDs(bolDataGridHasSelectedRows)
                                    CType(ctrl, ListBox).Items.Add(CStr(objString))
                                Next
                                ' After Items.Clear the SelectedIndex is -1, so adding one selects
                                ' the first added ID. With no IDs the list is empty, and this
                                ' assignment throws into the Catch block.
                                CType(ctrl, ListBox).SelectedIndex = CType(ctrl, ListBox).SelectedIndex + 1
                            End If

                            If mbol_MultipleEventsToReturn = False Then
                                CType(ctrl, TextBox).Text = ""

                                Dim strString As String
                                ' Each pass overwrites the text, so the TextBox ends up holding
                                ' the last selected ID, or stays blank when none are selected.
                                For Each strString In GetEventIDs(bolDataGridHasSelectedRows)
                                    CType(ctrl, TextBox).Text = strString
                                Next

                            End If
                        End If

                    Next

                End If

            Next

            ctrl = Nothing
            ctrlChild = Nothing
            frm = Nothing

            Me.Close()

        Catch Ex As Exception
            Dim objIG_Error As New IG_Error
            objIG_Error.ErrorDate = Date.Now.ToString
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIG_Error.StackTrace = Ex.StackTrace
            objIG_Error.ErrorMessage = Ex.Message
            If Not Ex.InnerException Is Nothing Then objIG_Error.InnerException = Ex.InnerException.ToString
            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

            MessageBox.Show(Ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the EventId of each selected grid row as a string. When the flag is false it returns
    ''' an empty list without scanning.
    ''' </summary>
    Public Function GetEventIDs(ByVal bolDataGridHasSelectedRows As Boolean) As ArrayList

        Dim arEventIDs As New ArrayList

        If bolDataGridHasSelectedRows Then
            For Each drrow As Xceed.Grid.DataRow In dgEvents.DataRows
                If drrow.IsSelected Then
                    arEventIDs.Add(drrow.Cells("EventId").Value.ToString)
                End If
            Next
        End If

        Return arEventIDs

    End Function

    ''' <summary>
    ''' Stops at the first selected row, because only the existence of a selection matters.
    ''' </summary>
    Public Function DataGridHasSelectedRows() As Boolean

        DataGridHasSelectedRows = False 'Assume no rows are selected.

        For Each drrow As Xceed.Grid.DataRow In dgEvents.DataRows
            If drrow.IsSelected Then
                DataGridHasSelectedRows = True
                Exit For
            End If
        Next

        Return DataGridHasSelectedRows
    End Function

    ''' <summary>
    ''' Joins the selected IDs into an IN list. For rows with IDs 12 and 40 the result is: Select *
    ''' From EventList Where EventID in  (12, 40).
    ''' </summary>
    Public Function GetSQLToPassToMainForm() As String
        Dim strSQLToPassToMainForm As String = "Select * From EventList Where EventID in "
        Dim strEventID As String = ""
        Dim iCounter As Integer = 0

        For Each strEventID In GetEventIDs(DataGridHasSelectedRows())
            iCounter += 1
            ' The first ID opens the parenthesis and each later one is prefixed with a comma. The
            ' closing parenthesis is appended after the loop.
            If iCounter = 1 Then
                strSQLToPassToMainForm &= " (" & strEventID
            Else
                strSQLToPassToMainForm &= ", " & strEventID
            End If
        Next

        strSQLToPassToMainForm &= ")"

        Return strSQLToPassToMainForm
    End Function

End Class
