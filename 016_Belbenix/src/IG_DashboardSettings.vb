' Holds one user's dashboard settings, saves them as a single DashboardSettings row by building
' SQL text, and reads them back for the dashboard forms. Text setters store values already quoted
' as SQL literals, and the insert and update statements splice every field in directly, so each
' field must be in its SQL-ready form before SaveDashboardSettings runs. SaveDashboardSettings
' chooses between insert and update by looking up the user's existing row. The update and delete
' paths depend on the ID field, which is set by that lookup or by the caller. The settings row and
' the element list are cached in fields on first use, so one instance keeps returning the data it
' loaded first.
Imports BelreNo
Public Class IG_DashboardSettings

#Region "Class Declarations"

    ''' <summary>
    ''' Key of the DashboardSettings row this object writes to. SaveDashboardSettings sets it only
    ''' when an existing row is found, and the update and delete statements match on it.
    ''' </summary>
    Private mint_ID As Integer = 0
    Private mint_UserNum As Integer = 0

    ''' <summary>
    ''' Show flags are stored as integers and read back through CBool, so any nonzero value turns
    ''' the element on.
    ''' </summary>
    Private mintShowMembershipDistributionByEmployeeCount As Integer = 0
    ''' <summary>
    ''' Each text field starts as two single quotes, the SQL literal for an empty string, so an
    ''' unset label still splices into the insert or update as valid text.
    ''' </summary>
    Private mstr_MembershipDistributionByEmployeeCountDashboardTitle As String = "''"
    ''' <summary>
    ''' Decimal values are written with ToString, which relies on the en-US culture set in the
    ''' constructor to emit a period as the decimal separator.
    ''' </summary>
    Private mdec_MembershipDistributionByEmployeeCountGroup1Value As Decimal = 0.00
    Private mdec_MembershipDistributionByEmployeeCountGroup2Value As Decimal = 0.00
    Private mdec_MembershipDistributionByEmployeeCountGroup3Value As Decimal = 0.00
    Private mdec_MembershipDistributionByEmployeeCountGroup4Value As Decimal = 0.00
    Private mdec_MembershipDistributionByEmployeeCountGroup5Value As Decimal = 0.00
    Private mstr_MembershipDistributionByEmployeeCountGroup1Label As String = "''"
    Private mstr_MembershipDistributionByEmployeeCountGroup2Label As String = "''"
    Private mstr_MembershipDistributionByEmployeeCountGroup3Label As String = "''"
    Private mstr_MembershipDistributionByEmployeeCountGroup4Label As String = "''"
    Private mstr_MembershipDistributionByEmployeeCountGroup5Label As String = "''"
    Private mstr_MembershipDistributionByEmployeeCountGroupOthersLabel As String = "''"

    ''' <summary>
    ''' Referral summary settings follow the same storage rules: integers are spliced in with
    ''' ToString and text is kept as quoted literals.
    ''' </summary>
    Private mintShowReferralSummary As Integer = 0
    Private mstr_ReferralSummaryDashboardTitle As String = "''"
    Private mint_ReferralSummaryTopN As Integer = 0
    Private mstr_ReferralSummaryOthersGroupName As String = "''"
    Private mint_ReferralSummaryDataRefreshRate As Integer = 0

    ''' <summary>
    ''' Cache of the row loaded by GetDashboardSettingValue. It is filled on the first call only and
    ''' reused afterwards, whatever ID later calls pass.
    ''' </summary>
    Private obj_DashboardSettingsTable As DataTable
    ''' <summary>
    ''' Cache of the element list built by GetAvailableDashboardElements; callers receive this same
    ''' table each time.
    ''' </summary>
    Private mobj_DashboardElements As DataTable

#End Region


