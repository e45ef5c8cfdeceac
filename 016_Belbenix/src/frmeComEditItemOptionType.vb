' A Windows Forms dialog that adds or edits one option-type link for an item. On load it applies
' shared form defaults and fills the option-type drop-down from eCom_OptionType, with a leading
' "None" entry of value 0. In Update mode it then reads the existing eCom_ItemOptionTypes row into
' the controls. Callers set ItemID, ItemOptionTypeID and EditMode before showing the form, because
' Load and Save read them. Save copies the control values into an IG_eComItemOptionTypes object
' and calls its insert or update method according to EditMode; failures are recorded through
' IG_Error and shown to the user.
Option Explicit On
Option Strict On
Imports BelreNo

Public Class frmeComEditItemOptionType

    Private mint_ItemID As Integer = 0
    Private mint_ItemOptionTypeID As Integer = 0

    ''' <summary>
    ''' Left unset, this holds the enum's zero value, so the form behaves as Insert unless the
    ''' caller chooses Update.
    ''' </summary>
    Private mobj_EditMode As EditModeEnum

#Region " Enums "

    Public Enum EditModeEnum
        Insert = 0
        Update = 1
    End Enum

#End Region


#Region " Properties "

    Public Property ItemID() As Integer
        Get
            Return Me.mint_ItemID
        End Get
        Set(ByVal value As Integer)
            Me.mint_ItemID = value
        End Set
    End Property

    Public Property ItemOptionTypeID() As Integer
        Get
            Return Me.mint_ItemOptionTypeID
        End Get
        Set(ByVal value As Integer)
            Me.mint_ItemOptionTypeID = value
        End Set
    End Property

    Public Property EditMode() As EditModeEnum
        Get
            Return Me.mobj_EditMode
        End Get
        Set(ByVal value As EditModeEnum)
            Me.mobj_EditMode = value
        End Set
    End Property

#End Region

#Region " Form Events "

    Private Sub frmeComEditItemOptionType_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim XFormSetUp As New FormSetUp()
        XFormSetUp.ApplyDefaults(Me)

        ' The drop-down must be bound before GetCurrentRecord assigns SelectedValue, or the stored
        ' option type could not be matched to an item.
        Call Me.GetOptionTypes()
        If Me.mobj_EditMode = EditModeEnum.Update Then
            Call Me.GetCurrentRecord(Me.mint_ItemOptionTypeID)
        End If


    End Sub

    Private Sub GetCurrentRecord(ByVal ItemOptionTypeID As Integer)
        Try
            Dim lobj_Data As New IG_Data("")
            lobj_Data.OpenDataReader("Select * From eCom_ItemOptionTypes Where itemOptionTypeID = " & ItemOptionTypeID.ToString)

            ' With no matching row the controls keep their defaults; with several, the last row
            ' read wins.
            Do While lobj_Data.DataReader.Read

                Me.ddOptionType.SelectedValue = CInt(lobj_Data.DataReader("OptionTypeID"))
                Me.txtTitle.Text = lobj_Data.DataReader("Title").ToString()
                ' NumericUpDown.Value is a Decimal, hence CDec rather than CInt.
                Me.numSortOrder.Value = CDec(lobj_Data.DataReader("SortOrder"))
                Me.chkRequired.Checked = CBool(lobj_Data.DataReader("Required"))

            Loop
            lobj_Data.CloseDataReader()
            lobj_Data.Dispose()

        Catch ex As Exception
            ' The error is logged and shown, but DialogResult is left alone, so the dialog stays
            ' open.
            Dim lobj_Error As New IG_Error
            lobj_Error.ErrorDate = Date.Now.ToString
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobj_Error.InnerException = ex.InnerException.ToString
            End If
            lobj_Error.FormName = Me.Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

#End Region

#Region " Methods "

    Private Sub GetOptionTypes()
        Try
            Dim lobj_Data As New IG_Data("")
            Dim ldt_Data As New Data.DataTable
            Dim lcol_Header As New Data.DataColumn("OptionType", GetType(String))
            Dim lcol_OptionTypeID As New Data.DataColumn("OptionTypeID", GetType(Integer))

            ldt_Data.Columns.Add(lcol_Header)
            ldt_Data.Columns.Add(lcol_OptionTypeID)
            ' The blank row is added before Fill, so "None" stays first and Fill appends the query
            ' rows after it, matching by the same column names.
            Dim lrow_Blank As Data.DataRow = ldt_Data.NewRow()

            lrow_Blank("OptionType") = "None"
            lrow_Blank("OptionTypeID") = 0
            ldt_Data.Rows.Add(lrow_Blank)

            'Now fill the data table with data
            lobj_Data.GetDataAdapter("Select OptionType, OptionTypeID from eCom_OptionType Order By OptionType ASC", Nothing, Nothing, Data.CommandType.Text, Nothing).Fill(ldt_Data)

            ' DataSource is set after DisplayMember and ValueMember are chosen from the table's
            ' two columns; SelectedValue then yields OptionTypeID.
            Me.ddOptionType.DataSource = ldt_Data
            Me.ddOptionType.DisplayMember = "OptionType"
            Me.ddOptionType.ValueMember = "OptionTypeID"

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region " Control Events "

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Setting DialogResult closes a modal dialog; Cancel returns the same OK result as a
        ' completed save.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try

            Dim lobj_eComItemOptionTypes As New IG_eComItemOptionTypes

            lobj_eComItemOptionTypes.ItemID = Me.mint_ItemID
            ' Choosing "None" sends OptionTypeID 0.
            lobj_eComItemOptionTypes.OptionTypeID = CInt(Me.ddOptionType.SelectedValue)
            ' Convert.ToInt32 rounds a Decimal to the nearest even integer on ties, e.g. 2.5 gives
            ' 2 and 3.5 gives 4.
            lobj_eComItemOptionTypes.SortOrder = Convert.ToInt32(Me.numSortOrder.Value)
            lobj_eComItemOptionTypes.Title = Me.txtTitle.Text.Trim
            ' Required is stored as 1 or 0 rather than a Boolean.
            If Me.chkRequired.Checked Then
                lobj_eComItemOptionTypes.Required = 1
            Else
                lobj_eComItemOptionTypes.Required = 0
            End If

            If Me.mobj_EditMode = EditModeEnum.Insert Then
                lobj_eComItemOptionTypes.InserteCom_ItemOptionTypes()
            Else
                ' The ID is only needed to locate the row for an update; an insert leaves it
                ' untouched.
                lobj_eComItemOptionTypes.ItemOptionTypeID = Me.mint_ItemOptionTypeID
                lobj_eComItemOptionTypes.UpdateeCom_ItemOptionTypes()
            End If

            ' Reached only when the insert or update did not throw, so a failed save keeps the
            ' dialog open.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            Dim lobj_Error As New IG_Error
            lobj_Error.ErrorDate = Date.Now.ToString
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobj_Error.InnerException = ex.InnerException.ToString
            End If
            lobj_Error.FormName = Me.Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

#End Region

End Class
