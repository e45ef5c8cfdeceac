<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProfilesMainCapWiz
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lnkCapWizAdmin = New System.Windows.Forms.LinkLabel()
        Me.DsCapWizProfileMessages1 = New Belbenix.dsCapWizProfileMessages()
        Me.txtCapWizSubscriptionStatus = New System.Windows.Forms.TextBox()
        Me.DsCapWizProfileActions1 = New Belbenix.dsCapWizProfileActions()
        Me.TabControl6 = New System.Windows.Forms.TabControl()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.txtCapWizStateHouseRep = New System.Windows.Forms.TextBox()
        Me.txtCapWizStateSenator = New System.Windows.Forms.TextBox()
        Me.txtCapWizUSHouse = New System.Windows.Forms.TextBox()
        Me.txtCapWizUSSenator2 = New System.Windows.Forms.TextBox()
        Me.txtCapWizUSSenator1 = New System.Windows.Forms.TextBox()
        Me.txtCapWizFederalDistrict = New System.Windows.Forms.TextBox()
        Me.txtCapWizStateDistrictLower = New System.Windows.Forms.TextBox()
        Me.txtCapWizStateDistrictUpper = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.dgCapWizActions = New Xceed.Grid.GridControl()
        Me.colID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colcapwiz_id = New Xceed.Grid.DataBoundColumn()
        Me.colaction_date = New Xceed.Grid.DataBoundColumn()
        Me.colrecipient_full = New Xceed.Grid.DataBoundColumn()
        Me.colalert = New Xceed.Grid.DataBoundColumn()
        Me.colsubject = New Xceed.Grid.DataBoundColumn()
        Me.colintended_delivery_method = New Xceed.Grid.DataBoundColumn()
        Me.colactual_delivery_method = New Xceed.Grid.DataBoundColumn()
        Me.coldelivery_status = New Xceed.Grid.DataBoundColumn()
        Me.colalert_id = New Xceed.Grid.DataBoundColumn()
        Me.colmessage_id = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate16 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate16ID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate16ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate16capwiz_id = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate16action_date = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate16recipient_full = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate16alert = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate16subject = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate16intended_delivery_method = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate16actual_delivery_method = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate16delivery_status = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate16alert_id = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate16message_id = New Xceed.Grid.DataCell()
        Me.GroupByRow21 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow19 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow19ID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow19ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow19capwiz_id = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow19action_date = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow19recipient_full = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow19alert = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow19subject = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow19intended_delivery_method = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow19actual_delivery_method = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow19delivery_status = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow19alert_id = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow19message_id = New Xceed.Grid.ColumnManagerCell()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.dgCapWizMessages = New Xceed.Grid.GridControl()
        Me.colID1 = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID1 = New Xceed.Grid.DataBoundColumn()
        Me.coldate_sent = New Xceed.Grid.DataBoundColumn()
        Me.colsubject1 = New Xceed.Grid.DataBoundColumn()
        Me.coldelivery_status1 = New Xceed.Grid.DataBoundColumn()
        Me.colmessage_id1 = New Xceed.Grid.DataBoundColumn()
        Me.DataRow4 = New Xceed.Grid.DataRow()
        Me.cellDataRow4ID = New Xceed.Grid.DataCell()
        Me.cellDataRow4ProfileID = New Xceed.Grid.DataCell()
        Me.cellDataRow4date_sent = New Xceed.Grid.DataCell()
        Me.cellDataRow4subject = New Xceed.Grid.DataCell()
        Me.cellDataRow4delivery_status = New Xceed.Grid.DataCell()
        Me.cellDataRow4message_id = New Xceed.Grid.DataCell()
        Me.GroupByRow22 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow20 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow20ID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow20ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow20date_sent = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow20subject = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow20delivery_status = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow20message_id = New Xceed.Grid.ColumnManagerCell()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.txtCapWizID = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.txtCapWizStateHouseRep2 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.DsCapWizProfileMessages1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsCapWizProfileActions1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl6.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        CType(Me.dgCapWizActions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage16.SuspendLayout()
        CType(Me.dgCapWizMessages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataRow4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lnkCapWizAdmin
        '
        Me.lnkCapWizAdmin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkCapWizAdmin.AutoSize = True
        Me.lnkCapWizAdmin.Location = New System.Drawing.Point(444, 7)
        Me.lnkCapWizAdmin.Name = "lnkCapWizAdmin"
        Me.lnkCapWizAdmin.Size = New System.Drawing.Size(97, 17)
        Me.lnkCapWizAdmin.TabIndex = 17
        Me.lnkCapWizAdmin.TabStop = True
        Me.lnkCapWizAdmin.Text = "CapWiz Home"
        '
        'DsCapWizProfileMessages1
        '
        Me.DsCapWizProfileMessages1.DataSetName = "dsCapWizProfileMessages"
        Me.DsCapWizProfileMessages1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'txtCapWizSubscriptionStatus
        '
        Me.txtCapWizSubscriptionStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCapWizSubscriptionStatus.Location = New System.Drawing.Point(215, 37)
        Me.txtCapWizSubscriptionStatus.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCapWizSubscriptionStatus.Name = "txtCapWizSubscriptionStatus"
        Me.txtCapWizSubscriptionStatus.ReadOnly = True
        Me.txtCapWizSubscriptionStatus.Size = New System.Drawing.Size(178, 22)
        Me.txtCapWizSubscriptionStatus.TabIndex = 15
        '
        'DsCapWizProfileActions1
        '
        Me.DsCapWizProfileActions1.DataSetName = "dsCapWizProfileActions"
        Me.DsCapWizProfileActions1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TabControl6
        '
        Me.TabControl6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl6.Controls.Add(Me.TabPage14)
        Me.TabControl6.Controls.Add(Me.TabPage15)
        Me.TabControl6.Controls.Add(Me.TabPage16)
        Me.TabControl6.Location = New System.Drawing.Point(11, 71)
        Me.TabControl6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabControl6.Name = "TabControl6"
        Me.TabControl6.SelectedIndex = 0
        Me.TabControl6.Size = New System.Drawing.Size(708, 415)
        Me.TabControl6.TabIndex = 16
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.txtCapWizStateHouseRep2)
        Me.TabPage14.Controls.Add(Me.Label1)
        Me.TabPage14.Controls.Add(Me.txtCapWizStateHouseRep)
        Me.TabPage14.Controls.Add(Me.txtCapWizStateSenator)
        Me.TabPage14.Controls.Add(Me.txtCapWizUSHouse)
        Me.TabPage14.Controls.Add(Me.txtCapWizUSSenator2)
        Me.TabPage14.Controls.Add(Me.txtCapWizUSSenator1)
        Me.TabPage14.Controls.Add(Me.txtCapWizFederalDistrict)
        Me.TabPage14.Controls.Add(Me.txtCapWizStateDistrictLower)
        Me.TabPage14.Controls.Add(Me.txtCapWizStateDistrictUpper)
        Me.TabPage14.Controls.Add(Me.Label79)
        Me.TabPage14.Controls.Add(Me.Label80)
        Me.TabPage14.Controls.Add(Me.Label77)
        Me.TabPage14.Controls.Add(Me.Label76)
        Me.TabPage14.Controls.Add(Me.Label75)
        Me.TabPage14.Controls.Add(Me.Label72)
        Me.TabPage14.Controls.Add(Me.Label74)
        Me.TabPage14.Controls.Add(Me.Label73)
        Me.TabPage14.Location = New System.Drawing.Point(4, 25)
        Me.TabPage14.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage14.Size = New System.Drawing.Size(700, 386)
        Me.TabPage14.TabIndex = 0
        Me.TabPage14.Text = "District Representation"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'txtCapWizStateHouseRep
        '
        Me.txtCapWizStateHouseRep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCapWizStateHouseRep.Location = New System.Drawing.Point(200, 246)
        Me.txtCapWizStateHouseRep.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCapWizStateHouseRep.Name = "txtCapWizStateHouseRep"
        Me.txtCapWizStateHouseRep.ReadOnly = True
        Me.txtCapWizStateHouseRep.Size = New System.Drawing.Size(485, 22)
        Me.txtCapWizStateHouseRep.TabIndex = 19
        '
        'txtCapWizStateSenator
        '
        Me.txtCapWizStateSenator.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCapWizStateSenator.Location = New System.Drawing.Point(200, 214)
        Me.txtCapWizStateSenator.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCapWizStateSenator.Name = "txtCapWizStateSenator"
        Me.txtCapWizStateSenator.ReadOnly = True
        Me.txtCapWizStateSenator.Size = New System.Drawing.Size(485, 22)
        Me.txtCapWizStateSenator.TabIndex = 17
        '
        'txtCapWizUSHouse
        '
        Me.txtCapWizUSHouse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCapWizUSHouse.Location = New System.Drawing.Point(200, 182)
        Me.txtCapWizUSHouse.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCapWizUSHouse.Name = "txtCapWizUSHouse"
        Me.txtCapWizUSHouse.ReadOnly = True
        Me.txtCapWizUSHouse.Size = New System.Drawing.Size(485, 22)
        Me.txtCapWizUSHouse.TabIndex = 15
        '
        'txtCapWizUSSenator2
        '
        Me.txtCapWizUSSenator2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCapWizUSSenator2.Location = New System.Drawing.Point(200, 150)
        Me.txtCapWizUSSenator2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCapWizUSSenator2.Name = "txtCapWizUSSenator2"
        Me.txtCapWizUSSenator2.ReadOnly = True
        Me.txtCapWizUSSenator2.Size = New System.Drawing.Size(485, 22)
        Me.txtCapWizUSSenator2.TabIndex = 13
        '
        'txtCapWizUSSenator1
        '
        Me.txtCapWizUSSenator1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCapWizUSSenator1.Location = New System.Drawing.Point(200, 118)
        Me.txtCapWizUSSenator1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCapWizUSSenator1.Name = "txtCapWizUSSenator1"
        Me.txtCapWizUSSenator1.ReadOnly = True
        Me.txtCapWizUSSenator1.Size = New System.Drawing.Size(485, 22)
        Me.txtCapWizUSSenator1.TabIndex = 11
        '
        'txtCapWizFederalDistrict
        '
        Me.txtCapWizFederalDistrict.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCapWizFederalDistrict.Location = New System.Drawing.Point(200, 18)
        Me.txtCapWizFederalDistrict.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCapWizFederalDistrict.Name = "txtCapWizFederalDistrict"
        Me.txtCapWizFederalDistrict.ReadOnly = True
        Me.txtCapWizFederalDistrict.Size = New System.Drawing.Size(101, 22)
        Me.txtCapWizFederalDistrict.TabIndex = 5
        '
        'txtCapWizStateDistrictLower
        '
        Me.txtCapWizStateDistrictLower.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCapWizStateDistrictLower.Location = New System.Drawing.Point(200, 82)
        Me.txtCapWizStateDistrictLower.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCapWizStateDistrictLower.Name = "txtCapWizStateDistrictLower"
        Me.txtCapWizStateDistrictLower.ReadOnly = True
        Me.txtCapWizStateDistrictLower.Size = New System.Drawing.Size(101, 22)
        Me.txtCapWizStateDistrictLower.TabIndex = 9
        '
        'txtCapWizStateDistrictUpper
        '
        Me.txtCapWizStateDistrictUpper.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCapWizStateDistrictUpper.Location = New System.Drawing.Point(200, 50)
        Me.txtCapWizStateDistrictUpper.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCapWizStateDistrictUpper.Name = "txtCapWizStateDistrictUpper"
        Me.txtCapWizStateDistrictUpper.ReadOnly = True
        Me.txtCapWizStateDistrictUpper.Size = New System.Drawing.Size(101, 22)
        Me.txtCapWizStateDistrictUpper.TabIndex = 7
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(8, 249)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(132, 17)
        Me.Label79.TabIndex = 18
        Me.Label79.Text = "State House Rep 1:"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(8, 217)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(99, 17)
        Me.Label80.TabIndex = 16
        Me.Label80.Text = "State Senator:"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(8, 185)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(106, 17)
        Me.Label77.TabIndex = 14
        Me.Label77.Text = "US House Rep:"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(8, 153)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(97, 17)
        Me.Label76.TabIndex = 12
        Me.Label76.Text = "US Senator 2:"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(8, 121)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(97, 17)
        Me.Label75.TabIndex = 10
        Me.Label75.Text = "US Senator 1:"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(9, 22)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(107, 17)
        Me.Label72.TabIndex = 4
        Me.Label72.Text = "Federal District:"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(9, 86)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(134, 17)
        Me.Label74.TabIndex = 8
        Me.Label74.Text = "State District Lower:"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(9, 54)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(135, 17)
        Me.Label73.TabIndex = 6
        Me.Label73.Text = "State District Upper:"
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.dgCapWizActions)
        Me.TabPage15.Location = New System.Drawing.Point(4, 25)
        Me.TabPage15.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage15.Size = New System.Drawing.Size(700, 386)
        Me.TabPage15.TabIndex = 1
        Me.TabPage15.Text = "Activity"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'dgCapWizActions
        '
        Me.dgCapWizActions.Columns.Add(Me.colID)
        Me.dgCapWizActions.Columns.Add(Me.colProfileID)
        Me.dgCapWizActions.Columns.Add(Me.colcapwiz_id)
        Me.dgCapWizActions.Columns.Add(Me.colaction_date)
        Me.dgCapWizActions.Columns.Add(Me.colrecipient_full)
        Me.dgCapWizActions.Columns.Add(Me.colalert)
        Me.dgCapWizActions.Columns.Add(Me.colsubject)
        Me.dgCapWizActions.Columns.Add(Me.colintended_delivery_method)
        Me.dgCapWizActions.Columns.Add(Me.colactual_delivery_method)
        Me.dgCapWizActions.Columns.Add(Me.coldelivery_status)
        Me.dgCapWizActions.Columns.Add(Me.colalert_id)
        Me.dgCapWizActions.Columns.Add(Me.colmessage_id)
        Me.dgCapWizActions.DataMember = "CapWiz_ProfileActions"
        Me.dgCapWizActions.DataRowTemplate = Me.dataRowTemplate16
        Me.dgCapWizActions.DataSource = Me.DsCapWizProfileActions1
        Me.dgCapWizActions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgCapWizActions.FixedHeaderRows.Add(Me.GroupByRow21)
        Me.dgCapWizActions.FixedHeaderRows.Add(Me.ColumnManagerRow19)
        Me.dgCapWizActions.Location = New System.Drawing.Point(3, 4)
        Me.dgCapWizActions.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgCapWizActions.Name = "dgCapWizActions"
        Me.dgCapWizActions.Size = New System.Drawing.Size(694, 378)
        Me.dgCapWizActions.TabIndex = 0
        '
        'colID
        '
        Me.colID.Title = "ID"
        Me.colID.Visible = False
        Me.colID.VisibleIndex = 7
        '
        'colProfileID
        '
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.Visible = False
        Me.colProfileID.VisibleIndex = 8
        '
        'colcapwiz_id
        '
        Me.colcapwiz_id.Title = "capwiz_id"
        Me.colcapwiz_id.Visible = False
        Me.colcapwiz_id.VisibleIndex = 9
        '
        'colaction_date
        '
        Me.colaction_date.FormatSpecifier = "d"
        Me.colaction_date.Title = "action_date"
        Me.colaction_date.VisibleIndex = 0
        '
        'colrecipient_full
        '
        Me.colrecipient_full.Title = "recipient_full"
        Me.colrecipient_full.VisibleIndex = 1
        Me.colrecipient_full.Width = 271
        '
        'colalert
        '
        Me.colalert.Title = "alert"
        Me.colalert.VisibleIndex = 2
        Me.colalert.Width = 242
        '
        'colsubject
        '
        Me.colsubject.VisibleIndex = 11
        '
        'colintended_delivery_method
        '
        Me.colintended_delivery_method.Title = "intended_delivery_method"
        Me.colintended_delivery_method.VisibleIndex = 3
        Me.colintended_delivery_method.Width = 217
        '
        'colactual_delivery_method
        '
        Me.colactual_delivery_method.Title = "actual_delivery_method"
        Me.colactual_delivery_method.VisibleIndex = 4
        Me.colactual_delivery_method.Width = 245
        '
        'coldelivery_status
        '
        Me.coldelivery_status.Title = "delivery_status"
        Me.coldelivery_status.VisibleIndex = 5
        Me.coldelivery_status.Width = 201
        '
        'colalert_id
        '
        Me.colalert_id.Title = "alert_id"
        Me.colalert_id.VisibleIndex = 10
        '
        'colmessage_id
        '
        Me.colmessage_id.Title = "message_id"
        Me.colmessage_id.VisibleIndex = 6
        '
        'dataRowTemplate16
        '
        Me.dataRowTemplate16.Cells.Add(Me.celldataRowTemplate16ID)
        Me.dataRowTemplate16.Cells.Add(Me.celldataRowTemplate16ProfileID)
        Me.dataRowTemplate16.Cells.Add(Me.celldataRowTemplate16capwiz_id)
        Me.dataRowTemplate16.Cells.Add(Me.celldataRowTemplate16action_date)
        Me.dataRowTemplate16.Cells.Add(Me.celldataRowTemplate16recipient_full)
        Me.dataRowTemplate16.Cells.Add(Me.celldataRowTemplate16alert)
        Me.dataRowTemplate16.Cells.Add(Me.celldataRowTemplate16subject)
        Me.dataRowTemplate16.Cells.Add(Me.celldataRowTemplate16intended_delivery_method)
        Me.dataRowTemplate16.Cells.Add(Me.celldataRowTemplate16actual_delivery_method)
        Me.dataRowTemplate16.Cells.Add(Me.celldataRowTemplate16delivery_status)
        Me.dataRowTemplate16.Cells.Add(Me.celldataRowTemplate16alert_id)
        Me.dataRowTemplate16.Cells.Add(Me.celldataRowTemplate16message_id)
        '
        'celldataRowTemplate16ID
        '
        '
        'celldataRowTemplate16ProfileID
        '
        '
        'celldataRowTemplate16capwiz_id
        '
        '
        'celldataRowTemplate16action_date
        '
        '
        'celldataRowTemplate16recipient_full
        '
        '
        'celldataRowTemplate16alert
        '
        '
        'celldataRowTemplate16subject
        '
        '
        'celldataRowTemplate16intended_delivery_method
        '
        '
        'celldataRowTemplate16actual_delivery_method
        '
        '
        'celldataRowTemplate16delivery_status
        '
        '
        'celldataRowTemplate16alert_id
        '
        '
        'celldataRowTemplate16message_id
        '
        '
        'GroupByRow21
        '
        Me.GroupByRow21.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow19
        '
        Me.ColumnManagerRow19.Cells.Add(Me.cellColumnManagerRow19ID)
        Me.ColumnManagerRow19.Cells.Add(Me.cellColumnManagerRow19ProfileID)
        Me.ColumnManagerRow19.Cells.Add(Me.cellColumnManagerRow19capwiz_id)
        Me.ColumnManagerRow19.Cells.Add(Me.cellColumnManagerRow19action_date)
        Me.ColumnManagerRow19.Cells.Add(Me.cellColumnManagerRow19recipient_full)
        Me.ColumnManagerRow19.Cells.Add(Me.cellColumnManagerRow19alert)
        Me.ColumnManagerRow19.Cells.Add(Me.cellColumnManagerRow19subject)
        Me.ColumnManagerRow19.Cells.Add(Me.cellColumnManagerRow19intended_delivery_method)
        Me.ColumnManagerRow19.Cells.Add(Me.cellColumnManagerRow19actual_delivery_method)
        Me.ColumnManagerRow19.Cells.Add(Me.cellColumnManagerRow19delivery_status)
        Me.ColumnManagerRow19.Cells.Add(Me.cellColumnManagerRow19alert_id)
        Me.ColumnManagerRow19.Cells.Add(Me.cellColumnManagerRow19message_id)
        '
        'cellColumnManagerRow19ID
        '
        '
        'cellColumnManagerRow19ProfileID
        '
        '
        'cellColumnManagerRow19capwiz_id
        '
        '
        'cellColumnManagerRow19action_date
        '
        '
        'cellColumnManagerRow19recipient_full
        '
        '
        'cellColumnManagerRow19alert
        '
        '
        'cellColumnManagerRow19subject
        '
        '
        'cellColumnManagerRow19intended_delivery_method
        '
        '
        'cellColumnManagerRow19actual_delivery_method
        '
        '
        'cellColumnManagerRow19delivery_status
        '
        '
        'cellColumnManagerRow19alert_id
        '
        '
        'cellColumnManagerRow19message_id
        '
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.dgCapWizMessages)
        Me.TabPage16.Location = New System.Drawing.Point(4, 25)
        Me.TabPage16.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Size = New System.Drawing.Size(700, 386)
        Me.TabPage16.TabIndex = 2
        Me.TabPage16.Text = "Messages"
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'dgCapWizMessages
        '
        Me.dgCapWizMessages.Columns.Add(Me.colID1)
        Me.dgCapWizMessages.Columns.Add(Me.colProfileID1)
        Me.dgCapWizMessages.Columns.Add(Me.coldate_sent)
        Me.dgCapWizMessages.Columns.Add(Me.colsubject1)
        Me.dgCapWizMessages.Columns.Add(Me.coldelivery_status1)
        Me.dgCapWizMessages.Columns.Add(Me.colmessage_id1)
        Me.dgCapWizMessages.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dgCapWizMessages.DataMember = "CapWiz_ProfileMessages"
        Me.dgCapWizMessages.DataRowTemplate = Me.DataRow4
        Me.dgCapWizMessages.DataSource = Me.DsCapWizProfileMessages1
        Me.dgCapWizMessages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgCapWizMessages.FixedHeaderRows.Add(Me.GroupByRow22)
        Me.dgCapWizMessages.FixedHeaderRows.Add(Me.ColumnManagerRow20)
        Me.dgCapWizMessages.Location = New System.Drawing.Point(0, 0)
        Me.dgCapWizMessages.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgCapWizMessages.Name = "dgCapWizMessages"
        Me.dgCapWizMessages.Size = New System.Drawing.Size(700, 386)
        Me.dgCapWizMessages.TabIndex = 1
        '
        'colID1
        '
        Me.colID1.Title = "ID"
        Me.colID1.Visible = False
        Me.colID1.VisibleIndex = 4
        '
        'colProfileID1
        '
        Me.colProfileID1.Title = "ProfileID"
        Me.colProfileID1.Visible = False
        Me.colProfileID1.VisibleIndex = 5
        '
        'coldate_sent
        '
        Me.coldate_sent.FormatSpecifier = "d"
        Me.coldate_sent.Title = "date_sent"
        Me.coldate_sent.VisibleIndex = 0
        '
        'colsubject1
        '
        Me.colsubject1.Title = "subject"
        Me.colsubject1.VisibleIndex = 1
        Me.colsubject1.Width = 236
        '
        'coldelivery_status1
        '
        Me.coldelivery_status1.Title = "delivery_status"
        Me.coldelivery_status1.VisibleIndex = 2
        Me.coldelivery_status1.Width = 226
        '
        'colmessage_id1
        '
        Me.colmessage_id1.Title = "message_id"
        Me.colmessage_id1.VisibleIndex = 3
        Me.colmessage_id1.Width = 144
        '
        'DataRow4
        '
        Me.DataRow4.Cells.Add(Me.cellDataRow4ID)
        Me.DataRow4.Cells.Add(Me.cellDataRow4ProfileID)
        Me.DataRow4.Cells.Add(Me.cellDataRow4date_sent)
        Me.DataRow4.Cells.Add(Me.cellDataRow4subject)
        Me.DataRow4.Cells.Add(Me.cellDataRow4delivery_status)
        Me.DataRow4.Cells.Add(Me.cellDataRow4message_id)
        '
        'cellDataRow4ID
        '
        '
        'cellDataRow4ProfileID
        '
        '
        'cellDataRow4date_sent
        '
        '
        'cellDataRow4subject
        '
        '
        'cellDataRow4delivery_status
        '
        '
        'cellDataRow4message_id
        '
        '
        'GroupByRow22
        '
        Me.GroupByRow22.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow20
        '
        Me.ColumnManagerRow20.Cells.Add(Me.cellColumnManagerRow20ID)
        Me.ColumnManagerRow20.Cells.Add(Me.cellColumnManagerRow20ProfileID)
        Me.ColumnManagerRow20.Cells.Add(Me.cellColumnManagerRow20date_sent)
        Me.ColumnManagerRow20.Cells.Add(Me.cellColumnManagerRow20subject)
        Me.ColumnManagerRow20.Cells.Add(Me.cellColumnManagerRow20delivery_status)
        Me.ColumnManagerRow20.Cells.Add(Me.cellColumnManagerRow20message_id)
        '
        'cellColumnManagerRow20ID
        '
        '
        'cellColumnManagerRow20ProfileID
        '
        '
        'cellColumnManagerRow20date_sent
        '
        '
        'cellColumnManagerRow20subject
        '
        '
        'cellColumnManagerRow20delivery_status
        '
        '
        'cellColumnManagerRow20message_id
        '
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(12, 42)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(186, 17)
        Me.Label71.TabIndex = 14
        Me.Label71.Text = "CapWiz Subscription Status:"
        '
        'txtCapWizID
        '
        Me.txtCapWizID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCapWizID.Location = New System.Drawing.Point(215, 5)
        Me.txtCapWizID.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCapWizID.Name = "txtCapWizID"
        Me.txtCapWizID.ReadOnly = True
        Me.txtCapWizID.Size = New System.Drawing.Size(101, 22)
        Me.txtCapWizID.TabIndex = 13
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(12, 10)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(77, 17)
        Me.Label70.TabIndex = 12
        Me.Label70.Text = "CapWiz ID:"
        '
        'txtCapWizStateHouseRep2
        '
        Me.txtCapWizStateHouseRep2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCapWizStateHouseRep2.Location = New System.Drawing.Point(200, 276)
        Me.txtCapWizStateHouseRep2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCapWizStateHouseRep2.Name = "txtCapWizStateHouseRep2"
        Me.txtCapWizStateHouseRep2.ReadOnly = True
        Me.txtCapWizStateHouseRep2.Size = New System.Drawing.Size(485, 22)
        Me.txtCapWizStateHouseRep2.TabIndex = 21
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 279)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(132, 17)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "State House Rep 2:"
        '
        'frmProfilesMainCapWiz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(731, 500)
        Me.Controls.Add(Me.lnkCapWizAdmin)
        Me.Controls.Add(Me.txtCapWizSubscriptionStatus)
        Me.Controls.Add(Me.TabControl6)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.txtCapWizID)
        Me.Controls.Add(Me.Label70)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmProfilesMainCapWiz"
        Me.Text = "frmProfilesMainCapWiz"
        CType(Me.DsCapWizProfileMessages1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsCapWizProfileActions1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl6.ResumeLayout(False)
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        Me.TabPage15.ResumeLayout(False)
        CType(Me.dgCapWizActions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage16.ResumeLayout(False)
        CType(Me.dgCapWizMessages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataRow4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lnkCapWizAdmin As System.Windows.Forms.LinkLabel
    Friend WithEvents DsCapWizProfileMessages1 As Belbenix.dsCapWizProfileMessages
    Friend WithEvents txtCapWizSubscriptionStatus As System.Windows.Forms.TextBox
    Friend WithEvents DsCapWizProfileActions1 As Belbenix.dsCapWizProfileActions
    Friend WithEvents TabControl6 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents txtCapWizStateHouseRep As System.Windows.Forms.TextBox
    Friend WithEvents txtCapWizStateSenator As System.Windows.Forms.TextBox
    Friend WithEvents txtCapWizUSHouse As System.Windows.Forms.TextBox
    Friend WithEvents txtCapWizUSSenator2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCapWizUSSenator1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCapWizFederalDistrict As System.Windows.Forms.TextBox
    Friend WithEvents txtCapWizStateDistrictLower As System.Windows.Forms.TextBox
    Friend WithEvents txtCapWizStateDistrictUpper As System.Windows.Forms.TextBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents TabPage15 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage16 As System.Windows.Forms.TabPage
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents txtCapWizID As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents txtCapWizStateHouseRep2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    'Grid Controls
    Private WithEvents dgCapWizActions As Xceed.Grid.GridControl
    Private WithEvents colID As Xceed.Grid.DataBoundColumn
    Private WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Private WithEvents colcapwiz_id As Xceed.Grid.DataBoundColumn
    Private WithEvents colaction_date As Xceed.Grid.DataBoundColumn
    Private WithEvents colrecipient_full As Xceed.Grid.DataBoundColumn
    Private WithEvents colalert As Xceed.Grid.DataBoundColumn
    Private WithEvents colsubject As Xceed.Grid.DataBoundColumn
    Private WithEvents colintended_delivery_method As Xceed.Grid.DataBoundColumn
    Private WithEvents colactual_delivery_method As Xceed.Grid.DataBoundColumn
    Private WithEvents coldelivery_status As Xceed.Grid.DataBoundColumn
    Private WithEvents colalert_id As Xceed.Grid.DataBoundColumn
    Private WithEvents colmessage_id As Xceed.Grid.DataBoundColumn
    Private WithEvents dataRowTemplate16 As Xceed.Grid.DataRow
    Private WithEvents celldataRowTemplate16ID As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate16ProfileID As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate16capwiz_id As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate16action_date As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate16recipient_full As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate16alert As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate16subject As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate16intended_delivery_method As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate16actual_delivery_method As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate16delivery_status As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate16alert_id As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate16message_id As Xceed.Grid.DataCell
    Private WithEvents GroupByRow21 As Xceed.Grid.GroupByRow
    Private WithEvents ColumnManagerRow19 As Xceed.Grid.ColumnManagerRow
    Private WithEvents cellColumnManagerRow19ID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow19ProfileID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow19capwiz_id As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow19action_date As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow19recipient_full As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow19alert As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow19subject As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow19intended_delivery_method As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow19actual_delivery_method As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow19delivery_status As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow19alert_id As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow19message_id As Xceed.Grid.ColumnManagerCell
    Private WithEvents dgCapWizMessages As Xceed.Grid.GridControl
    Private WithEvents colID1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colProfileID1 As Xceed.Grid.DataBoundColumn
    Private WithEvents coldate_sent As Xceed.Grid.DataBoundColumn
    Private WithEvents colsubject1 As Xceed.Grid.DataBoundColumn
    Private WithEvents coldelivery_status1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colmessage_id1 As Xceed.Grid.DataBoundColumn
    Private WithEvents DataRow4 As Xceed.Grid.DataRow
    Private WithEvents cellDataRow4ID As Xceed.Grid.DataCell
    Private WithEvents cellDataRow4ProfileID As Xceed.Grid.DataCell
    Private WithEvents cellDataRow4date_sent As Xceed.Grid.DataCell
    Private WithEvents cellDataRow4subject As Xceed.Grid.DataCell
    Private WithEvents cellDataRow4delivery_status As Xceed.Grid.DataCell
    Private WithEvents cellDataRow4message_id As Xceed.Grid.DataCell
    Private WithEvents GroupByRow22 As Xceed.Grid.GroupByRow
    Private WithEvents ColumnManagerRow20 As Xceed.Grid.ColumnManagerRow
    Private WithEvents cellColumnManagerRow20ID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow20ProfileID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow20date_sent As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow20subject As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow20delivery_status As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow20message_id As Xceed.Grid.ColumnManagerCell
End Class
