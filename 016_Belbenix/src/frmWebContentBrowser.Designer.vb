<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWebContentBrowser

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWebContentBrowser))
    Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
    Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
    Me.daWebContentSelect = New System.Data.SqlClient.SqlDataAdapter()
    Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
    Me.MenuItem1 = New System.Windows.Forms.MenuItem()
    Me.MenuItem2 = New System.Windows.Forms.MenuItem()
    Me.mnuApprove = New System.Windows.Forms.MenuItem()
    Me.cmdRefresh = New System.Windows.Forms.Button()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.ddContentType = New System.Windows.Forms.ComboBox()
    Me.chkIncludeExpiredContent = New System.Windows.Forms.CheckBox()
    Me.chkInternal = New System.Windows.Forms.CheckBox()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.txtContentIds = New System.Windows.Forms.TextBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.ddContentFormat = New System.Windows.Forms.ComboBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.ddReferralType = New System.Windows.Forms.ComboBox()
    Me.chkUnapproved = New System.Windows.Forms.CheckBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.cmdSelect = New System.Windows.Forms.Button()
    Me.cmdClose = New System.Windows.Forms.Button()
    Me.DsWebContentSelect1 = New Belbenix.dsWebContentSelect()
    Me.tvWebContent = New System.Windows.Forms.TreeView()
    Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
    Me.ContextMenu2 = New System.Windows.Forms.ContextMenu()
    Me.MenuItem3 = New System.Windows.Forms.MenuItem()
    Me.MenuItem4 = New System.Windows.Forms.MenuItem()
    Me.MenuItem5 = New System.Windows.Forms.MenuItem()
    Me.MenuItem6 = New System.Windows.Forms.MenuItem()
    Me.MenuItem7 = New System.Windows.Forms.MenuItem()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.GroupBox1.SuspendLayout()
    CType(Me.DsWebContentSelect1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'SqlSelectCommand1
    '
    Me.SqlSelectCommand1.CommandText = resources.GetString("SqlSelectCommand1.CommandText")
    Me.SqlSelectCommand1.Connection = Me.SqlConnection1
    '
    'SqlConnection1
    '
    Me.SqlConnection1.ConnectionString = "Data Source=sqlserver.example;Initial Catalog=contentdb;Persist Security Inf" & _
        "o=True;User ID=sa"
    Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
    '
    'daWebContentSelect
    '
    Me.daWebContentSelect.SelectCommand = Me.SqlSelectCommand1
    Me.daWebContentSelect.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "WebContent", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ProfileName", "ProfileName"), New System.Data.Common.DataColumnMapping("ApprovedByName", "ApprovedByName"), New System.Data.Common.DataColumnMapping("ContentID", "ContentID"), New System.Data.Common.DataColumnMapping("ContentTitle", "ContentTitle"), New System.Data.Common.DataColumnMapping("ContentDescr", "ContentDescr"), New System.Data.Common.DataColumnMapping("ContentFormat", "ContentFormat"), New System.Data.Common.DataColumnMapping("FileType", "FileType"), New System.Data.Common.DataColumnMapping("ContentTypeID", "ContentTypeID"), New System.Data.Common.DataColumnMapping("ContentFile", "ContentFile"), New System.Data.Common.DataColumnMapping("HTML", "HTML"), New System.Data.Common.DataColumnMapping("ReferralType", "ReferralType"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("Expires", "Expires"), New System.Data.Common.DataColumnMapping("DateExpires", "DateExpires"), New System.Data.Common.DataColumnMapping("Approved", "Approved"), New System.Data.Common.DataColumnMapping("ApprovedBy", "ApprovedBy"), New System.Data.Common.DataColumnMapping("ApprovedDate", "ApprovedDate"), New System.Data.Common.DataColumnMapping("RestrictForMembersOnly", "RestrictForMembersOnly"), New System.Data.Common.DataColumnMapping("RestrcitForAffiliations", "RestrcitForAffiliations"), New System.Data.Common.DataColumnMapping("MenuText", "MenuText"), New System.Data.Common.DataColumnMapping("MetaKeywords", "MetaKeywords"), New System.Data.Common.DataColumnMapping("MetaDescription", "MetaDescription"), New System.Data.Common.DataColumnMapping("PageTitle", "PageTitle")})})
    '
    'ContextMenu1
    '
    Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.mnuApprove})
    '
    'MenuItem1
    '
    Me.MenuItem1.Index = 0
    Me.MenuItem1.Text = "Select All"
    '
    'MenuItem2
    '
    Me.MenuItem2.Index = 1
    Me.MenuItem2.Text = "-"
    '
    'mnuApprove
    '
    Me.mnuApprove.Index = 2
    Me.mnuApprove.Text = "Approve Selected Web Content"
    '
    'cmdRefresh
    '
    Me.cmdRefresh.Location = New System.Drawing.Point(12, 251)
    Me.cmdRefresh.Name = "cmdRefresh"
    Me.cmdRefresh.Size = New System.Drawing.Size(75, 23)
    Me.cmdRefresh.TabIndex = 1
    Me.cmdRefresh.Text = "Preview"
    Me.cmdRefresh.UseVisualStyleBackColor = True
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.Label7)
    Me.GroupBox1.Controls.Add(Me.ddContentType)
    Me.GroupBox1.Controls.Add(Me.chkIncludeExpiredContent)
    Me.GroupBox1.Controls.Add(Me.chkInternal)
    Me.GroupBox1.Controls.Add(Me.Label6)
    Me.GroupBox1.Controls.Add(Me.txtContentIds)
    Me.GroupBox1.Controls.Add(Me.Label2)
    Me.GroupBox1.Controls.Add(Me.ddContentFormat)
    Me.GroupBox1.Controls.Add(Me.Label1)
    Me.GroupBox1.Controls.Add(Me.ddReferralType)
    Me.GroupBox1.Controls.Add(Me.chkUnapproved)
    Me.GroupBox1.Location = New System.Drawing.Point(12, 32)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(588, 213)
    Me.GroupBox1.TabIndex = 2
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Web Content Search Criteria (leave blank to view all active web content)"
    '
    'Label7
    '
    Me.Label7.Location = New System.Drawing.Point(6, 66)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(105, 16)
    Me.Label7.TabIndex = 12
    Me.Label7.Text = "Content Type:"
    '
    'ddContentType
    '
    Me.ddContentType.FormattingEnabled = True
    Me.ddContentType.Location = New System.Drawing.Point(9, 85)
    Me.ddContentType.Name = "ddContentType"
    Me.ddContentType.Size = New System.Drawing.Size(338, 24)
    Me.ddContentType.TabIndex = 11
    '
    'chkIncludeExpiredContent
    '
    Me.chkIncludeExpiredContent.Location = New System.Drawing.Point(9, 141)
    Me.chkIncludeExpiredContent.Name = "chkIncludeExpiredContent"
    Me.chkIncludeExpiredContent.Size = New System.Drawing.Size(210, 20)
    Me.chkIncludeExpiredContent.TabIndex = 10
    Me.chkIncludeExpiredContent.Text = "Include Expired Content"
    Me.chkIncludeExpiredContent.UseVisualStyleBackColor = True
    '
    'chkInternal
    '
    Me.chkInternal.Location = New System.Drawing.Point(225, 141)
    Me.chkInternal.Name = "chkInternal"
    Me.chkInternal.Size = New System.Drawing.Size(207, 20)
    Me.chkInternal.TabIndex = 9
    Me.chkInternal.Text = "Include Internal Content"
    Me.chkInternal.UseVisualStyleBackColor = True
    '
    'Label6
    '
    Me.Label6.Location = New System.Drawing.Point(6, 164)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(426, 16)
    Me.Label6.TabIndex = 8
    Me.Label6.Text = "Content IDs (Comma seperated list - ignores all other criteria):"
    '
    'txtContentIds
    '
    Me.txtContentIds.Location = New System.Drawing.Point(9, 183)
    Me.txtContentIds.Name = "txtContentIds"
    Me.txtContentIds.Size = New System.Drawing.Size(499, 23)
    Me.txtContentIds.TabIndex = 7
    '
    'Label2
    '
    Me.Label2.Location = New System.Drawing.Point(6, 19)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(118, 16)
    Me.Label2.TabIndex = 6
    Me.Label2.Text = "Content Format:"
    '
    'ddContentFormat
    '
    Me.ddContentFormat.FormattingEnabled = True
    Me.ddContentFormat.Location = New System.Drawing.Point(9, 38)
    Me.ddContentFormat.Name = "ddContentFormat"
    Me.ddContentFormat.Size = New System.Drawing.Size(135, 24)
    Me.ddContentFormat.TabIndex = 5
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(161, 19)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(102, 16)
    Me.Label1.TabIndex = 4
    Me.Label1.Text = "Referral Type:"
    '
    'ddReferralType
    '
    Me.ddReferralType.FormattingEnabled = True
    Me.ddReferralType.Location = New System.Drawing.Point(160, 38)
    Me.ddReferralType.Name = "ddReferralType"
    Me.ddReferralType.Size = New System.Drawing.Size(347, 24)
    Me.ddReferralType.TabIndex = 3
    '
    'chkUnapproved
    '
    Me.chkUnapproved.Location = New System.Drawing.Point(9, 115)
    Me.chkUnapproved.Name = "chkUnapproved"
    Me.chkUnapproved.Size = New System.Drawing.Size(288, 20)
    Me.chkUnapproved.TabIndex = 2
    Me.chkUnapproved.Text = "Show Only Unapproved Web Content"
    Me.chkUnapproved.UseVisualStyleBackColor = True
    '
    'Label3
    '
    Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.Location = New System.Drawing.Point(13, 13)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(193, 16)
    Me.Label3.TabIndex = 3
    Me.Label3.Text = "SELECT WEB CONTENT:"
    '
    'cmdSelect
    '
    Me.cmdSelect.Location = New System.Drawing.Point(93, 251)
    Me.cmdSelect.Name = "cmdSelect"
    Me.cmdSelect.Size = New System.Drawing.Size(243, 23)
    Me.cmdSelect.TabIndex = 4
    Me.cmdSelect.Text = "View Selected Content Records"
    Me.cmdSelect.UseVisualStyleBackColor = True
    '
    'cmdClose
    '
    Me.cmdClose.Location = New System.Drawing.Point(342, 251)
    Me.cmdClose.Name = "cmdClose"
    Me.cmdClose.Size = New System.Drawing.Size(75, 23)
    Me.cmdClose.TabIndex = 5
    Me.cmdClose.Text = "Close"
    Me.cmdClose.UseVisualStyleBackColor = True
    Me.cmdClose.Visible = False
    '
    'DsWebContentSelect1
    '
    Me.DsWebContentSelect1.DataSetName = "dsWebContentSelect"
    Me.DsWebContentSelect1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
    '
    'tvWebContent
    '
    Me.tvWebContent.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tvWebContent.BackColor = System.Drawing.SystemColors.Window
    Me.tvWebContent.CheckBoxes = True
    Me.tvWebContent.ImageIndex = 0
    Me.tvWebContent.ImageList = Me.ImageList1
    Me.tvWebContent.Location = New System.Drawing.Point(12, 293)
    Me.tvWebContent.Name = "tvWebContent"
    Me.tvWebContent.SelectedImageIndex = 0
    Me.tvWebContent.Size = New System.Drawing.Size(588, 114)
    Me.tvWebContent.TabIndex = 7
    '
    'ImageList1
    '
    Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
    Me.ImageList1.Images.SetKeyName(0, "FolderClose.bmp")
    Me.ImageList1.Images.SetKeyName(1, "FolderOpen.bmp")
    Me.ImageList1.Images.SetKeyName(2, "WebFile.bmp")
    Me.ImageList1.Images.SetKeyName(3, "WebControl.bmp")
    Me.ImageList1.Images.SetKeyName(4, "WebDocument.bmp")
    Me.ImageList1.Images.SetKeyName(5, "Document.bmp")
    Me.ImageList1.Images.SetKeyName(6, "Web_HTML.ico")
    Me.ImageList1.Images.SetKeyName(7, "media.jpg")
    Me.ImageList1.Images.SetKeyName(8, "document.ico")
    Me.ImageList1.Images.SetKeyName(9, "rc_tif.ico")
    Me.ImageList1.Images.SetKeyName(10, "rc_html.ico")
    Me.ImageList1.Images.SetKeyName(11, "fonfile.ico")
    Me.ImageList1.Images.SetKeyName(12, "rss.jpg")
    Me.ImageList1.Images.SetKeyName(13, "excel.jpg")
    Me.ImageList1.Images.SetKeyName(14, "pdf.jpg")
    Me.ImageList1.Images.SetKeyName(15, "word.jpg")
    Me.ImageList1.Images.SetKeyName(16, "graphicon.jpg")
    '
    'ContextMenu2
    '
    Me.ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3, Me.MenuItem4, Me.MenuItem5, Me.MenuItem6, Me.MenuItem7})
    '
    'MenuItem3
    '
    Me.MenuItem3.Index = 0
    Me.MenuItem3.Text = "View Selected Web Content"
    '
    'MenuItem4
    '
    Me.MenuItem4.Index = 1
    Me.MenuItem4.Text = "-"
    '
    'MenuItem5
    '
    Me.MenuItem5.Index = 2
    Me.MenuItem5.Text = "Approve Selected Web Content"
    '
    'MenuItem6
    '
    Me.MenuItem6.Index = 3
    Me.MenuItem6.Text = "-"
    '
    'MenuItem7
    '
    Me.MenuItem7.Index = 4
    Me.MenuItem7.Text = "Find/Replace (in selected web content html records)"
    '
    'Label5
    '
    Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.Location = New System.Drawing.Point(9, 277)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(587, 13)
    Me.Label5.TabIndex = 9
    Me.Label5.Text = "(To approve web content records right click the treeview and select 'Approve Sele" & _
        "cted Web Content')"
    '
    'frmWebContentBrowser
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(612, 419)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.tvWebContent)
    Me.Controls.Add(Me.cmdClose)
    Me.Controls.Add(Me.cmdSelect)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.cmdRefresh)
    Me.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.Name = "frmWebContentBrowser"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Select Web Content"
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    CType(Me.DsWebContentSelect1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
  Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
  Friend WithEvents daWebContentSelect As System.Data.SqlClient.SqlDataAdapter
  Friend WithEvents DsWebContentSelect1 As Belbenix.dsWebContentSelect
  Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
  Friend WithEvents cmdRefresh As System.Windows.Forms.Button
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents ddContentFormat As System.Windows.Forms.ComboBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents ddReferralType As System.Windows.Forms.ComboBox
  Friend WithEvents chkUnapproved As System.Windows.Forms.CheckBox
  Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents cmdSelect As System.Windows.Forms.Button
  Friend WithEvents cmdClose As System.Windows.Forms.Button
  Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
  Friend WithEvents mnuApprove As System.Windows.Forms.MenuItem
  Private WithEvents celldataRowTemplate1ProfileName As Xceed.Grid.DataCell
  Private WithEvents celldataRowTemplate1ApprovedByName As Xceed.Grid.DataCell
  Private WithEvents celldataRowTemplate1ContentID As Xceed.Grid.DataCell
  Private WithEvents celldataRowTemplate1ContentTitle As Xceed.Grid.DataCell
  Private WithEvents celldataRowTemplate1ContentDescr As Xceed.Grid.DataCell
  Private WithEvents celldataRowTemplate1ContentFormat As Xceed.Grid.DataCell
  Private WithEvents celldataRowTemplate1FileType As Xceed.Grid.DataCell
  Private WithEvents celldataRowTemplate1ContentTypeID As Xceed.Grid.DataCell
  Private WithEvents celldataRowTemplate1ContentFile As Xceed.Grid.DataCell
  Private WithEvents celldataRowTemplate1HTML As Xceed.Grid.DataCell
  Private WithEvents celldataRowTemplate1ReferralType As Xceed.Grid.DataCell
  Private WithEvents celldataRowTemplate1ProfileID As Xceed.Grid.DataCell
  Private WithEvents celldataRowTemplate1Expires As Xceed.Grid.DataCell
  Private WithEvents celldataRowTemplate1DateExpires As Xceed.Grid.DataCell
  Private WithEvents celldataRowTemplate1Approved As Xceed.Grid.DataCell
  Private WithEvents celldataRowTemplate1ApprovedBy As Xceed.Grid.DataCell
  Private WithEvents celldataRowTemplate1ApprovedDate As Xceed.Grid.DataCell
  Private WithEvents celldataRowTemplate1RestrictForMembersOnly As Xceed.Grid.DataCell
  Private WithEvents celldataRowTemplate1MenuText As Xceed.Grid.DataCell
  Private WithEvents celldataRowTemplate1MetaKeywords As Xceed.Grid.DataCell
  Private WithEvents celldataRowTemplate1MetaDescription As Xceed.Grid.DataCell
  Private WithEvents celldataRowTemplate1PageTitle As Xceed.Grid.DataCell
  Private WithEvents cellColumnManagerRow1ProfileName As Xceed.Grid.ColumnManagerCell
  Private WithEvents cellColumnManagerRow1ApprovedByName As Xceed.Grid.ColumnManagerCell
  Private WithEvents cellColumnManagerRow1ContentID As Xceed.Grid.ColumnManagerCell
  Private WithEvents cellColumnManagerRow1ContentTitle As Xceed.Grid.ColumnManagerCell
  Private WithEvents cellColumnManagerRow1ContentDescr As Xceed.Grid.ColumnManagerCell
  Private WithEvents cellColumnManagerRow1ContentFormat As Xceed.Grid.ColumnManagerCell
  Private WithEvents cellColumnManagerRow1FileType As Xceed.Grid.ColumnManagerCell
  Private WithEvents cellColumnManagerRow1ContentTypeID As Xceed.Grid.ColumnManagerCell
  Private WithEvents cellColumnManagerRow1ContentFile As Xceed.Grid.ColumnManagerCell
  Private WithEvents cellColumnManagerRow1HTML As Xceed.Grid.ColumnManagerCell
  Private WithEvents cellColumnManagerRow1ReferralType As Xceed.Grid.ColumnManagerCell
  Private WithEvents cellColumnManagerRow1ProfileID As Xceed.Grid.ColumnManagerCell
  Private WithEvents cellColumnManagerRow1Expires As Xceed.Grid.ColumnManagerCell
  Private WithEvents cellColumnManagerRow1DateExpires As Xceed.Grid.ColumnManagerCell
  Private WithEvents cellColumnManagerRow1Approved As Xceed.Grid.ColumnManagerCell
  Private WithEvents cellColumnManagerRow1ApprovedBy As Xceed.Grid.ColumnManagerCell
  Private WithEvents cellColumnManagerRow1ApprovedDate As Xceed.Grid.ColumnManagerCell
  Private WithEvents cellColumnManagerRow1RestrictForMembersOnly As Xceed.Grid.ColumnManagerCell
  Private WithEvents cellColumnManagerRow1MenuText As Xceed.Grid.ColumnManagerCell
  Private WithEvents cellColumnManagerRow1MetaKeywords As Xceed.Grid.ColumnManagerCell
  Private WithEvents cellColumnManagerRow1MetaDescription As Xceed.Grid.ColumnManagerCell
  Private WithEvents cellColumnManagerRow1PageTitle As Xceed.Grid.ColumnManagerCell
  Private WithEvents celldataRowTemplate1ContentType As Xceed.Grid.DataCell
  Private WithEvents cellColumnManagerRow1ContentType As Xceed.Grid.ColumnManagerCell
  Private WithEvents colProfileName As Xceed.Grid.DataBoundColumn
  Private WithEvents colApprovedByName As Xceed.Grid.DataBoundColumn
  Private WithEvents colContentID As Xceed.Grid.DataBoundColumn
  Private WithEvents colContentTitle As Xceed.Grid.DataBoundColumn
  Private WithEvents colContentDescr As Xceed.Grid.DataBoundColumn
  Private WithEvents colContentFormat As Xceed.Grid.DataBoundColumn
  Private WithEvents colFileType As Xceed.Grid.DataBoundColumn
  Private WithEvents colContentTypeID As Xceed.Grid.DataBoundColumn
  Private WithEvents colContentFile As Xceed.Grid.DataBoundColumn
  Private WithEvents colHTML As Xceed.Grid.DataBoundColumn
  Private WithEvents colReferralType As Xceed.Grid.DataBoundColumn
  Private WithEvents colProfileID As Xceed.Grid.DataBoundColumn
  Private WithEvents colExpires As Xceed.Grid.DataBoundColumn
  Private WithEvents colDateExpires As Xceed.Grid.DataBoundColumn
  Private WithEvents colApproved As Xceed.Grid.DataBoundColumn
  Private WithEvents colApprovedBy As Xceed.Grid.DataBoundColumn
  Private WithEvents colApprovedDate As Xceed.Grid.DataBoundColumn
  Private WithEvents colRestrictForMembersOnly As Xceed.Grid.DataBoundColumn
  Private WithEvents colRestrictForAffiliations As Xceed.Grid.DataBoundColumn
  Private WithEvents colMenuText As Xceed.Grid.DataBoundColumn
  Private WithEvents colMetaKeywords As Xceed.Grid.DataBoundColumn
  Private WithEvents colMetaDescription As Xceed.Grid.DataBoundColumn
  Private WithEvents colPageTitle As Xceed.Grid.DataBoundColumn
  Private WithEvents colContentType As Xceed.Grid.DataBoundColumn
  Private WithEvents celldataRowTemplate1RestrictForAffiliations As Xceed.Grid.DataCell
  Private WithEvents cellColumnManagerRow1RestrictForAffiliations As Xceed.Grid.ColumnManagerCell
  Friend WithEvents tvWebContent As System.Windows.Forms.TreeView
  Friend WithEvents ContextMenu2 As System.Windows.Forms.ContextMenu
  Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
  Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents txtContentIds As System.Windows.Forms.TextBox
  Friend WithEvents chkInternal As System.Windows.Forms.CheckBox
  Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
  Friend WithEvents chkIncludeExpiredContent As System.Windows.Forms.CheckBox
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents ddContentType As System.Windows.Forms.ComboBox

End Class
