' A modal Windows Forms dialog that lets the user pick web content and turns those choices into a
' single `<uc1:ContentRotator ... />` server control tag string. On load it fills the drop-downs
' and binds the content list for the chosen format. The user then builds up three in-memory tables
' through the Add buttons: chosen content (`dsWebContent`), content types (`dsContentType`) and
' interest-to-content pairs (`dsInterestTypes`). The radio buttons and the check box enable the
' matching groups and clear the tables whose mode is switched off. Accept calls
' `GetContentRotatorTag`, stores the result in `HTMLTag` and returns OK, so the caller reads
' `HTMLTag` only after an OK result.
Imports BelreNo

Public Class frmWebContentRotatorDialog
    Inherits WC_WindowsForm


    ''' <summary>
    ''' Holds the generated tag. It stays empty until Accept is clicked and is not touched by
    ''' Cancel.
    ''' </summary>
    Private mstr_HTMLTag As String = ""
    ''' <summary>
    ''' Written as the tag's ID attribute, so a caller that wants another ID must set `ControlID`
    ''' before the user clicks Accept.
    ''' </summary>
    Private mstr_ControlID As String = "ContentRotator1"
    Public Property HTMLTag() As String
        Get
            Return mstr_HTMLTag
        End Get
        Set(ByVal value As String)
            mstr_HTMLTag = value
        End Set
    End Property

    Public Property ControlID As String
        Get
            Return mstr_ControlID
        End Get
        Set(value As String)
            mstr_ControlID = value
        End Set
    End Property

    ''' <summary>
    ''' A setup failure is recorded through `IG_Error` with the user, database and form name, then
    ''' shown to the user. The form stays open with whatever was bound before the failure.
    ''' </summary>
    Private Sub frmWebContentRotatorDialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Call GetSetUp()
        Catch ex As Exception
            Dim err As New IG_Error()
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Name
            err.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' `ddWebInterestType` gets its `DisplayMember` and `ValueMember` before its `DataSource`.
    ''' Binding raises `SelectedIndexChanged`, and `CInt(SelectedValue)` in that handler needs
    ''' `SelectedValue` to already be the `InterestTypeID` value rather than a `DataRowView`.
    ''' </summary>
    Private Sub GetSetUp()
        Try
            Dim fs As New FormSetUp()
            fs.ApplyDefaults(Me)

            Dim wctypes As New IG_WebContentType()
            ' The value member is the `ContentType` text, but `cmdAddContentType_Click` also reads
            ' `ContentTypeID` from the bound row, so the returned table must carry both columns.
            Me.ddContentType.DataSource = wctypes.GetWebContentTypes(False)
            Me.ddContentType.DisplayMember = "ContentType"
            Me.ddContentType.ValueMember = "ContentType"

            Dim awi As New IG_AnnonymousWebInterest()
            Dim dt As DataTable = awi.GetWebInterestTypes()
            Me.ddWebInterestType.DisplayMember = "InterestType"
            Me.ddWebInterestType.ValueMember = "InterestTypeID"
            Me.ddWebInterestType.DataSource = dt

            ' Choosing the first format raises `ddFormat_SelectedIndexChanged`, which loads the
            ' matching content into `ddContentID`. This relies on the designer supplying at least
            ' one format item.
            Me.ddFormat.SelectedIndex = 0
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub ddFormat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddFormat.SelectedIndexChanged
        Try
            Dim wc As New IG_WebContent()
            ' Picked content belongs to one format, so any rows already chosen are dropped before
            ' the list is reloaded. The tag therefore only lists content of the current format.
            Me.dsWebContent.Tables(0).Rows.Clear()

            ' The match ignores case, so only "HTML" and "Image" texts are accepted. Any other
            ' text throws after the chosen rows were already cleared, and the error is logged and
            ' shown.
            Select Case Me.ddFormat.SelectedItem.ToString().ToUpper()
                Case "HTML"
                    Me.ddContentID.DataSource = wc.GetWebContentNonInternalHTMLRecords()
                    Me.ddContentID.DisplayMember = "Title"
                    Me.ddContentID.ValueMember = "ContentID"
                Case "IMAGE"
                    Me.ddContentID.DataSource = wc.GetWebContentNonInternalImages()
                    Me.ddContentID.DisplayMember = "Title"
                    Me.ddContentID.ValueMember = "ContentID"
                Case Else
                    Throw New Exception("Only HTML and Image formats are allowed.")
            End Select
        Catch ex As Exception
            Dim err As New IG_Error()
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Name
            err.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ddWebInterestType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddWebInterestType.SelectedIndexChanged
        Try
            ' `SelectedValue` can be `Nothing` while binding is in progress or when the list is
            ' empty, and in that case nothing is changed.
            If Me.ddWebInterestType.SelectedValue IsNot Nothing Then

                Dim wc As New IG_WebContent()
                Dim dt As DataTable = wc.GetWebContentRecordsForWebInterestType(CInt(Me.ddWebInterestType.SelectedValue))
                ' With no content for the interest, the Add button and the content list are
                ' disabled, so `cmdAddWebInterest_Click` can't run against an empty selection.
                If dt.Rows.Count > 0 Then
                    Me.cmdAddWebInterest.Enabled = True
                    Me.ddWebInterestContent.Enabled = True

                    Me.ddWebInterestContent.DataSource = dt
                    Me.ddWebInterestContent.DisplayMember = "Title"
                    Me.ddWebInterestContent.ValueMember = "ContentID"
                Else
                    Me.cmdAddWebInterest.Enabled = False
                    Me.ddWebInterestContent.Enabled = False
                    Me.ddWebInterestContent.DataSource = Nothing
                End If

            End If
        Catch ex As Exception
            Dim err As New IG_Error()
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Name
            err.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    ''' <summary>
    ''' Builds the tag from the form's current state, and each optional attribute appears only when
    ''' it has a value. For example, with format "HTML", max "5", rotate checked and content rows 3
    ''' then 7, the result is `&lt;uc1:ContentRotator ID="ContentRotator1" runat="server"
    ''' ContentFormat="HTML" MaxContent="5" RandomRotate="True" ContentID="3,7"/&gt;`.
    ''' </summary>
    Public Function GetContentRotatorTag() As String
        Dim str_Result As String = ""
        Try
            ' A single double-quote character, used to wrap each attribute value.
            Dim q As String = """"

            Dim str_Tag As String = "<uc1:ContentRotator ID=" + q + mstr_ControlID + q + " runat=" + q + "server" + q
            Dim str_ContentID As String = ""
            Dim str_AnnonymousWebContentID As String = ""
            Dim str_MaxContent As String = ""
            Dim str_AnnonymousWebInterestID As String = ""
            Dim str_EnableAnnonymousContent As String = ""
            Dim str_RandomRotate As String = ""
            Dim str_ContentType As String = ""
            Dim str_ContentFormat As String = ""

            'now we write the code to generate the rotator.
            'gather all the web content id's
            If Me.dsWebContent.Tables(0).Rows.Count > 0 Then
                For Each dr As DataRow In Me.dsWebContent.Tables(0).Rows
                    ' An empty accumulator marks the first row. Later rows are joined with a bare
                    ' comma and no spaces.
                    If str_ContentID.Trim() = "" Then
                        str_ContentID = dr("ContentID").ToString()
                    Else
                        str_ContentID = str_ContentID + "," + dr("ContentID").ToString()
                    End If
                Next
                ' Wrapped only when rows exist. Otherwise the string stays empty and the attribute
                ' is left out of the tag.
                str_ContentID = " ContentID=" + q + str_ContentID + q
            End If

            ' Built the same way as `ContentID`. The radio handlers clear the inactive mode's
            ' table, so normally only one of the two lists is non-empty.
            If Me.dsContentType.Tables(0).Rows.Count > 0 Then
                For Each drtemp As DataRow In Me.dsContentType.Tables(0).Rows
                    If str_ContentType.Trim() = "" Then
                        str_ContentType = drtemp("ContentType").ToString()
                    Else
                        str_ContentType = str_ContentType + "," + drtemp("ContentType").ToString()
                    End If
                Next
                str_ContentType = " ContentType=" + q + str_ContentType + q
            End If

            ' Any item other than "No Max", compared after trimming and ignoring case, is copied
            ' verbatim as the `MaxContent` value.
            If Me.ddMaxContent.SelectedItem.ToString().ToUpper().Trim() <> "NO MAX" Then
                str_MaxContent = " MaxContent=" + q + Me.ddMaxContent.SelectedItem.ToString() + q
            End If

            If Me.chkWebInterest.Checked = True Then

                ' Written whenever the box is checked, even if no interest rows were added.
                str_EnableAnnonymousContent = " EnableAnnonymousContent=" + q + "True" + q
                If Me.dsInterestTypes.Tables(0).Rows.Count > 0 Then
                    ' Both lists are built from the same rows in the same order, so position i in
                    ' one pairs with position i in the other. For example, rows (interest 2,
                    ' content 10) and (interest 5, content 11) give "2,5" and "10,11".
                    For Each dr As DataRow In Me.dsInterestTypes.Tables(0).Rows
                        If str_AnnonymousWebInterestID.Trim = "" Then
                            str_AnnonymousWebInterestID = dr("InterestTypeID").ToString()
                            str_AnnonymousWebContentID = dr("ContentID").ToString()
                        Else
                            str_AnnonymousWebInterestID = str_AnnonymousWebInterestID + "," + dr("InterestTypeID").ToString()
                            str_AnnonymousWebContentID = str_AnnonymousWebContentID + "," + dr("ContentID").ToString()
                        End If
                    Next
                    str_AnnonymousWebInterestID = " AnnonymousWebInterestID=" + q + str_AnnonymousWebInterestID + q
                    str_AnnonymousWebContentID = " AnnonymousWebContentID=" + q + str_AnnonymousWebContentID + q
                End If

            End If

            If Me.chkRotate.Checked = True Then
                str_RandomRotate = " RandomRotate=" + q + "True" + q
            End If

            ' Always present, and taken from the format item's displayed text without changing its
            ' case.
            str_ContentFormat = " ContentFormat=" + q + Me.ddFormat.SelectedItem.ToString() + q


            'Generate the final tag

            str_Tag = str_Tag + str_ContentFormat + str_MaxContent + str_RandomRotate + str_ContentID + str_ContentType + str_EnableAnnonymousContent + str_AnnonymousWebInterestID + str_AnnonymousWebContentID + "/>"
            ' Attributes always appear in a fixed order: ID, runat, ContentFormat, MaxContent,
            ' RandomRotate, ContentID, ContentType, then the anonymous-interest attributes. The
            ' tag is closed with "/>" and no space before it.
            str_Result = str_Tag

        Catch ex As Exception
            Throw ex
        End Try
        Return str_Result
    End Function

    ''' <summary>
    ''' Setting `DialogResult` closes the modal dialog, so the tag must be stored first for the
    ''' caller to read through `HTMLTag`.
    ''' </summary>
    Private Sub cmdAccept_Click(sender As Object, e As EventArgs) Handles cmdAccept.Click
        mstr_HTMLTag = GetContentRotatorTag()
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Cancelling leaves `HTMLTag` at its previous value.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Switching modes raises both radio handlers. Leaving defined-content mode empties the chosen
    ''' content rows, so the tag carries only the active mode's list.
    ''' </summary>
    Private Sub rdoDefinedContent_CheckedChanged(sender As Object, e As EventArgs) Handles rdoDefinedContent.CheckedChanged
        If Me.rdoDefinedContent.Checked = True Then
            Me.grpContentID.Enabled = True
            Me.grpContentType.Enabled = False
        Else
            Me.dsWebContent.Tables(0).Rows.Clear()
            Me.grpContentID.Enabled = False
            Me.grpContentType.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the handler above: leaving content-type mode empties the chosen types.
    ''' </summary>
    Private Sub rdoContentType_CheckedChanged(sender As Object, e As EventArgs) Handles rdoContentType.CheckedChanged
        If Me.rdoContentType.Checked = True Then
            Me.grpContentID.Enabled = False
            Me.grpContentType.Enabled = True
        Else
            Me.dsContentType.Tables(0).Rows.Clear()
            Me.grpContentID.Enabled = True
            Me.grpContentType.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' At least one defined content row must exist first, because it acts as the default when no
    ''' interest matches. Without one, the handler switches to defined-content mode and focuses the
    ''' content picker instead of enabling the group. Unchecking the box clears the interest rows so
    ''' the tag omits them.
    ''' </summary>
    Private Sub chkWebInterest_CheckedChanged(sender As Object, e As EventArgs) Handles chkWebInterest.CheckedChanged
        If Me.chkWebInterest.Checked = True Then
            If Me.dsWebContent.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("You must set at least 1 defined content record in order to use the annonymous web interest feature.  The defined content record serves as a default in case no web interests are found for the web user.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.rdoDefinedContent.Checked = True
                Me.ddContentID.Focus()
            Else
                Me.grpWebInterest.Enabled = True
            End If
        Else
            Me.dsInterestTypes.Tables(0).Rows.Clear()
            Me.grpWebInterest.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Adds the selected type as a new row. The same type can be added more than once, and each
    ''' copy appears in the comma-separated list.
    ''' </summary>
    Private Sub cmdAddContentType_Click(sender As Object, e As EventArgs) Handles cmdAddContentType.Click
        Try
            Dim dr As DataRow = Me.dsContentType.Tables(0).NewRow()
            dr("ContentType") = DirectCast(Me.ddContentType.SelectedItem, DataRowView)("ContentType").ToString()
            ' `ContentTypeID` is stored, but `GetContentRotatorTag` reads only `ContentType`.
            dr("ContentTypeID") = CType(DirectCast(Me.ddContentType.SelectedItem, DataRowView)("ContentTypeID"), Integer)
            Me.dsContentType.Tables(0).Rows.Add(dr)
        Catch ex As Exception
            Dim err As New IG_Error()
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Name
            err.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdAddContentID_Click(sender As Object, e As EventArgs) Handles cmdAddContentID.Click
        Try
            Dim dr As DataRow = Me.dsWebContent.Tables(0).NewRow()
            ' Only `ContentID` reaches the tag; the title is kept alongside it in the table.
            dr("ContentTitle") = DirectCast(Me.ddContentID.SelectedItem, DataRowView)("Title").ToString()
            dr("ContentID") = CType(DirectCast(Me.ddContentID.SelectedItem, DataRowView)("ContentID"), Integer)
            Me.dsWebContent.Tables(0).Rows.Add(dr)
        Catch ex As Exception
            Dim err As New IG_Error()
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Name
            err.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdAddWebInterest_Click(sender As Object, e As EventArgs) Handles cmdAddWebInterest.Click
        Try
            ' Each row pairs the chosen interest type with one content record and becomes one
            ' position in the two parallel lists of the tag.
            Dim dr As DataRow = Me.dsInterestTypes.Tables(0).NewRow()
            dr("ContentTitle") = DirectCast(Me.ddWebInterestContent.SelectedItem, DataRowView)("Title").ToString()
            dr("ContentID") = CType(DirectCast(Me.ddWebInterestContent.SelectedItem, DataRowView)("ContentID"), Integer)
            dr("InterestType") = DirectCast(Me.ddWebInterestType.SelectedItem, DataRowView)("InterestType").ToString()
            ' The ID goes through text before conversion, so it must be a numeric string for
            ' `CType` to succeed.
            dr("InterestTypeID") = CType(DirectCast(Me.ddWebInterestType.SelectedItem, DataRowView)("InterestTypeID").ToString(), Integer)
            Me.dsInterestTypes.Tables(0).Rows.Add(dr)
        Catch ex As Exception
            Dim err As New IG_Error()
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Name
            err.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
