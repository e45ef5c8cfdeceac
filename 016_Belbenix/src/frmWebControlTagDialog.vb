' Builds an ASP.NET user-control tag from a web control the user picks and the property values
' they enter. On load, the form applies default formatting and fills the control list from the
' web-control service. When EditControlName is set, the list is fixed on the matching control.
' Each change of selection clears the property grid, records the selected name and URL, loads that
' control's properties with blank values, and gives each row an editor suited to its type.
' GetHTMLTag then reads the current selection and grid rows, and Accept or Cancel sets the dialog
' result.
Imports BelreNo

Public Class frmWebControlTagDialog
    Inherits WC_WindowsForm

    Dim mstr_HTMLTag As String = ""
    ''' <summary>
    ''' Defaults to 1; the HTMLTagIDNumber property exposes it.
    ''' </summary>
    Private mint_ID As Integer = 1
    Private mstr_URL As String = ""
    Private mstr_SelectedControlName As String = ""
    Private mstr_EditControlName As String = ""

    Public Property EditControlName() As String
        Get
            Return mstr_EditControlName
        End Get
        Set(ByVal value As String)
            mstr_EditControlName = value
        End Set
    End Property

    Public Property HTMLTag() As String
        Get
            Return mstr_HTMLTag
        End Get
        Set(ByVal Value As String)
            mstr_HTMLTag = Value
        End Set
    End Property

    Public Property SelectedControlName() As String
        Get
            Return mstr_SelectedControlName
        End Get
        Set(ByVal Value As String)
            mstr_SelectedControlName = Value
        End Set
    End Property

    Public Property HTMLTagIDNumber() As Integer
        Get
            Return mint_ID
        End Get
        Set(ByVal Value As Integer)
            mint_ID = Value
        End Set
    End Property

    Public Property URL() As String
        Get
            Return mstr_URL
        End Get
        Set(ByVal Value As String)
            mstr_URL = Value
        End Set
    End Property

    ''' <summary>
    ''' Errors are logged and shown, not rethrown, so the form still opens with whatever list state
    ''' was reached.
    ''' </summary>
    Private Sub frmWebControlTagDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            '   ----Kick of the format wizard
            Dim SetUp As New Belbenix.FormSetUp
            SetUp.ApplyDefaults(Me)

            ' Runs after ApplyDefaults, so the list is bound only once the form's formatting is in
            ' place.
            GetWebControls()
        Catch ex As Exception
            ' Records the user, database, message, stack and form name through IG_Error before
            ' showing the message.
            Dim IGErr As New IG_Error
            '   ----Setup the error object.
            IGErr.ErrorDate = DateTime.Now.ToString
            IGErr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            IGErr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            IGErr.StackTrace = ex.StackTrace
            IGErr.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                IGErr.InnerException = ex.InnerException.ToString
            End If
            IGErr.FormName = Me.Name

            '   ----Record the error
            IGErr.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Throws if no control is selected, because the selected item cast gives Nothing and is then
    ''' indexed. Example: ControlName "MyMenu.ascx", ID "MyMenu1" and one row Width=100 give
    ''' &lt;uc1:mymenu ID="MyMenu1" runat="server" Width="100" /&gt;.
    ''' </summary>
    Public Function GetHTMLTag(ByVal ControlNameWithID As String) As String
        Dim str_HTMLTag As String = ""
        Dim ch_q As String
        Dim r_row As Xceed.Grid.DataRow

        Try
            ch_q = Chr(34)
            ' Upper-casing before Replace strips the extension in any letter case; the tag name is
            ' then lower-cased.
            str_HTMLTag = "<uc1:" +
                CType(ddWebControl.SelectedItem, DataRowView)("ControlName").ToString.ToUpper.Replace(".ASCX", "").ToLower +
                " ID=" + ch_q + ControlNameWithID + ch_q +
                " runat=" + ch_q + "server" + ch_q

            For Each r_row In dgProperties.DataRows
                ' Rows whose value is blank or whitespace are left out, so an untouched property
                ' never appears in the tag. Values that are kept are written untrimmed.
                If r_row.Cells("Value").Value.ToString.Trim <> "" Then
                    str_HTMLTag = str_HTMLTag + " " + r_row.Cells("PropertyName").Value.ToString + "=" + ch_q + r_row.Cells("Value").Value.ToString + ch_q
                End If
            Next r_row

            str_HTMLTag = str_HTMLTag + " />"

        Catch ex As Exception
            Throw ex
        End Try

        Return str_HTMLTag
    End Function

    Private Sub GetWebControls()
        Dim ds_WebControls As DataSet
        Dim row As DataRow

        Try
            ' Both branches load the same list; only edit mode goes on to pick and lock an entry.
            If mstr_EditControlName <> "" Then
                ds_WebControls = WC_ApplicationManager.ApplicationInstance.WCWebControlService.GetAllWebControls

                If ds_WebControls.Tables.Count > 0 Then
                    ddWebControl.DataSource = ds_WebControls.Tables(0)
                    ddWebControl.DisplayMember = "ControlName"
                    ddWebControl.ValueMember = "URL"

                    For Each row In ds_WebControls.Tables(0).Rows
                        ' The match ignores case and surrounding spaces, and Exit For stops at the
                        ' first one. If no row matches, the list stays enabled on its default
                        ' selection.
                        If row("ControlName").ToString.ToUpper.Trim = mstr_EditControlName.ToUpper.Trim Then
                            '   ----If edit of control then set and disable this list
                            ddWebControl.SelectedValue = row("URL").ToString
                            ' Disabled so the user cannot switch to another control while editing
                            ' this one.
                            ddWebControl.Enabled = False
                            Exit For
                        End If
                    Next row
                End If
            Else
                ds_WebControls = WC_ApplicationManager.ApplicationInstance.WCWebControlService.GetAllWebControls

                If ds_WebControls.Tables.Count > 0 Then
                    '   ----Default the list to show all web controls
                    ddWebControl.DataSource = ds_WebControls.Tables(0)
                    ddWebControl.DisplayMember = "ControlName"
                    ddWebControl.ValueMember = "URL"
                End If
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Selecting a control in the list drives the property grid: its rows are rebuilt from the
    ''' service for the chosen URL.
    ''' </summary>
    Private Sub ddWebControl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddWebControl.SelectedIndexChanged
        '   **********************************************************
        '   Description: Get Properties of control
        '   **********************************************************
        Me.Cursor = Cursors.WaitCursor

        Dim str_URL As String
        Dim ds_Properties As DataSet
        Dim dr_row As Xceed.Grid.DataRow

        Try
            '   ----Clear Last Properties from Grid
            dsProperties.Tables(0).Rows.Clear()

            '   ----Get Properties
            mstr_SelectedControlName = CType(ddWebControl.SelectedItem, DataRowView)("ControlName").ToString
            mstr_URL = CType(ddWebControl.SelectedItem, DataRowView)("URL").ToString
            str_URL = CType(ddWebControl.SelectedItem, DataRowView)("URL").ToString
            ds_Properties = WC_ApplicationManager.ApplicationInstance.WCWebControlService.GetWebControlProperties(str_URL)
            If ds_Properties.Tables.Count > 0 Then
                For Each r_row As DataRow In ds_Properties.Tables(0).Rows
                    Dim i_row As DataRow
                    i_row = dsProperties.Tables(0).NewRow
                    i_row("PropertyName") = r_row("PropertyName")
                    i_row("PropertyType") = r_row("PropertyType")
                    ' Starts blank, so GetHTMLTag skips the property until the user enters a
                    ' value.
                    i_row("Value") = ""
                    dsProperties.Tables(0).Rows.Add(i_row)
                Next
            End If

            '   ----Create Editors for different data types
            For Each dr_row In dgProperties.DataRows
                ' The type is compared upper-cased and trimmed, so "Boolean" and "boolean " both
                ' count as BOOLEAN.
                Select Case dr_row.Cells("PropertyType").Value.ToString.ToUpper.Trim
                    Case "BOOLEAN"
                        ' Limits Boolean values to True or False, which are written into the tag
                        ' as the text shown.
                        Dim cb_TrueFalse As New Xceed.Grid.Editors.ComboBoxEditor
                        cb_TrueFalse.TemplateControl.Font = Font
                        '   ----Boolean Data Type
                        cb_TrueFalse.Items.Add("True")
                        cb_TrueFalse.Items.Add("False")
                        dr_row.Cells("Value").CellEditorManager = cb_TrueFalse
                    Case Else
                        '   ----Default to Textbox
                        Dim ed_Text As New Xceed.Grid.Editors.TextEditor
                        ed_Text.TemplateControl.Font = Font
                        dr_row.Cells("Value").CellEditorManager = ed_Text
                End Select
            Next

        Catch ex As Exception
            Dim IGErr As New IG_Error
            '   ----Setup the error object.
            IGErr.ErrorDate = DateTime.Now.ToString
            IGErr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            IGErr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            IGErr.StackTrace = ex.StackTrace
            IGErr.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                IGErr.InnerException = ex.InnerException.ToString
            End If
            IGErr.FormName = Me.Name

            '   ----Record the error
            IGErr.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Placed after Try, so the wait cursor is reset even when the catch has reported an error.
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAccept.Click
        ' Setting DialogResult on a form shown modally closes it and returns this result to the
        ' caller.
        DialogResult = DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        DialogResult = DialogResult.Cancel
    End Sub

End Class
