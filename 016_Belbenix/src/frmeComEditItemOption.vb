' Provides a dialog for adding or editing one option that belongs to an item. The caller sets
' ItemID and EditMode, and also OptionID for Update, before showing the form. On load, the form
' fills the option-type dropdown for that item, checks the IDs and, in Update mode, copies the
' stored option into the controls. Save copies the controls into an IG_eComItemOptions object,
' calls its insert or update method and sets DialogResult to OK. Errors in Load and Save are
' recorded through IG_Error and shown to the user instead of being raised.
Imports BelreNo

Public Class frmeComEditItemOption

    Public Enum EditModeEnum
        Insert
        Update
    End Enum

    ''' <summary>
    ''' Zero means no option has been chosen, and Load refuses Update mode while this is still 0.
    ''' </summary>
    Private mint_OptionID As Integer = 0
    Public Property ItemID() As Integer
        Get
            Return mint_ItemID
        End Get
        Set(ByVal value As Integer)
            mint_ItemID = value
        End Set
    End Property
    Private mint_ItemID As Integer = 0

    Public Property OptionID() As Integer
        Get
            Return mint_OptionID
        End Get
        Set(ByVal value As Integer)
            mint_OptionID = value
        End Set
    End Property

    ''' <summary>
    ''' No value is given to the backing field, so EditMode starts as Insert, the enum's first
    ''' member (value 0).
    ''' </summary>
    Public Property EditMode() As EditModeEnum
        Get
            Return mboj_EditMode
        End Get
        Set(ByVal value As EditModeEnum)
            mboj_EditMode = value
        End Set
    End Property
    Private mboj_EditMode As EditModeEnum

    Private Sub frmeComEditItemOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim formSetup As New FormSetUp()
            formSetup.ApplyDefaults(Me)

            ' The dropdown is filled before the ItemID check, so with ItemID 0 it lists "None"
            ' plus any types stored under ItemID 0.
            GetItemOptionTypes()

            If Me.mint_ItemID = 0 Then
                Throw New Exception("ItemID required.")
            End If

            If Me.mboj_EditMode = EditModeEnum.Update Then
                If Me.mint_OptionID = 0 Then
                    Throw New Exception("OptionID required.")
                End If

                ' This runs after the dropdown is bound, so the stored ItemOptionTypeID can be
                ' selected in it.
                Call GetCurrentRecord(Me.mint_OptionID)
            End If

        Catch ex As Exception
            ' Any failure above, including the missing-ID checks, is logged with the user,
            ' database and form name, and the form stays open.
            Dim myErr As New IG_Error
            myErr.ErrorDate = DateTime.Now.ToString()
            myErr.UserName = WC_ApplicationManager.ApplicationInstance().WC_Username
            myErr.DBName = WC_ApplicationManager.ApplicationInstance().InitialCatalog
            myErr.StackTrace = ex.StackTrace()
            myErr.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                myErr.InnerException = ex.InnerException.ToString
            End If
            myErr.FormName =ME.Name
            myErr.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub GetItemOptionTypes()
        Try
            Dim IDR As New IG_Data("")
            Dim dt As New DataTable
            Dim col0 As New DataColumn("Title", GetType(System.String))
            Dim col1 As New DataColumn("ItemOptionTypeID", GetType(System.Int32))
            dt.Columns.Add(col0)
            dt.Columns.Add(col1)

            ' A "None" row with ID 0 is placed first, so the user can choose no option type and
            ' Save then stores 0.
            Dim row As DataRow = dt.NewRow()
            row("Title") = "None"
            row("ItemOptionTypeID") = 0
            dt.Rows.Add(row)

            ' Fill appends the query rows after "None", matching them by column name. Their Title
            ' order applies only below that first row.
            IDR.GetDataAdapter("Select Title, ItemOptionTypeID from eCom_ItemOptionTypes Where ItemID = " & mint_ItemID.ToString & " Order By Title ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(dt)
            Me.ddItemOptionType.DataSource = dt
            Me.ddItemOptionType.DisplayMember = "Title"
            Me.ddItemOptionType.ValueMember = "ItemOptionTypeID"
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub GetCurrentRecord(ByVal iOptionID As Integer)
        Try
            Dim IDR As New IG_Data("")
            IDR.OpenDataReader("Select * From eCom_ItemOptions Where OptionID = " & iOptionID.ToString)
            ' If no row has this OptionID, the controls keep their defaults. If more than one row
            ' matched, the last one read would win.
            While IDR.DataReader.Read
                Me.txtTitle.Text = IDR.DataReader("Title").ToString.Trim
                Me.txtDescr.Text = IDR.DataReader("Descr").ToString.Trim
                Me.ddItemOptionType.SelectedValue = CInt(IDR.DataReader("ItemOptionTypeID"))
                Me.numSortOrder.Value = CInt(IDR.DataReader("SortOrder"))
                ' Each amount is shown with the "c" currency format, so 2.5 appears as $2.50 under
                ' a US culture.
                Me.txtAddToItemPrice.Text = Format(CDbl(IDR.DataReader("AddToPrice")), "c")
                Me.txtAddToShippingPrice.Text = Format(CDbl(IDR.DataReader("AddToShippingPrice")), "c")
                Me.txtAddToShippingUnits.Text = Format(CDbl(IDR.DataReader("AddToShippingUnits")), "c")
            End While
            IDR.CloseDataReader()
            IDR.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            Dim eIO As New IG_eComItemOptions
            eIO.AddToPrice = Me.txtAddToItemPrice.Text.Trim
            eIO.AddToShippingPrice = Me.txtAddToShippingPrice.Text.Trim
            eIO.AddToShippingUnits = Me.txtAddToShippingUnits.Text.Trim
            eIO.Descr = Me.txtDescr.Text.Trim
            eIO.ItemID = Me.mint_ItemID
            eIO.ItemOptionTypeID = Me.ddItemOptionType.SelectedValue
            eIO.SortOrder = Me.numSortOrder.Value
            eIO.Title = Me.txtTitle.Text.Trim


            ' In Insert mode the option ID is not set on the object. Update passes the stored ID
            ' so the right row is changed.
            If Me.mboj_EditMode = EditModeEnum.Insert Then
                eIO.InserteCom_ItemOptions()
            Else
                eIO.OptionID = Me.mint_OptionID
                eIO.UpdateeCom_ItemOptions()
            End If
            ' Setting DialogResult closes a form shown with ShowDialog and tells the caller the
            ' save succeeded. A failed save skips this line, so the dialog stays open.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            eIO.ItemID = Me.mint_ItemID
        Catch ex As Exception
            Dim myErr As New IG_Error
            myErr.ErrorDate = DateTime.Now.ToString()
            myErr.UserName = WC_ApplicationManager.ApplicationInstance().WC_Username
            myErr.DBName = WC_ApplicationManager.ApplicationInstance().InitialCatalog
            myErr.StackTrace = ex.StackTrace()
            myErr.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                myErr.InnerException = ex.InnerException.ToString
            End If
            myErr.FormName = Me.Name
            myErr.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Cancel closes the dialog without writing anything.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
