' Fills the revenue item list with active items on load. Save first checks that there is a
' description and an item. It then passes each formula to SyntaxIsValid, which puts the fragment
' into a test query against Profile_View and runs it. The AutoRevCalc row is inserted only when
' both tests pass, with the current user and time stamped on it. Any failed check stops the save
' with a message, so nothing is written part-way, and the form stays open with the input kept.
Imports System.Data.SqlClient
Imports BelreNo

''' <summary>
''' Creates an automatic revenue calculation (AutoRevCalc): which profiles it applies to (a condition
''' on Profile_View), the formula that gives the amount, and the revenue item billed. Both are checked
''' the way frmARCMain checks them before the record is saved.
''' </summary>
Public Class frmARCInsert
    Inherits WC_WindowsForm

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)
        Dim dt As New DataTable
        ' Only items with Inactive = 0 can be chosen, and ItemNum, the ValueMember, is the value
        ' that gets saved.
        Using da As New SqlDataAdapter("Select ItemName, ItemNum from RevenueItems Where Inactive = 0 Order By ItemName ASC", WC_ApplicationManager.ApplicationInstance.ConnectionString)
            da.Fill(dt)
        End Using
        ddRevenueItem.DisplayMember = "ItemName"
        ddRevenueItem.ValueMember = "ItemNum"
        ddRevenueItem.DataSource = dt
    End Sub

    ''' <summary>Whether a SQL fragment passes IG_SQLValidator and runs in the given test query.</summary>
    Private Function SyntaxIsValid(ByVal Fragment As String, ByVal TestSQL As String) As Boolean
        Dim objValidator As New IG_SQLValidator
        ' A fragment the validator rejects never reaches the database.
        If Not objValidator.IsValidSQL(Fragment) Then Return False
        Try
            Using cn As New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
                Dim cmd As New SqlCommand(TestSQL, cn)
                cn.Open()
                ' The scalar result is discarded, because only whether the query executes matters.
                ' Any exception, from the SQL or from the connection, makes the function return
                ' False.
                cmd.ExecuteScalar()
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' SelectedValue is Nothing when no active revenue item exists, so such a record can't be
        ' saved.
        If txtDescr.Text.Trim = "" OrElse ddRevenueItem.SelectedValue Is Nothing Then
            MessageBox.Show("Please enter a description and choose a revenue item.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The condition is tested as a WHERE clause. For example, "Profile_Status = 'A'" becomes
        ' "Select Top 1 Profile_ProfileID From Profile_View Where Profile_Status = 'A'". An empty
        ' condition leaves a dangling "Where", so it never passes.
        If Not SyntaxIsValid(txtProfileWhere.Text.Trim, "Select Top 1 Profile_ProfileID From Profile_View Where " & txtProfileWhere.Text.Trim) Then
            MessageBox.Show("Profile Criteria Formula Syntax Incorrect.  No records were saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The formula is tested as a select-list expression. For example, "Profile_Dues * 0.1"
        ' becomes "Select TOP 1 Profile_Dues * 0.1 From Profile_View".
        If Not SyntaxIsValid(txtFormula.Text.Trim, "Select TOP 1 " & txtFormula.Text.Trim & " From Profile_View ") Then
            MessageBox.Show("ARC Criteria Formula Syntax Incorrect.  No records were saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Try
            Using cn As New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
                ' Values go in as parameters, and the same trimmed text that was tested is the
                ' text that is stored.
                Dim cmd As New SqlCommand("INSERT INTO AutoRevCalc(Descr, ProfileWhere, Formula, ItemNum, Inactive, Notes, ChangedBy, DateCreated, DateChanged) VALUES(@Descr, @ProfileWhere, @Formula, @ItemNum, @Inactive, @Notes, @ChangedBy, @DateCreated, @DateChanged)", cn)
                cmd.Parameters.AddWithValue("@Descr", txtDescr.Text.Trim)
                cmd.Parameters.AddWithValue("@ProfileWhere", txtProfileWhere.Text.Trim)
                cmd.Parameters.AddWithValue("@Formula", txtFormula.Text.Trim)
                cmd.Parameters.AddWithValue("@ItemNum", CInt(ddRevenueItem.SelectedValue))
                cmd.Parameters.AddWithValue("@Inactive", chkInactive.Checked)
                cmd.Parameters.AddWithValue("@Notes", txtNotes.Text.Trim)
                cmd.Parameters.AddWithValue("@ChangedBy", WC_ApplicationManager.ApplicationInstance.WC_Username)
                cmd.Parameters.AddWithValue("@DateCreated", Date.Now)
                cmd.Parameters.AddWithValue("@DateChanged", Date.Now)
                cn.Open()
                cmd.ExecuteNonQuery()
            End Using
            ' The form closes only after the insert succeeds.
            MessageBox.Show("ARC Record Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
