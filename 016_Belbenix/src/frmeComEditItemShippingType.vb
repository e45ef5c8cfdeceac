' Lets the user add or edit one shipping-type entry for an item. Before the form loads, the caller
' sets ItemID and EditMode, and for Update also ItemShippingTypeID. Load fills the shipping-type
' dropdown first and then, in Update mode, reads the existing row into the text boxes. Save copies
' the fields into an IG_eComItemShippingTypes object and inserts or updates based on EditMode.
' Failures in loading, reading or saving are recorded through IG_Error and shown in a message box,
' so they do not propagate to the caller.
Imports System.Data.SqlClient
Public Class frmeComEditItemShippingType
    Inherits WC_WindowsForm



    Private mint_ItemShippingTypeID As Integer = 0
    Private mint_ItemID As Integer = 0
    ''' <summary>
    ''' With no assignment this holds 0, which is Insert, so a caller that never sets EditMode gets
    ''' an insert.
    ''' </summary>
    Private mboj_EditMode As EditModeEnum
    Enum EditModeEnum
        Insert = 0
        Update = 1
    End Enum
#Region "Properties"
    Property ItemID() As Integer
        Get
            Return mint_ItemID
        End Get
        Set(ByVal value As Integer)
            mint_ItemID = value
        End Set
    End Property
    Property ItemShippingTypeID() As Integer
        Get
            Return mint_ItemShippingTypeID
        End Get
        Set(ByVal value As Integer)
            mint_ItemShippingTypeID = value
        End Set
    End Property
    Property EditMode() As EditModeEnum
        Get
            Return mboj_EditMode
        End Get
        Set(ByVal value As EditModeEnum)
            mboj_EditMode = value
        End Set
    End Property
#End Region
    Private Sub frmeComEditItemShippingType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LoadShippingTypes()
            ' The dropdown must be bound before GetCurrentRecord runs, so that setting
            ' SelectedValue can match one of its rows.
            If mboj_EditMode = EditModeEnum.Update Then
                GetCurrentRecord(mint_ItemShippingTypeID)
            End If
        Catch ex As Exception
            ' A failure here, including one rethrown from LoadShippingTypes, is recorded and
            ' shown, and the form still opens with whatever was loaded before the failure.
            Dim err As New IG_Error
            err.ErrorDate = System.DateTime.Now.ToString
            err.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    Private Sub LoadShippingTypes()
        Try
            Dim oData As New IG_Data("")
            Dim oDT As DataTable
            Dim oCol1 As DataColumn
            Dim oCol2 As DataColumn
            Dim oRow As DataRow
            oDT = New DataTable

            'Generate temp table format
            oCol1 = New DataColumn("ShippingType", GetType(String))
            oCol2 = New DataColumn("ShippingTypeID", GetType(Integer))

            'Add for easy referencing in upcoming sections
            oDT.Columns.Add(oCol1)
            oDT.Columns.Add(oCol2)

            'Add Empty row
            oRow = oDT.NewRow
            oRow("ShippingType") = "None"
            oRow("ShippingTypeID") = 0
            oDT.Rows.Add(oRow)


            Dim SQL As String = "Select ShippingType, ShippingTypeID From ECOM_ShippingType Order BY ShippingType ASC"
            Dim adapt As SqlDataAdapter = oData.GetDataAdapter(SQL, Nothing, Nothing, CommandType.Text, Nothing)

            adapt.Fill(oDT)

            'Now we add to the dropdown
            Me.ddShippingType.DataSource = oDT
            Me.ddShippingType.DisplayMember = "ShippingType"
            Me.ddShippingType.ValueMember = "ShippingTypeID"
            ' This preselects "None", so a new record saves ShippingTypeID 0 unless the user picks
            ' a type.
            Me.ddShippingType.SelectedIndex = 0

            ' The filled DataTable stays bound to the dropdown after the data object is released.
            oData.Dispose()
        Catch ex As Exception
            ' Rethrown so that the Load handler's Catch records and shows the error.
            Throw ex
        End Try

    End Sub
    Private Sub GetCurrentRecord(ByVal ItemShippingTypeID As Integer)
        Try
            ' The "c" format renders currency in the current culture, for example 5 as $5.00 under
            ' a US culture. The Leave handlers use the same format.
            Dim ShipFormat As String = "c"
            Dim sqltext As String = "Select * From eCom_ItemShippingTypes Where ItemShippingTypeID = " & ItemShippingTypeID.ToString
            Dim oData As New IG_Data("")
            oData.OpenDataReader(sqltext)
            ' If no row matches, the controls keep their current contents. If several rows match,
            ' the last one read fills them.
            Do While oData.DataReader.Read
                Me.ddShippingType.SelectedValue = CInt(oData.DataReader.Item("ShippingTypeID"))
                Me.txtShippingUnits.Text = oData.DataReader.Item("ShippingUnits").ToString
                Me.txtFixedAmount.Text = Format(CDbl(oData.DataReader.Item("FixedAmount")), ShipFormat)
                Me.txtFormula.Text = oData.DataReader.Item("Formula").ToString
                Me.txtVariableAmount.Text = Format(CDbl(oData.DataReader.Item("VariableAmount")), ShipFormat)
                Me.txtShippingUnitLabel.Text = oData.DataReader.Item("ShippingUnitLabel").ToString
            Loop
            oData.CloseDataReader()
            oData.Dispose()
        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = System.DateTime.Now.ToString
            err.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            Dim EItemShippType As New IG_eComItemShippingTypes

            'get the information from the form
            EItemShippType.FixedAmount = CDec(Me.txtFixedAmount.Text.Trim)
            EItemShippType.Formula = Me.txtFormula.Text.Trim
            EItemShippType.ItemID = mint_ItemID
            ' SelectedValue comes from the ShippingTypeID column set as ValueMember, so choosing
            ' "None" gives 0.
            EItemShippType.ShippingTypeID = CInt(Me.ddShippingType.SelectedValue)
            EItemShippType.ItemID = mint_ItemID
            EItemShippType.VariableAmount = CDec(Me.txtVariableAmount.Text.Trim)
            EItemShippType.ShippingUnits = CDec(Me.txtShippingUnits.Text.Trim)
            EItemShippType.ShippingUnitLabel = Me.txtShippingUnitLabel.Text.Trim
            'judge insert or update
            If mboj_EditMode = EditModeEnum.Insert Then
                EItemShippType.InsertECom_ItemShippingTypes()
            Else
                ' The ID is set only for an update, because it identifies the row to change. An
                ' insert leaves it unset.
                EItemShippType.ItemShippingTypeID = mint_ItemShippingTypeID
                EItemShippType.UpdateECom_ItemShippingTypes()
            End If
            ' Setting DialogResult on a form shown with ShowDialog closes it and returns OK, which
            ' tells the caller a save happened.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            EItemShippType.ItemID = mint_ItemID

        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = System.DateTime.Now.ToString
            err.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        'Close the form
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub txtFixedAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFixedAmount.Leave
        ' When focus leaves the box, the entry is reformatted as currency to match
        ' GetCurrentRecord, for example 12.5 becomes $12.50 under a US culture.
        Me.txtFixedAmount.Text = Format(CDbl(Me.txtFixedAmount.Text), "c")
    End Sub

    Private Sub txtVariableAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVariableAmount.Leave
        ' Same reformatting as for the fixed amount, so both amount boxes always show the same
        ' currency format.
        Me.txtVariableAmount.Text = Format(CDbl(Me.txtVariableAmount.Text), "c")
    End Sub
End Class