#Region "Property Functions"

    Public Property ID() As Integer
        Get
            Return mint_ID
        End Get
        Set(ByVal value As Integer)
            mint_ID = value
        End Set
    End Property

    Public Property UserNum() As Integer
        Get
            Return mint_UserNum
        End Get
        Set(ByVal value As Integer)
            mint_UserNum = value
        End Set
    End Property

    Public Property ShowMembershipDistributionByEmployeeCount() As Integer
        Get
            Return mintShowMembershipDistributionByEmployeeCount
        End Get
        Set(ByVal value As Integer)
            mintShowMembershipDistributionByEmployeeCount = value
        End Set
    End Property

    Public Property MembershipDistributionByEmployeeCountDashboardTitle() As String
        Get
            Return mstr_MembershipDistributionByEmployeeCountDashboardTitle
        End Get
        Set(ByVal value As String)
            ' Stores the value as a ready SQL literal by doubling embedded single quotes and
            ' wrapping the whole in quotes, so Bob's becomes 'Bob''s'. The getter returns this
            ' quoted form, not the text as set, and the other text setters follow the same
            ' pattern.
            mstr_MembershipDistributionByEmployeeCountDashboardTitle = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property MembershipDistributionByEmployeeCountGroup1Value() As Decimal
        Get
            Return mdec_MembershipDistributionByEmployeeCountGroup1Value
        End Get
        Set(ByVal value As Decimal)
            mdec_MembershipDistributionByEmployeeCountGroup1Value = value
        End Set
    End Property

    Public Property MembershipDistributionByEmployeeCountGroup2Value() As Decimal
        Get
            Return mdec_MembershipDistributionByEmployeeCountGroup2Value
        End Get
        Set(ByVal value As Decimal)
            mdec_MembershipDistributionByEmployeeCountGroup2Value = value
        End Set
    End Property

    Public Property MembershipDistributionByEmployeeCountGroup3Value() As Decimal
        Get
            Return mdec_MembershipDistributionByEmployeeCountGroup3Value
        End Get
        Set(ByVal value As Decimal)
            mdec_MembershipDistributionByEmployeeCountGroup3Value = value
        End Set
    End Property

    Public Property MembershipDistributionByEmployeeCountGroup4Value() As Decimal
        Get
            Return mdec_MembershipDistributionByEmployeeCountGroup4Value
        End Get
        Set(ByVal value As Decimal)
            mdec_MembershipDistributionByEmployeeCountGroup4Value = value
        End Set
    End Property

    Public Property MembershipDistributionByEmployeeCountGroup5Value() As Decimal
        Get
            Return mdec_MembershipDistributionByEmployeeCountGroup5Value
        End Get
        Set(ByVal value As Decimal)
            mdec_MembershipDistributionByEmployeeCountGroup5Value = value
        End Set
    End Property

    Public Property MembershipDistributionByEmployeeCountGroup1Label() As String
        Get
            Return mstr_MembershipDistributionByEmployeeCountGroup1Label
        End Get
        Set(ByVal value As String)
            mstr_MembershipDistributionByEmployeeCountGroup1Label = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property MembershipDistributionByEmployeeCountGroup2Label() As String
        Get
            Return mstr_MembershipDistributionByEmployeeCountGroup2Label
        End Get
        Set(ByVal value As String)
            mstr_MembershipDistributionByEmployeeCountGroup2Label = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property MembershipDistributionByEmployeeCountGroup3Label() As String
        Get
            Return mstr_MembershipDistributionByEmployeeCountGroup3Label
        End Get
        Set(ByVal value As String)
            mstr_MembershipDistributionByEmployeeCountGroup3Label = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property MembershipDistributionByEmployeeCountGroup4Label() As String
        Get
            Return mstr_MembershipDistributionByEmployeeCountGroup4Label
        End Get
        Set(ByVal value As String)
            mstr_MembershipDistributionByEmployeeCountGroup4Label = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property MembershipDistributionByEmployeeCountGroup5Label() As String
        Get
            Return mstr_MembershipDistributionByEmployeeCountGroup5Label
        End Get
        Set(ByVal value As String)
            mstr_MembershipDistributionByEmployeeCountGroup5Label = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property MembershipDistributionByEmployeeCountGroupOthersLabel() As String
        Get
            Return mstr_MembershipDistributionByEmployeeCountGroupOthersLabel
        End Get
        Set(ByVal value As String)
            mstr_MembershipDistributionByEmployeeCountGroupOthersLabel = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property ShowReferralSummary() As Integer
        Get
            Return mintShowReferralSummary
        End Get
        Set(ByVal value As Integer)
            mintShowReferralSummary = value
        End Set
    End Property

    Public Property ReferralSummaryDashboardTitle() As String
        Get
            Return mstr_ReferralSummaryDashboardTitle
        End Get
        Set(ByVal value As String)
            mstr_ReferralSummaryDashboardTitle = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property ReferralSummaryTopN() As Integer
        Get
            Return mint_ReferralSummaryTopN
        End Get
        Set(ByVal value As Integer)
            mint_ReferralSummaryTopN = value
        End Set
    End Property

    Public Property ReferralSummaryOthersGroupName() As String
        Get
            Return mstr_ReferralSummaryOthersGroupName
        End Get
        Set(ByVal value As String)
            mstr_ReferralSummaryOthersGroupName = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property ReferralSummaryDataRefreshRate() As Integer
        Get
            Return mint_ReferralSummaryDataRefreshRate
        End Get
        Set(ByVal value As Integer)
            mint_ReferralSummaryDataRefreshRate = value
        End Set
    End Property

    Public Sub New()
        ' Switches the current thread's culture to en-US, so Decimal.ToString writes 1.5 rather
        ' than 1,5; a comma would be read by SQL as a separator between values. The change applies
        ' to the whole thread, not only to this object.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub
