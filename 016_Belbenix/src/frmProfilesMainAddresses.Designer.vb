<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProfilesMainAddresses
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProfilesMainAddresses))
        Me.dgAddresses = New Xceed.Grid.GridControl()
        Me.colID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colAddress1 = New Xceed.Grid.DataBoundColumn()
        Me.colAddress2 = New Xceed.Grid.DataBoundColumn()
        Me.colCity = New Xceed.Grid.DataBoundColumn()
        Me.colState = New Xceed.Grid.DataBoundColumn()
        Me.colZip = New Xceed.Grid.DataBoundColumn()
        Me.colZipExt = New Xceed.Grid.DataBoundColumn()
        Me.colCounty = New Xceed.Grid.DataBoundColumn()
        Me.colCountry = New Xceed.Grid.DataBoundColumn()
        Me.colAddressTypeID = New Xceed.Grid.DataBoundColumn()
        Me.colAddressType = New Xceed.Grid.DataBoundColumn()
        Me.colProfileDefault = New Xceed.Grid.DataBoundColumn()
        Me.colStartDate = New Xceed.Grid.DataBoundColumn()
        Me.colEndDate = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.mnuProfileAddress = New System.Windows.Forms.ContextMenu()
        Me.MenuItem32 = New System.Windows.Forms.MenuItem()
        Me.MenuItem34 = New System.Windows.Forms.MenuItem()
        Me.MenuItem35 = New System.Windows.Forms.MenuItem()
        Me.MenuItem33 = New System.Windows.Forms.MenuItem()
        Me.DataRow2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate7ID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate7ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate7Address1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate7Address2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate7City = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate7State = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate7Zip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate7ZipExt = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate7County = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate7Country = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate7AddressTypeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate7AddressType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate7ProfileDefault = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate7StartDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate7EndDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate7Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate7DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate7DateChanged = New Xceed.Grid.DataCell()
        Me.DsProfileAddress1 = New Belbenix.dsProfileAddress()
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow9ID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow9ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow9Address1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow9Address2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow9City = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow9State = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow9Zip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow9ZipExt = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow9County = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow9Country = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow9AddressTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow9AddressType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow9ProfileDefault = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow9StartDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow9EndDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow9Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow9DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow9DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.daProfileAddress = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand10 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlInsertCommand6 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand6 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand10 = New System.Data.SqlClient.SqlCommand()
        Me.daInheritProfile = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand26 = New System.Data.SqlClient.SqlCommand()
        Me.daAddressType = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand33 = New System.Data.SqlClient.SqlCommand()
        Me.DsInheritProfile1 = New Belbenix.dsInheritProfile()
        Me.grpAddressInheritence = New System.Windows.Forms.GroupBox()
        Me.cmdSaveInheritChanges = New System.Windows.Forms.Button()
        Me.ddInheritAddress = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cmdExcelAddresses = New System.Windows.Forms.Button()
        Me.DsInheritProfile2 = New Belbenix.dsInheritProfile()
        Me.DsAddressType1 = New Belbenix.dsAddressType()
        Me.lblAddressesTitle = New System.Windows.Forms.Label()
        CType(Me.dgAddresses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsProfileAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsInheritProfile1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAddressInheritence.SuspendLayout()
        CType(Me.DsInheritProfile2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsAddressType1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgAddresses
        '
        Me.dgAddresses.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.dgAddresses.Columns.Add(Me.colID)
        Me.dgAddresses.Columns.Add(Me.colProfileID)
        Me.dgAddresses.Columns.Add(Me.colAddress1)
        Me.dgAddresses.Columns.Add(Me.colAddress2)
        Me.dgAddresses.Columns.Add(Me.colCity)
        Me.dgAddresses.Columns.Add(Me.colState)
        Me.dgAddresses.Columns.Add(Me.colZip)
        Me.dgAddresses.Columns.Add(Me.colZipExt)
        Me.dgAddresses.Columns.Add(Me.colCounty)
        Me.dgAddresses.Columns.Add(Me.colCountry)
        Me.dgAddresses.Columns.Add(Me.colAddressTypeID)
        Me.dgAddresses.Columns.Add(Me.colAddressType)
        Me.dgAddresses.Columns.Add(Me.colProfileDefault)
        Me.dgAddresses.Columns.Add(Me.colStartDate)
        Me.dgAddresses.Columns.Add(Me.colEndDate)
        Me.dgAddresses.Columns.Add(Me.colDescr)
        Me.dgAddresses.Columns.Add(Me.colDateCreated)
        Me.dgAddresses.Columns.Add(Me.colDateChanged)
        Me.dgAddresses.ContextMenu = Me.mnuProfileAddress
        Me.dgAddresses.DataMember = "ProfileAddress"
        Me.dgAddresses.DataRowTemplate = Me.DataRow2
        Me.dgAddresses.DataSource = Me.DsProfileAddress1
        Me.dgAddresses.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.dgAddresses.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.dgAddresses.Location = New System.Drawing.Point(2, 32)
        Me.dgAddresses.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.dgAddresses.Name = "dgAddresses"
        Me.dgAddresses.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgAddresses.Size = New System.Drawing.Size(579, 330)
        Me.dgAddresses.TabIndex = 35
        '
        'colID
        '
        Me.colID.Title = "ID"
        Me.colID.Visible = False
        Me.colID.VisibleIndex = 17
        Me.colID.Initialize("ID")
        '
        'colProfileID
        '
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.Visible = False
        Me.colProfileID.VisibleIndex = 16
        Me.colProfileID.Initialize("ProfileID")
        '
        'colAddress1
        '
        Me.colAddress1.Title = "Address1"
        Me.colAddress1.VisibleIndex = 2
        Me.colAddress1.Width = 199
        Me.colAddress1.Initialize("Address1")
        '
        'colAddress2
        '
        Me.colAddress2.Title = "Address2"
        Me.colAddress2.VisibleIndex = 3
        Me.colAddress2.Width = 205
        Me.colAddress2.Initialize("Address2")
        '
        'colCity
        '
        Me.colCity.Title = "City"
        Me.colCity.VisibleIndex = 4
        Me.colCity.Width = 165
        Me.colCity.Initialize("City")
        '
        'colState
        '
        Me.colState.Title = "State/Prov"
        Me.colState.VisibleIndex = 5
        Me.colState.Initialize("State")
        '
        'colZip
        '
        Me.colZip.Title = "Zip/Postal Code"
        Me.colZip.VisibleIndex = 6
        Me.colZip.Initialize("Zip")
        '
        'colZipExt
        '
        Me.colZipExt.Title = "Zip Ext"
        Me.colZipExt.VisibleIndex = 7
        Me.colZipExt.Initialize("ZipExt")
        '
        'colCounty
        '
        Me.colCounty.Title = "County"
        Me.colCounty.VisibleIndex = 8
        Me.colCounty.Initialize("County")
        '
        'colCountry
        '
        Me.colCountry.Title = "Country"
        Me.colCountry.VisibleIndex = 9
        Me.colCountry.Initialize("Country")
        '
        'colAddressTypeID
        '
        Me.colAddressTypeID.BackColor = System.Drawing.SystemColors.Info
        Me.colAddressTypeID.Title = "Address Type ID"
        Me.colAddressTypeID.VisibleIndex = 1
        Me.colAddressTypeID.Width = 134
        Me.colAddressTypeID.Initialize("AddressTypeID")
        '
        'colAddressType
        '
        Me.colAddressType.BackColor = System.Drawing.SystemColors.Control
        Me.colAddressType.ReadOnly = True
        Me.colAddressType.Title = "Address Type"
        Me.colAddressType.VisibleIndex = 0
        Me.colAddressType.Width = 147
        Me.colAddressType.Initialize("AddressType")
        '
        'colProfileDefault
        '
        Me.colProfileDefault.Title = "ProfileDefault"
        Me.colProfileDefault.Visible = False
        Me.colProfileDefault.VisibleIndex = 10
        Me.colProfileDefault.Initialize("ProfileDefault")
        '
        'colStartDate
        '
        Me.colStartDate.Title = "StartDate"
        Me.colStartDate.Visible = False
        Me.colStartDate.VisibleIndex = 11
        Me.colStartDate.Initialize("StartDate")
        '
        'colEndDate
        '
        Me.colEndDate.Title = "EndDate"
        Me.colEndDate.Visible = False
        Me.colEndDate.VisibleIndex = 12
        Me.colEndDate.Initialize("EndDate")
        '
        'colDescr
        '
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 13
        Me.colDescr.Width = 301
        Me.colDescr.Initialize("Descr")
        '
        'colDateCreated
        '
        Me.colDateCreated.Title = "DateCreated"
        Me.colDateCreated.Visible = False
        Me.colDateCreated.VisibleIndex = 14
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.Title = "DateChanged"
        Me.colDateChanged.Visible = False
        Me.colDateChanged.VisibleIndex = 15
        Me.colDateChanged.Initialize("DateChanged")
        '
        'mnuProfileAddress
        '
        Me.mnuProfileAddress.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem32, Me.MenuItem34, Me.MenuItem35, Me.MenuItem33})
        '
        'MenuItem32
        '
        Me.MenuItem32.Index = 0
        Me.MenuItem32.Text = "New Address"
        '
        'MenuItem34
        '
        Me.MenuItem34.Index = 1
        Me.MenuItem34.Text = "Delete Address"
        '
        'MenuItem35
        '
        Me.MenuItem35.Index = 2
        Me.MenuItem35.Text = "-"
        '
        'MenuItem33
        '
        Me.MenuItem33.Index = 3
        Me.MenuItem33.Text = "Save Changes"
        '
        'DataRow2
        '
        Me.DataRow2.Cells.Add(Me.celldataRowTemplate7ID)
        Me.DataRow2.Cells.Add(Me.celldataRowTemplate7ProfileID)
        Me.DataRow2.Cells.Add(Me.celldataRowTemplate7Address1)
        Me.DataRow2.Cells.Add(Me.celldataRowTemplate7Address2)
        Me.DataRow2.Cells.Add(Me.celldataRowTemplate7City)
        Me.DataRow2.Cells.Add(Me.celldataRowTemplate7State)
        Me.DataRow2.Cells.Add(Me.celldataRowTemplate7Zip)
        Me.DataRow2.Cells.Add(Me.celldataRowTemplate7ZipExt)
        Me.DataRow2.Cells.Add(Me.celldataRowTemplate7County)
        Me.DataRow2.Cells.Add(Me.celldataRowTemplate7Country)
        Me.DataRow2.Cells.Add(Me.celldataRowTemplate7AddressTypeID)
        Me.DataRow2.Cells.Add(Me.celldataRowTemplate7AddressType)
        Me.DataRow2.Cells.Add(Me.celldataRowTemplate7ProfileDefault)
        Me.DataRow2.Cells.Add(Me.celldataRowTemplate7StartDate)
        Me.DataRow2.Cells.Add(Me.celldataRowTemplate7EndDate)
        Me.DataRow2.Cells.Add(Me.celldataRowTemplate7Descr)
        Me.DataRow2.Cells.Add(Me.celldataRowTemplate7DateCreated)
        Me.DataRow2.Cells.Add(Me.celldataRowTemplate7DateChanged)
        '
        'celldataRowTemplate7ID
        '
        Me.celldataRowTemplate7ID.Initialize("ID")
        '
        'celldataRowTemplate7ProfileID
        '
        Me.celldataRowTemplate7ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate7Address1
        '
        Me.celldataRowTemplate7Address1.Initialize("Address1")
        '
        'celldataRowTemplate7Address2
        '
        Me.celldataRowTemplate7Address2.Initialize("Address2")
        '
        'celldataRowTemplate7City
        '
        Me.celldataRowTemplate7City.Initialize("City")
        '
        'celldataRowTemplate7State
        '
        Me.celldataRowTemplate7State.Initialize("State")
        '
        'celldataRowTemplate7Zip
        '
        Me.celldataRowTemplate7Zip.Initialize("Zip")
        '
        'celldataRowTemplate7ZipExt
        '
        Me.celldataRowTemplate7ZipExt.Initialize("ZipExt")
        '
        'celldataRowTemplate7County
        '
        Me.celldataRowTemplate7County.Initialize("County")
        '
        'celldataRowTemplate7Country
        '
        Me.celldataRowTemplate7Country.Initialize("Country")
        '
        'celldataRowTemplate7AddressTypeID
        '
        Me.celldataRowTemplate7AddressTypeID.Initialize("AddressTypeID")
        '
        'celldataRowTemplate7AddressType
        '
        Me.celldataRowTemplate7AddressType.Initialize("AddressType")
        '
        'celldataRowTemplate7ProfileDefault
        '
        Me.celldataRowTemplate7ProfileDefault.Initialize("ProfileDefault")
        '
        'celldataRowTemplate7StartDate
        '
        Me.celldataRowTemplate7StartDate.Initialize("StartDate")
        '
        'celldataRowTemplate7EndDate
        '
        Me.celldataRowTemplate7EndDate.Initialize("EndDate")
        '
        'celldataRowTemplate7Descr
        '
        Me.celldataRowTemplate7Descr.Initialize("Descr")
        '
        'celldataRowTemplate7DateCreated
        '
        Me.celldataRowTemplate7DateCreated.Initialize("DateCreated")
        '
        'celldataRowTemplate7DateChanged
        '
        Me.celldataRowTemplate7DateChanged.Initialize("DateChanged")
        '
        'DsProfileAddress1
        '
        Me.DsProfileAddress1.DataSetName = "dsProfileAddress"
        Me.DsProfileAddress1.EnforceConstraints = False
        Me.DsProfileAddress1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsProfileAddress1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow2
        '
        Me.GroupByRow2.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow9ID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow9ProfileID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow9Address1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow9Address2)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow9City)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow9State)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow9Zip)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow9ZipExt)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow9County)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow9Country)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow9AddressTypeID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow9AddressType)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow9ProfileDefault)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow9StartDate)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow9EndDate)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow9Descr)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow9DateCreated)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow9DateChanged)
        Me.ColumnManagerRow2.Height = 39
        '
        'cellColumnManagerRow9ID
        '
        Me.cellColumnManagerRow9ID.Initialize("ID")
        '
        'cellColumnManagerRow9ProfileID
        '
        Me.cellColumnManagerRow9ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow9Address1
        '
        Me.cellColumnManagerRow9Address1.Initialize("Address1")
        '
        'cellColumnManagerRow9Address2
        '
        Me.cellColumnManagerRow9Address2.Initialize("Address2")
        '
        'cellColumnManagerRow9City
        '
        Me.cellColumnManagerRow9City.Initialize("City")
        '
        'cellColumnManagerRow9State
        '
        Me.cellColumnManagerRow9State.Initialize("State")
        '
        'cellColumnManagerRow9Zip
        '
        Me.cellColumnManagerRow9Zip.Initialize("Zip")
        '
        'cellColumnManagerRow9ZipExt
        '
        Me.cellColumnManagerRow9ZipExt.Initialize("ZipExt")
        '
        'cellColumnManagerRow9County
        '
        Me.cellColumnManagerRow9County.Initialize("County")
        '
        'cellColumnManagerRow9Country
        '
        Me.cellColumnManagerRow9Country.Initialize("Country")
        '
        'cellColumnManagerRow9AddressTypeID
        '
        Me.cellColumnManagerRow9AddressTypeID.Initialize("AddressTypeID")
        '
        'cellColumnManagerRow9AddressType
        '
        Me.cellColumnManagerRow9AddressType.Initialize("AddressType")
        '
        'cellColumnManagerRow9ProfileDefault
        '
        Me.cellColumnManagerRow9ProfileDefault.Initialize("ProfileDefault")
        '
        'cellColumnManagerRow9StartDate
        '
        Me.cellColumnManagerRow9StartDate.Initialize("StartDate")
        '
        'cellColumnManagerRow9EndDate
        '
        Me.cellColumnManagerRow9EndDate.Initialize("EndDate")
        '
        'cellColumnManagerRow9Descr
        '
        Me.cellColumnManagerRow9Descr.Initialize("Descr")
        '
        'cellColumnManagerRow9DateCreated
        '
        Me.cellColumnManagerRow9DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow9DateChanged
        '
        Me.cellColumnManagerRow9DateChanged.Initialize("DateChanged")
        '
        'daProfileAddress
        '
        Me.daProfileAddress.DeleteCommand = Me.SqlDeleteCommand10
        Me.daProfileAddress.InsertCommand = Me.SqlInsertCommand6
        Me.daProfileAddress.SelectCommand = Me.SqlSelectCommand6
        Me.daProfileAddress.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ProfileAddress", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("Address1", "Address1"), New System.Data.Common.DataColumnMapping("Address2", "Address2"), New System.Data.Common.DataColumnMapping("City", "City"), New System.Data.Common.DataColumnMapping("State", "State"), New System.Data.Common.DataColumnMapping("Zip", "Zip"), New System.Data.Common.DataColumnMapping("ZipExt", "ZipExt"), New System.Data.Common.DataColumnMapping("County", "County"), New System.Data.Common.DataColumnMapping("Country", "Country"), New System.Data.Common.DataColumnMapping("AddressTypeID", "AddressTypeID"), New System.Data.Common.DataColumnMapping("AddressType", "AddressType"), New System.Data.Common.DataColumnMapping("ProfileDefault", "ProfileDefault"), New System.Data.Common.DataColumnMapping("StartDate", "StartDate"), New System.Data.Common.DataColumnMapping("EndDate", "EndDate"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged")})})
        Me.daProfileAddress.UpdateCommand = Me.SqlUpdateCommand10
        '
        'SqlDeleteCommand10
        '
        Me.SqlDeleteCommand10.CommandText = resources.GetString("SqlDeleteCommand10.CommandText")
        Me.SqlDeleteCommand10.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand10.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Address1", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address1", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Address2", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address2", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_AddressType", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AddressType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_AddressTypeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AddressTypeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_City", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "City", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Country", System.Data.SqlDbType.NVarChar, 75, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Country", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_County", System.Data.SqlDbType.NVarChar, 75, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "County", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EndDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ProfileDefault", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileDefault", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ProfileID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_StartDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StartDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_State", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "State", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Zip", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Zip", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ZipExt", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ZipExt", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlConnection1
        '
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlInsertCommand6
        '
        Me.SqlInsertCommand6.CommandText = resources.GetString("SqlInsertCommand6.CommandText")
        Me.SqlInsertCommand6.Connection = Me.SqlConnection1
        Me.SqlInsertCommand6.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 4, "ProfileID"), New System.Data.SqlClient.SqlParameter("@Address1", System.Data.SqlDbType.NVarChar, 150, "Address1"), New System.Data.SqlClient.SqlParameter("@Address2", System.Data.SqlDbType.NVarChar, 150, "Address2"), New System.Data.SqlClient.SqlParameter("@City", System.Data.SqlDbType.NVarChar, 100, "City"), New System.Data.SqlClient.SqlParameter("@State", System.Data.SqlDbType.NVarChar, 50, "State"), New System.Data.SqlClient.SqlParameter("@Zip", System.Data.SqlDbType.NVarChar, 50, "Zip"), New System.Data.SqlClient.SqlParameter("@ZipExt", System.Data.SqlDbType.NVarChar, 10, "ZipExt"), New System.Data.SqlClient.SqlParameter("@County", System.Data.SqlDbType.NVarChar, 75, "County"), New System.Data.SqlClient.SqlParameter("@Country", System.Data.SqlDbType.NVarChar, 75, "Country"), New System.Data.SqlClient.SqlParameter("@AddressTypeID", System.Data.SqlDbType.Int, 4, "AddressTypeID"), New System.Data.SqlClient.SqlParameter("@AddressType", System.Data.SqlDbType.NVarChar, 100, "AddressType"), New System.Data.SqlClient.SqlParameter("@ProfileDefault", System.Data.SqlDbType.Bit, 1, "ProfileDefault"), New System.Data.SqlClient.SqlParameter("@StartDate", System.Data.SqlDbType.DateTime, 8, "StartDate"), New System.Data.SqlClient.SqlParameter("@EndDate", System.Data.SqlDbType.DateTime, 8, "EndDate"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged")})
        '
        'SqlSelectCommand6
        '
        Me.SqlSelectCommand6.CommandText = "SELECT ID, ProfileID, Address1, Address2, City, State, Zip, ZipExt, County, Coun" & _
    "try, AddressTypeID, AddressType, ProfileDefault, StartDate, EndDate, Descr, Date" & _
    "Created, DateChanged FROM ProfileAddress"
        Me.SqlSelectCommand6.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand10
        '
        Me.SqlUpdateCommand10.CommandText = resources.GetString("SqlUpdateCommand10.CommandText")
        Me.SqlUpdateCommand10.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand10.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 4, "ProfileID"), New System.Data.SqlClient.SqlParameter("@Address1", System.Data.SqlDbType.NVarChar, 150, "Address1"), New System.Data.SqlClient.SqlParameter("@Address2", System.Data.SqlDbType.NVarChar, 150, "Address2"), New System.Data.SqlClient.SqlParameter("@City", System.Data.SqlDbType.NVarChar, 100, "City"), New System.Data.SqlClient.SqlParameter("@State", System.Data.SqlDbType.NVarChar, 50, "State"), New System.Data.SqlClient.SqlParameter("@Zip", System.Data.SqlDbType.NVarChar, 50, "Zip"), New System.Data.SqlClient.SqlParameter("@ZipExt", System.Data.SqlDbType.NVarChar, 10, "ZipExt"), New System.Data.SqlClient.SqlParameter("@County", System.Data.SqlDbType.NVarChar, 75, "County"), New System.Data.SqlClient.SqlParameter("@Country", System.Data.SqlDbType.NVarChar, 75, "Country"), New System.Data.SqlClient.SqlParameter("@AddressTypeID", System.Data.SqlDbType.Int, 4, "AddressTypeID"), New System.Data.SqlClient.SqlParameter("@AddressType", System.Data.SqlDbType.NVarChar, 100, "AddressType"), New System.Data.SqlClient.SqlParameter("@ProfileDefault", System.Data.SqlDbType.Bit, 1, "ProfileDefault"), New System.Data.SqlClient.SqlParameter("@StartDate", System.Data.SqlDbType.DateTime, 8, "StartDate"), New System.Data.SqlClient.SqlParameter("@EndDate", System.Data.SqlDbType.DateTime, 8, "EndDate"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Address1", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address1", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Address2", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Address2", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_AddressType", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AddressType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_AddressTypeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AddressTypeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_City", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "City", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Country", System.Data.SqlDbType.NVarChar, 75, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Country", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_County", System.Data.SqlDbType.NVarChar, 75, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "County", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EndDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ProfileDefault", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileDefault", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ProfileID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_StartDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StartDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_State", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "State", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Zip", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Zip", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ZipExt", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ZipExt", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, "ID")})
        '
        'daInheritProfile
        '
        Me.daInheritProfile.SelectCommand = Me.SqlSelectCommand26
        Me.daInheritProfile.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Profile", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ProfileId", "ProfileId"), New System.Data.Common.DataColumnMapping("ASF", "ASF")})})
        '
        'SqlSelectCommand26
        '
        Me.SqlSelectCommand26.CommandText = "SELECT ProfileId, ASF FROM Profile"
        Me.SqlSelectCommand26.Connection = Me.SqlConnection1
        '
        'daAddressType
        '
        Me.daAddressType.SelectCommand = Me.SqlSelectCommand33
        Me.daAddressType.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "AddressType", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AddressType", "AddressType"), New System.Data.Common.DataColumnMapping("AddressTypeID", "AddressTypeID")})})
        '
        'SqlSelectCommand33
        '
        Me.SqlSelectCommand33.CommandText = "SELECT AddressType, AddressTypeID FROM AddressType"
        Me.SqlSelectCommand33.Connection = Me.SqlConnection1
        '
        'DsInheritProfile1
        '
        Me.DsInheritProfile1.DataSetName = "dsInheritProfile"
        Me.DsInheritProfile1.EnforceConstraints = False
        Me.DsInheritProfile1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsInheritProfile1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'grpAddressInheritence
        '
        Me.grpAddressInheritence.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpAddressInheritence.Controls.Add(Me.cmdSaveInheritChanges)
        Me.grpAddressInheritence.Controls.Add(Me.ddInheritAddress)
        Me.grpAddressInheritence.Controls.Add(Me.Label28)
        Me.grpAddressInheritence.Location = New System.Drawing.Point(2, 367)
        Me.grpAddressInheritence.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.grpAddressInheritence.Name = "grpAddressInheritence"
        Me.grpAddressInheritence.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.grpAddressInheritence.Size = New System.Drawing.Size(584, 52)
        Me.grpAddressInheritence.TabIndex = 34
        Me.grpAddressInheritence.TabStop = False
        Me.grpAddressInheritence.Text = "Default Address Inheritance"
        '
        'cmdSaveInheritChanges
        '
        Me.cmdSaveInheritChanges.Location = New System.Drawing.Point(424, 29)
        Me.cmdSaveInheritChanges.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmdSaveInheritChanges.Name = "cmdSaveInheritChanges"
        Me.cmdSaveInheritChanges.Size = New System.Drawing.Size(157, 21)
        Me.cmdSaveInheritChanges.TabIndex = 2
        Me.cmdSaveInheritChanges.Text = "Save Address Inherit Changes"
        Me.cmdSaveInheritChanges.UseVisualStyleBackColor = True
        Me.cmdSaveInheritChanges.Visible = False
        '
        'ddInheritAddress
        '
        Me.ddInheritAddress.DataSource = Me.DsInheritProfile1
        Me.ddInheritAddress.DisplayMember = "Profile.ASF"
        Me.ddInheritAddress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddInheritAddress.FormattingEnabled = True
        Me.ddInheritAddress.Location = New System.Drawing.Point(6, 30)
        Me.ddInheritAddress.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.ddInheritAddress.Name = "ddInheritAddress"
        Me.ddInheritAddress.Size = New System.Drawing.Size(415, 21)
        Me.ddInheritAddress.TabIndex = 1
        Me.ddInheritAddress.ValueMember = "Profile.ProfileId"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(6, 15)
        Me.Label28.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(426, 15)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "This Profile will inherit all default address changes made to the following Relat" & _
    "ed Profile:"
        '
        'cmdExcelAddresses
        '
        Me.cmdExcelAddresses.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelAddresses.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelAddresses.Image = CType(resources.GetObject("cmdExcelAddresses.Image"), System.Drawing.Image)
        Me.cmdExcelAddresses.Location = New System.Drawing.Point(563, 11)
        Me.cmdExcelAddresses.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmdExcelAddresses.Name = "cmdExcelAddresses"
        Me.cmdExcelAddresses.Size = New System.Drawing.Size(18, 21)
        Me.cmdExcelAddresses.TabIndex = 33
        '
        'DsInheritProfile2
        '
        Me.DsInheritProfile2.DataSetName = "dsInheritProfile"
        Me.DsInheritProfile2.EnforceConstraints = False
        Me.DsInheritProfile2.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsInheritProfile2.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'DsAddressType1
        '
        Me.DsAddressType1.DataSetName = "dsAddressType"
        Me.DsAddressType1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsAddressType1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'lblAddressesTitle
        '
        Me.lblAddressesTitle.AutoSize = True
        Me.lblAddressesTitle.Location = New System.Drawing.Point(8, 9)
        Me.lblAddressesTitle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAddressesTitle.Name = "lblAddressesTitle"
        Me.lblAddressesTitle.Size = New System.Drawing.Size(133, 13)
        Me.lblAddressesTitle.TabIndex = 32
        Me.lblAddressesTitle.Text = "PROFILE'S ADDRESSES:"
        Me.lblAddressesTitle.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'frmProfilesMainAddresses
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(590, 420)
        Me.Controls.Add(Me.dgAddresses)
        Me.Controls.Add(Me.grpAddressInheritence)
        Me.Controls.Add(Me.cmdExcelAddresses)
        Me.Controls.Add(Me.lblAddressesTitle)
        Me.Name = "frmProfilesMainAddresses"
        Me.Text = "Profile Addresses"
        CType(Me.dgAddresses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsProfileAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsInheritProfile1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAddressInheritence.ResumeLayout(False)
        CType(Me.DsInheritProfile2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsAddressType1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgAddresses As Xceed.Grid.GridControl
    Friend WithEvents colID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAddress1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAddress2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCity As Xceed.Grid.DataBoundColumn
    Friend WithEvents colState As Xceed.Grid.DataBoundColumn
    Friend WithEvents colZip As Xceed.Grid.DataBoundColumn
    Friend WithEvents colZipExt As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCounty As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCountry As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAddressTypeID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAddressType As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProfileDefault As Xceed.Grid.DataBoundColumn
    Friend WithEvents colStartDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEndDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents mnuProfileAddress As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem32 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem34 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem35 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem33 As System.Windows.Forms.MenuItem
    Friend WithEvents DataRow2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate7ID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate7ProfileID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate7Address1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate7Address2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate7City As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate7State As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate7Zip As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate7ZipExt As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate7County As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate7Country As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate7AddressTypeID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate7AddressType As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate7ProfileDefault As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate7StartDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate7EndDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate7Descr As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate7DateCreated As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate7DateChanged As Xceed.Grid.DataCell
    Friend WithEvents DsProfileAddress1 As Belbenix.dsProfileAddress
    Friend WithEvents GroupByRow2 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow9ID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow9ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow9Address1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow9Address2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow9City As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow9State As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow9Zip As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow9ZipExt As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow9County As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow9Country As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow9AddressTypeID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow9AddressType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow9ProfileDefault As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow9StartDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow9EndDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow9Descr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow9DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow9DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents daProfileAddress As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlDeleteCommand10 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlInsertCommand6 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand6 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand10 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daInheritProfile As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand26 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daAddressType As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand33 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsInheritProfile1 As Belbenix.dsInheritProfile
    Friend WithEvents grpAddressInheritence As System.Windows.Forms.GroupBox
    Friend WithEvents ddInheritAddress As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cmdExcelAddresses As System.Windows.Forms.Button
    Friend WithEvents DsInheritProfile2 As Belbenix.dsInheritProfile
    Friend WithEvents DsAddressType1 As Belbenix.dsAddressType
    Friend WithEvents lblAddressesTitle As System.Windows.Forms.Label
    Friend WithEvents cmdSaveInheritChanges As System.Windows.Forms.Button
End Class
