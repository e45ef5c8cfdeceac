' Maintains the WidgetType code table through a grid and three text boxes. Loading fills the
' dataset through daCodes and copies the first row into the boxes, clicking a row copies that row,
' and New clears the boxes. Save and Delete ask for confirmation, pass the box contents to
' IG_WidgetType, show the string it returns, then reload so the grid and boxes reflect the
' database. txtID is the shared state that picks the path: blank means insert, otherwise update or
' delete by that ID.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports BelreNo

Public Class frmWidgetTypeCodes
    Inherits WC_WindowsForm
	
	Private Sub frmWidgetTypeCodes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
		
		Dim FormStuff As New FormSetUp 
        FormStuff.ApplyDefaults(Me)
		
		LoadCodes()
		
		Me.Cursor = Cursors.Default
	
	End Sub
	
	
    Private Sub LoadCodes()
		
		Try
			dsCodes.Clear()
            ' The column order here (code, description, ID) is what the grid lookups at indexes 0,
            ' 1 and 2 rely on, both below and in the click handler; reordering it would put values
            ' in the wrong boxes.
            daCodes.SelectCommand.CommandText = "Select WidgetType, Descr, WidgetTypeID From WidgetType Order By WidgetType ASC"
            daCodes.Fill(dsCodes)
            dgCodes.DataMember = dsCodes.Tables(0).TableName
			
			' With no rows the text boxes are left holding whatever they showed before.
			If dsCodes.Tables(0).Rows.Count > 0
                dgCodes.CurrentRowIndex = 0
                txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
                txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
                txtID.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 2).ToString
			End If
			
		Catch ex As Exception
			
			' Errors propagate to the calling handler, so steps after LoadCodes in that handler,
			' such as the cursor reset, do not run.
			Throw ex
			
		End Try
	
	End Sub
	
	
	Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor
		
		NewCode()
		
		Me.Cursor = Cursors.Default
	
	End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor

        ' The dialog result is compared by its enum name, so only the Yes button proceeds.
        If MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            MessageBox.Show(SaveCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Reloading puts the first row back in the boxes, so a just-saved record stays
            ' selected only if it sorts first.
            LoadCodes()
        End If


        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor

        If MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            MessageBox.Show(DeleteCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		
		Me.Cursor = Cursors.WaitCursor
		
		LoadCodes()
		
		Me.Cursor = Cursors.Default
	
	End Sub
    ''' <summary>
    ''' Blanking txtID is what makes the next save an insert rather than an update.
    ''' </summary>
    Private Sub NewCode()

        txtCode.Text = ""
        txtDescr.Text = ""
        txtID.Text = ""

    End Sub
	
    Private Function SaveCode() As String
		
		Try
			Dim WidgetType As New IG_WidgetType
			
			WidgetType.DateChanged = DateTime.Now.ToString
			WidgetType.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
			WidgetType.WidgetType = txtCode.Text
            WidgetType.Descr = txtDescr.Text
			
			' DateCreated is set only for new records; an update leaves it unset on the object.
			If txtID.Text.Trim = "" Then
				WidgetType.DateCreated = DateTime.Now.ToString
                Return WidgetType.InsertWidgetType

            Else
                ' Option Strict Off lets the box text be assigned without an explicit conversion
                ' to the property's type.
                WidgetType.WidgetTypeID = txtID.Text
                Return WidgetType.UpdateWidgetType
			End If

        Catch ex As Exception
            ' The failure is recorded with user, database and form name before its message is
            ' returned.
            Dim err As New IG_Error
            err.ErrorDate = DateTime.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then err.InnerException = ex.InnerException.ToString
            err.FormName = Me.Name
            err.RecordError()
            ' Returning the message lets the caller show it in the same dialog used for a success
            ' result.
            Return ex.Message

        End Try
		
	End Function
	
    Private Function DeleteCode() As String
		
		Try
			Dim WidgetType As New IG_WidgetType
			
            ' Delete sends only the ID, so whatever is in txtID at that moment decides which
            ' record is targeted.
            WidgetType.WidgetTypeID = txtID.Text
            Return WidgetType.DeleteWidgetType
			
        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = DateTime.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then err.InnerException = ex.InnerException.ToString
            err.FormName = Me.Name
            err.RecordError()
            Return ex.Message

        End Try
		
	End Function
	
	
	Private Sub dgCodes_click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dgCodes.Click
		
        ' CurrentRowIndex is -1 when the grid has no current row, so nothing is copied.
        If dgCodes.CurrentRowIndex < 0 Then Exit Sub

        txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
        txtID.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 2).ToString
	
	End Sub
End Class