#End Region

#Region "Class Methods"


    ''' <summary>
    ''' Saves the current field values for the given user, updating that user's row when one exists
    ''' and inserting a new one otherwise.
    ''' </summary>
    Public Sub SaveDashboardSettings(ByVal iUserNum As Integer)
        Try
            ' This data object serves only the lookup; the insert and update helpers each create
            ' their own.
            Dim obj_Data As New IG_Data("")
            Dim intID As Integer = 0
            ' The user number must be set before the lookup and before the SQL builders, because
            ' all of them read this field.
            mint_UserNum = iUserNum

            ' Finds the user's existing row; a result above zero is treated as the ID of a found
            ' row.
            intID = obj_Data.ExecuteScalarCommand("Select ID From DashboardSettings Where UserNum = " & mint_UserNum.ToString, IG_Data.ExpectedType.NumberType, Nothing, Nothing)
            If intID > 0 Then
                ' The update statement matches on this field, so it has to be set before
                ' UpdateDashboardSettings runs. The insert path leaves it unchanged.
                mint_ID = intID
                UpdateDashboardSettings()
            Else
                InsertDashboardSettings()
            End If

        Catch ex As Exception
            Throw ex

        End Try

    End Sub


    Private Sub InsertDashboardSettings()
        Try
            Dim obj_Data As New IG_Data("")
            Dim str_Sql As String

            ' Column names and values are listed in the same order, nineteen of each, so a new
            ' setting must be added at the same position in both lists. Text fields are spliced in
            ' as they are because their setters already quoted them, and numbers go through
            ' ToString. ID is not in the column list.
            str_Sql = "Insert Into dashboardSettings" & _
                     "(UserNum," & _
                     "ShowMembershipDistributionByEmployeeCount, " & _
                     "MembershipDistributionByEmployeeCountDashboardTitle, " & _
                     "MembershipDistributionByEmployeeCountGroup1Value, " & _
                     "MembershipDistributionByEmployeeCountGroup2Value, " & _
                     "MembershipDistributionByEmployeeCountGroup3Value, " & _
                     "MembershipDistributionByEmployeeCountGroup4Value, " & _
                     "MembershipDistributionByEmployeeCountGroup5Value, " & _
                     "MembershipDistributionByEmployeeCountGroup1Label, " & _
                     "MembershipDistributionByEmployeeCountGroup2Label, " & _
                     "MembershipDistributionByEmployeeCountGroup3Label, " & _
                     "MembershipDistributionByEmployeeCountGroup4Label, " & _
                     "MembershipDistributionByEmployeeCountGroup5Label, " & _
                     "MembershipDistributionByEmployeeCountGroupOthersLabel," & _
                     "ShowReferralSummary, " & _
                     "ReferralSummaryDashboardTitle, " & _
                     "ReferralSummaryTopN, " & _
                     "ReferralSummaryOthersGroupName, " & _
                     "ReferralSummaryDataRefreshRate)" & _
                      "VALUES(" & _
                      mint_UserNum.ToString & ", " & _
                      mintShowMembershipDistributionByEmployeeCount.ToString & ", " & _
                      mstr_MembershipDistributionByEmployeeCountDashboardTitle & ", " & _
                      mdec_MembershipDistributionByEmployeeCountGroup1Value.ToString & ", " & _
                      mdec_MembershipDistributionByEmployeeCountGroup2Value.ToString & ", " & _
                     mdec_MembershipDistributionByEmployeeCountGroup3Value.ToString & ", " & _
                     mdec_MembershipDistributionByEmployeeCountGroup4Value.ToString & ", " & _
                     mdec_MembershipDistributionByEmployeeCountGroup5Value.ToString & ", " & _
                     mstr_MembershipDistributionByEmployeeCountGroup1Label & ", " & _
                     mstr_MembershipDistributionByEmployeeCountGroup2Label & ", " & _
                     mstr_MembershipDistributionByEmployeeCountGroup3Label & ", " & _
                     mstr_MembershipDistributionByEmployeeCountGroup4Label & ", " & _
                     mstr_MembershipDistributionByEmployeeCountGroup5Label & ", " & _
                     mstr_MembershipDistributionByEmployeeCountGroupOthersLabel & ", " & _
                     mintShowReferralSummary.ToString & ", " & _
                     mstr_ReferralSummaryDashboardTitle & ", " & _
                     mint_ReferralSummaryTopN.ToString & ", " & _
                     mstr_ReferralSummaryOthersGroupName & ", " & _
                     mint_ReferralSummaryDataRefreshRate.ToString & ")"

            obj_Data.ExecuteInsertCommand(str_Sql, Nothing, Nothing)
            obj_Data.Dispose()

        Catch ex As Exception
            Throw ex

        End Try

    End Sub

    Private Sub UpdateDashboardSettings()
        Try
            Dim obj_Data As New IG_Data("")
            Dim str_Sql As String

            ' Rewrites every column of the row whose ID equals the ID field, UserNum included.
            ' Values are spliced in exactly as in the insert.
            str_Sql = "Update dashboardSettings " & _
                      "Set UserNum = " & mint_UserNum.ToString & " ," & _
                       "ShowMembershipDistributionByEmployeeCount = " & mintShowMembershipDistributionByEmployeeCount.ToString & " , " & _
                       "MembershipDistributionByEmployeeCountDashboardTitle = " & mstr_MembershipDistributionByEmployeeCountDashboardTitle & " , " & _
                       "MembershipDistributionByEmployeeCountGroup1Value = " & mdec_MembershipDistributionByEmployeeCountGroup1Value.ToString & " , " & _
                       "MembershipDistributionByEmployeeCountGroup2Value = " & mdec_MembershipDistributionByEmployeeCountGroup2Value.ToString & " , " & _
                       "MembershipDistributionByEmployeeCountGroup3Value = " & mdec_MembershipDistributionByEmployeeCountGroup3Value.ToString & " , " & _
                       "MembershipDistributionByEmployeeCountGroup4Value = " & mdec_MembershipDistributionByEmployeeCountGroup4Value.ToString & " , " & _
                       "MembershipDistributionByEmployeeCountGroup5Value = " & mdec_MembershipDistributionByEmployeeCountGroup5Value.ToString & " , " & _
                       "MembershipDistributionByEmployeeCountGroup1Label = " & mstr_MembershipDistributionByEmployeeCountGroup1Label & " , " & _
                       "MembershipDistributionByEmployeeCountGroup2Label = " & mstr_MembershipDistributionByEmployeeCountGroup2Label & " , " & _
                       "MembershipDistributionByEmployeeCountGroup3Label = " & mstr_MembershipDistributionByEmployeeCountGroup3Label & " , " & _
                       "MembershipDistributionByEmployeeCountGroup4Label = " & mstr_MembershipDistributionByEmployeeCountGroup4Label & " , " & _
                       "MembershipDistributionByEmployeeCountGroup5Label = " & mstr_MembershipDistributionByEmployeeCountGroup5Label & " , " & _
                       "MembershipDistributionByEmployeeCountGroupOthersLabel = " & mstr_MembershipDistributionByEmployeeCountGroupOthersLabel & " ," & _
                       "ShowReferralSummary = " & mintShowReferralSummary.ToString & " , " & _
                       "ReferralSummaryDashboardTitle = " & mstr_ReferralSummaryDashboardTitle & " , " & _
                       "ReferralSummaryTopN = " & mint_ReferralSummaryTopN.ToString & " , " & _
                       "ReferralSummaryOthersGroupName = " & mstr_ReferralSummaryOthersGroupName & " , " & _
                       "ReferralSummaryDataRefreshRate = " & mint_ReferralSummaryDataRefreshRate.ToString & " " & _
                       "Where ID = " & mint_ID.ToString

            obj_Data.ExecuteUpdateCommand(str_Sql, Nothing, Nothing)
            obj_Data.Dispose()

        Catch ex As Exception
            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Deletes the row that matches the ID field, so the caller or an update-path save must set ID
    ''' beforehand. With ID still 0, only a row keyed 0 would match.
    ''' </summary>
    Public Sub DeleteDashboardSettings()
        Try
            Dim obj_Data As New IG_Data("")
            obj_Data.ExecuteDeleteCommand("Delete From dashboardSettings Where ID = " & mint_ID.ToString, Nothing, Nothing)
            obj_Data.Dispose()
        Catch ex As Exception
            Throw ex

        End Try
    End Sub


    ''' <summary>
    ''' Returns one column of a settings row by name, loading that row on the first call. For
    ''' example, asking for ReferralSummaryTopN with ID 7 loads row 7 and returns its TopN cell; a
    ''' later call passing ID 8 still reads row 7 from the cache.
    ''' </summary>
    Public Function GetDashboardSettingValue(ByVal SettingName As String, ByVal ExpectedType As IG_Data.ExpectedType, ByVal DashboardSettingsID As Integer) As Object
        Dim returnValue As Object
        Dim obj_Data As New IG_Data("")
        Try
            If obj_DashboardSettingsTable Is Nothing Then
                obj_DashboardSettingsTable = New DataTable
                ' TOP 1 limits the cache to a single row, keyed by the ID passed on this first
                ' call.
                obj_Data.GetDataAdapter("Select TOP 1 * From DashboardSettings Where ID = " & DashboardSettingsID.ToString, Nothing, Nothing, CommandType.Text, Nothing).Fill(obj_DashboardSettingsTable)
            End If

            ' When no row exists for the ID, the method returns the default value that the data
            ' object supplies for the expected type.
            If obj_DashboardSettingsTable.Rows.Count = 0 Then
                returnValue = obj_Data.GetObjectDefaultValue(ExpectedType)
            Else
                ' The cell is returned as stored, so a null database value comes back as DBNull
                ' rather than as the type default.
                returnValue = obj_DashboardSettingsTable.Rows(0)(SettingName)
            End If
            Return returnValue
        Catch ex As Exception
            ' Any failure, such as a setting name that is not a column, also yields the default
            ' for the expected type instead of an error.
            Return obj_Data.GetObjectDefaultValue(ExpectedType)
        End Try
    End Function

    ''' <summary>
    ''' Builds the list of selectable dashboard elements once and hands back the same table on every
    ''' call.
    ''' </summary>
    Public Function GetAvailableDashboardElements() As DataTable
        Try
            If mobj_DashboardElements Is Nothing Then
                mobj_DashboardElements = New DataTable("DashboardElements")
                Dim col_ID As New DataColumn("ID", GetType(System.Int32))
                Dim col_Title As New DataColumn("Title", GetType(System.String))

                mobj_DashboardElements.Columns.Add(col_ID)
                mobj_DashboardElements.Columns.Add(col_Title)
                ' Passing True makes ID the table's primary key, so adding a second row with ID 1
                ' would fail.
                mobj_DashboardElements.Constraints.Add(col_ID.ColumnName, col_ID, True)

                ' Only the membership distribution element is listed; the referral summary has no
                ' entry in this table.
                Dim row As DataRow = mobj_DashboardElements.NewRow
                row("ID") = 1
                row("Title") = "Membership Distribution by Employee Count"

                mobj_DashboardElements.Rows.Add(row)

            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return mobj_DashboardElements

    End Function

    ''' <summary>
    ''' Creates one form per enabled dashboard element for the user, each tied to the settings row
    ''' it came from.
    ''' </summary>
    Public Function GetDashBoardElementsForUser(ByVal UserNum As Integer) As ArrayList
        Dim list As New ArrayList()

        Try

            ' Dashboards are offered only when the application's initial catalog, upper-cased and
            ' trimmed, matches one of the listed names. Any other catalog returns an empty list.
            Select Case WC_ApplicationManager.ApplicationInstance.InitialCatalog.ToUpper.Trim
                Case "CWTDB", "WC DEMO", "NEWDEMO", "WELRANO", "SALESDEMO"
                Case Else
                    Return list
            End Select

            Dim bln_HasSettings As Boolean = False

            Dim qry_GetElementsForUser As New IG_Data("")
            Dim obj_DashboardSettings As New IG_DashboardSettings

            ' A user can have several rows, and each row adds its own forms, so two rows with both
            ' flags on give four forms.
            qry_GetElementsForUser.OpenDataReader("Select * From DashboardSettings Where Usernum = " & UserNum.ToString)

            ' The flag records whether the user had any row at all. A row with both flags off
            ' therefore yields an empty list rather than the default forms.
            While qry_GetElementsForUser.DataReader.Read
                bln_HasSettings = True

                ' CBool turns a nonzero flag into True. A null flag throws, which is caught below,
                ' and the method then returns the forms gathered so far.
                If CBool(qry_GetElementsForUser.DataReader("ShowMembershipDistributionByEmployeeCount")) = True Then
                    Dim frm As New frmMembershipDistributionDashboard
                    ' The form receives this row's ID, which it can later pass to
                    ' GetDashboardSettingValue.
                    frm.DashboardSettingID = qry_GetElementsForUser.DataReader("ID")
                    list.Add(frm)
                End If

                If CBool(qry_GetElementsForUser.DataReader("ShowReferralSummary")) = True Then
                    Dim frm As New frmReferralGauge
                    frm.DashBoardSettingID = qry_GetElementsForUser.DataReader("ID")
                    list.Add(frm)
                End If
            End While

            ' A user with no saved row gets one of each form with no settings ID assigned.
            If bln_HasSettings = False Then
                Dim frm As New frmMembershipDistributionDashboard
                list.Add(frm)
                Dim gaugeForm As New frmReferralGauge
                list.Add(gaugeForm)
            End If

        Catch ex As Exception

        End Try

        ' The list is returned even after an exception and holds whatever was added before the
        ' failure.
        Return list
    End Function
#End Region

End Class
