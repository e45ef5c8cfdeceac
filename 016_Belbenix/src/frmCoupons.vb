''' <summary>
''' Lists coupons in the dgCoupons grid and lets the user approve, unapprove, save or delete them.
''' On load, the form fills the coupon-type and profile lists, then shows only unapproved coupons.
''' The refresh button reruns the query through daCoupons with the date, status and profile filters.
''' Approve and unapprove change only DsCoupon1 until the save item writes pending changes through
''' daCoupons.Update. Delete acts on the database at once through IG_Coupon, and failures during
''' load or delete are recorded through IG_Error.
''' </summary>
Public Class frmCoupons

    Private Sub frmCoupons_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Any failure in either step is logged with the user, database and form name, then
            ' shown in a message box, so the form still opens.
            Call ApplyDefaults()
            Call GetCoupons(True)
        Catch ex As Exception
            Dim oError As New IG_Error
            oError.ErrorDate = Date.Now.ToString
            oError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                oError.InnerException = ex.InnerException.ToString
            End If
            '' ''Get the name of the form that I am currently attached to.
            oError.FormName = Me.Name
            oError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub ApplyDefaults()

        ' The start filter defaults to six months before today.
        dteStartDate.Value = Date.Today.AddMonths(-6)

        Dim oFormSetUp As New FormSetUp
        oFormSetUp.ApplyDefaults(Me)

        Dim drCoupontype As DataRow
        ' This "None" row with ID 0 is added before the fill, so it comes ahead of the
        ' alphabetically sorted types from the database.
        drCoupontype = dsCouponTypes.Tables(0).NewRow
        drCoupontype.Item(0) = "None"
        drCoupontype.Item(1) = 0
        dsCouponTypes.Tables(0).Rows.Add(drCoupontype)

        Dim A As New IG_Data("")

        Dim da As System.Data.SqlClient.SqlDataAdapter
        da = A.GetDataAdapter("Select CouponType, CouponTypeID From CouponType Order By CouponType ASC", Nothing, Nothing, CommandType.Text, Nothing)

        da.Fill(dsCouponTypes.Tables(0))
        A.Dispose()
        ComboBoxEditor1.DataSource = dsCouponTypes.Tables(0)
        ComboBoxEditor1.ValueMember = "CouponTypeID"

        Call GetCouponProfiles()

        ' Index 0 means every status when GetCoupons builds its filter.
        ddStatus.SelectedIndex = 0


    End Sub

    Private Sub GetCoupons(Optional ByVal InitialLoad As Boolean = False)

        Try

            ' The same adapter command is reused on every call, so old rows and parameters are
            ' cleared. Otherwise a leftover @ProfileID would stay on the command, and a second
            ' @StartDate or @EndDate would be added under the same name.
            DsCoupon1.Clear()
            daCoupons.SelectCommand.Parameters.Clear()
            If InitialLoad Then
                ' The first load ignores the date, status and profile controls and shows only
                ' unapproved coupons.
                daCoupons.SelectCommand.CommandText = " Select * From Coupon Where Approved = 0 Order By CAST(Title as nvarchar(254))"
            Else
                Dim sStatusFilter As String = ""
                Dim sProfileFilter As String = ""

                ' Index 1 keeps approved coupons, index 2 keeps unapproved ones, and index 0 adds
                ' no clause.
                Select Case ddStatus.SelectedIndex
                    Case 0
                        'Do nothing, get all statuses
                    Case 1
                        sStatusFilter = " AND Approved = 1"
                    Case 2
                        sStatusFilter = " AND Approved = 0"
                End Select

                ' Index 0 is the "All Profiles" row from GetCouponProfiles, so only a real profile
                ' adds the filter.
                If ddProfile.SelectedIndex > 0 Then
                    sProfileFilter = " AND Coupon.ProfileID = @ProfileID"
                    daCoupons.SelectCommand.Parameters.AddWithValue("@ProfileID", CType(ddProfile.SelectedItem, DataRowView)("ProfileID"))
                End If

                daCoupons.SelectCommand.CommandText = " Select * From Coupon Where DateChanged >= @StartDate AND DateChanged < @EndDate" & sStatusFilter & sProfileFilter & " Order By CAST(Title as nvarchar(254))"
                ' The start date is cut to midnight, so the whole first day is included.
                daCoupons.SelectCommand.Parameters.Add("@StartDate", SqlDbType.DateTime).Value = dteStartDate.Value.Date
                ' The end bound is exclusive at the next midnight. An end date of 15 March 14:30
                ' gives 16 March 00:00, so every change made on 15 March is included.
                daCoupons.SelectCommand.Parameters.Add("@EndDate", SqlDbType.DateTime).Value = dteEndDate.Value.AddDays(1).Date
            End If
            daCoupons.Fill(DsCoupon1)
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub GetCouponProfiles()
        Try
            Dim dtCouponProfiles As New DataTable
            Dim ReportName As New DataColumn("ReportName", GetType(String))
            Dim ProfileID As New DataColumn("ProfileID", GetType(Integer))
            dtCouponProfiles.Columns.Add(ReportName)
            dtCouponProfiles.Columns.Add(ProfileID)

            ' This row is added before the fill, so "All Profiles" with ID 0 sits at index 0 ahead
            ' of the fetched profiles.
            Dim dr As DataRow = dtCouponProfiles.NewRow
            dr("ReportName") = "All Profiles"
            dr("ProfileID") = 0
            dtCouponProfiles.Rows.Add(dr)

            Dim oData As New IG_Data("")
            ' The join limits the list to profiles that have at least one coupon, and Distinct
            ' drops the repeats the join produces.
            Dim sSQL As String = "Select Distinct Profile.ReportName, Profile.ProfileID From Coupon Inner Join Profile On Coupon.ProfileID = Profile.ProfileID Order By Profile.ReportName ASC"
            Dim da As System.Data.SqlClient.SqlDataAdapter = oData.GetDataAdapter(sSQL, Nothing, Nothing, CommandType.Text, Nothing)
            da.Fill(dtCouponProfiles)
            ddProfile.DataSource = dtCouponProfiles
            ddProfile.ValueMember = "ProfileID"
            ddProfile.DisplayMember = "ReportName"
            oData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim row As Xceed.Grid.DataRow

        ' Only selected rows get Approved set to True, and only in DsCoupon1; nothing is written
        ' until the save item runs.
        For Each row In Me.dgCoupons.DataRows
            If row.IsSelected Then
                With CType(row, Xceed.Grid.CellRow)
                    .BeginEdit()
                    .Cells("Approved").Value = True
                    .EndEdit()
                End With
            End If
        Next

    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Dim row As Xceed.Grid.DataRow

        ' This mirrors the approve item but sets Approved to False on the selected rows.
        For Each row In Me.dgCoupons.DataRows
            If row.IsSelected Then

                With CType(row, Xceed.Grid.CellRow)
                    .BeginEdit()
                    .Cells("Approved").Value = False
                    .EndEdit()
                End With

            End If
        Next

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        Me.Cursor = Cursors.WaitCursor

        Dim row As Xceed.Grid.DataRow

        Try

            ' Open grid edits are ended first so their values reach DsCoupon1 before HasChanges is
            ' checked.
            For Each row In Me.dgCoupons.DataRows
                CType(row, Xceed.Grid.CellRow).EndEdit()
            Next

            If DsCoupon1.HasChanges Then
                ' The binding edit is committed too, so the current record's pending change is
                ' part of the update.
                Me.BindingContext(DsCoupon1, "Coupon").EndCurrentEdit()

                daCoupons.Update(DsCoupon1)

                MessageBox.Show("Changes Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is closed whether or not the update succeeded.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        Dim row As Xceed.Grid.DataRow
        Try
            For Each row In Me.dgCoupons.DataRows



                If row.IsSelected Then

                    ' Each selected coupon is deleted by its CouponID through IG_Coupon, bypassing
                    ' DsCoupon1. A failure stops the loop, and coupons already deleted stay
                    ' deleted.
                    Dim o As New Belbenix.IG_Coupon
                    o.CouponID = CInt(CType(row, Xceed.Grid.CellRow).Cells("CouponID").Value)
                    o.DeleteCoupon()

                End If

            Next
        Catch ex As Exception

            Dim oError As New IG_Error
            oError.ErrorDate = Date.Now.ToString
            oError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                oError.InnerException = ex.InnerException.ToString
            End If
            '' ''Get the name of the form that I am currently attached to.
            oError.FormName = Me.Name
            oError.RecordError()

        End Try

    End Sub

    Private Sub cmdRefresh_Click(sender As Object, e As EventArgs) Handles cmdRefresh.Click

        ' Unlike the first load, this call applies the date, status and profile filters.
        Call GetCoupons()

    End Sub
End Class
