' Designer code for frmMailMerge that no file holds: it creates the controls, components, adapters and commands that
' the form's code uses (the fields its other pieces declare and never create). What the original designer set on
' them (layout, captions, SQL text) is not in the repository.
Partial Class frmMailMerge

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.DsProfiles1 = New Belbenix.dsProfiles()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.daProfiles = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.lstTOProfileIDs = New System.Windows.Forms.ListBox()
        Me.cmdGetProfiles = New System.Windows.Forms.Button()
        Me.dgProfiles = New Xceed.Grid.GridControl()
        Me.cmdCreateDataFile = New System.Windows.Forms.Button()
        Me.ddDefinedProfileSelect = New System.Windows.Forms.ComboBox()
        Me.cmdDefinedProfileSelect = New System.Windows.Forms.Button()
        Me.daProfilesAndInvoiceData = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.DsProfilesAndInvoiceData1 = New Belbenix.dsProfilesAndInvoiceData()
        Me.dsGenericDataSet = New System.Data.DataSet()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.daProfiles.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.daProfilesAndInvoiceData.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        ' both adapters fill the profile table of their typed data sets (the merge data file reads Tables(0))
        Me.daProfiles.TableMappings.Add("Table", "Profile")
        Me.daProfilesAndInvoiceData.TableMappings.Add("Table", "Profile")
        ' the profiles picked for the merge
        Me.dgProfiles.DataSource = Me.DsProfiles1
        Me.dgProfiles.DataMember = "Profile"
        ' the defined selects, in the order of GetDefinedProfileSelectSQL
        Me.ddDefinedProfileSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddDefinedProfileSelect.Items.AddRange(New Object() {"Any Unpaid Balance", "31 - 60 Days Past Due", "61 - 90 Days Past Due", "91 - 120 Days Past Due", "Over 120 Days Past Due"})
        '
        ' the controls, laid out in one scrolling flow: their positions and containers are not in the repository
        '
        Dim pnlLayout As New System.Windows.Forms.FlowLayoutPanel()
        pnlLayout.Dock = System.Windows.Forms.DockStyle.Fill
        pnlLayout.AutoScroll = True
        pnlLayout.Name = "pnlLayout"
        Me.lstTOProfileIDs.Name = "lstTOProfileIDs"
        pnlLayout.Controls.Add(Me.lstTOProfileIDs)
        Me.cmdGetProfiles.Name = "cmdGetProfiles"
        pnlLayout.Controls.Add(Me.cmdGetProfiles)
        Me.dgProfiles.Name = "dgProfiles"
        pnlLayout.Controls.Add(Me.dgProfiles)
        Me.cmdCreateDataFile.Name = "cmdCreateDataFile"
        pnlLayout.Controls.Add(Me.cmdCreateDataFile)
        Me.ddDefinedProfileSelect.Name = "ddDefinedProfileSelect"
        pnlLayout.Controls.Add(Me.ddDefinedProfileSelect)
        Me.cmdDefinedProfileSelect.Name = "cmdDefinedProfileSelect"
        pnlLayout.Controls.Add(Me.cmdDefinedProfileSelect)
        Me.Label1.Name = "Label1"
        pnlLayout.Controls.Add(Me.Label1)
        Me.cmdClose.Name = "cmdClose"
        pnlLayout.Controls.Add(Me.cmdClose)
        Me.Controls.Add(pnlLayout)
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmMailMerge"
    End Sub

End Class
