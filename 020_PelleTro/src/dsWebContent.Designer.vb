Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsWebContent (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the WebContent table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsWebContent")> _
Partial Public Class dsWebContent
    Inherits Global.System.Data.DataSet

    Private tableWebContent As WebContentDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsWebContent"
        Me.tableWebContent = New WebContentDataTable()
        MyBase.Tables.Add(Me.tableWebContent)
    End Sub

    Public ReadOnly Property WebContent() As WebContentDataTable
        Get
            Return Me.tableWebContent
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsWebContent = CType(MyBase.Clone, dsWebContent)
        cln.tableWebContent = CType(cln.Tables("WebContent"), WebContentDataTable)
        Return cln
    End Function

    Partial Public Class WebContentDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnContentTitle As Global.System.Data.DataColumn
        Private columnContentDescr As Global.System.Data.DataColumn
        Private columnContentFormat As Global.System.Data.DataColumn
        Private columnFileType As Global.System.Data.DataColumn
        Private columnContentTypeID As Global.System.Data.DataColumn
        Private columnContentFile As Global.System.Data.DataColumn
        Private columnHTML As Global.System.Data.DataColumn
        Private columnReferralType As Global.System.Data.DataColumn
        Private columnProfileID As Global.System.Data.DataColumn
        Private columnExpires As Global.System.Data.DataColumn
        Private columnDateExpires As Global.System.Data.DataColumn
        Private columnApproved As Global.System.Data.DataColumn
        Private columnApprovedBy As Global.System.Data.DataColumn
        Private columnApprovedDate As Global.System.Data.DataColumn
        Private columnRestrictForMembersOnly As Global.System.Data.DataColumn
        Private columnRestrictForAffiliations As Global.System.Data.DataColumn
        Private columnMenuText As Global.System.Data.DataColumn
        Private columnMetaKeywords As Global.System.Data.DataColumn
        Private columnMetaDescription As Global.System.Data.DataColumn
        Private columnPageTitle As Global.System.Data.DataColumn
        Private columnContentDate As Global.System.Data.DataColumn
        Private columnChangedBy As Global.System.Data.DataColumn
        Private columnDateCreated As Global.System.Data.DataColumn
        Private columnDateChanged As Global.System.Data.DataColumn
        Private columnRestrictedMessage As Global.System.Data.DataColumn
        Private columnShowRestrictedAsTeaser As Global.System.Data.DataColumn
        Private columnNotifyEmail As Global.System.Data.DataColumn
        Private columnStartDate As Global.System.Data.DataColumn
        Private columnSQL As Global.System.Data.DataColumn
        Private columnSQLDirectExportType As Global.System.Data.DataColumn
        Private columnInternal As Global.System.Data.DataColumn
        Private columnRoleID As Global.System.Data.DataColumn
        Private columnReportDirectExport As Global.System.Data.DataColumn
        Private columnReportDirectExportType As Global.System.Data.DataColumn
        Private columnContentID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "WebContent"
            Me.InitClass()
        End Sub

        Public ReadOnly Property ContentTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContentTitle
            End Get
        End Property

        Public ReadOnly Property ContentDescrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContentDescr
            End Get
        End Property

        Public ReadOnly Property ContentFormatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContentFormat
            End Get
        End Property

        Public ReadOnly Property FileTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFileType
            End Get
        End Property

        Public ReadOnly Property ContentTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContentTypeID
            End Get
        End Property

        Public ReadOnly Property ContentFileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContentFile
            End Get
        End Property

        Public ReadOnly Property HTMLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHTML
            End Get
        End Property

        Public ReadOnly Property ReferralTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReferralType
            End Get
        End Property

        Public ReadOnly Property ProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileID
            End Get
        End Property

        Public ReadOnly Property ExpiresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpires
            End Get
        End Property

        Public ReadOnly Property DateExpiresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateExpires
            End Get
        End Property

        Public ReadOnly Property ApprovedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnApproved
            End Get
        End Property

        Public ReadOnly Property ApprovedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnApprovedBy
            End Get
        End Property

        Public ReadOnly Property ApprovedDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnApprovedDate
            End Get
        End Property

        Public ReadOnly Property RestrictForMembersOnlyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRestrictForMembersOnly
            End Get
        End Property

        Public ReadOnly Property RestrictForAffiliationsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRestrictForAffiliations
            End Get
        End Property

        Public ReadOnly Property MenuTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMenuText
            End Get
        End Property

        Public ReadOnly Property MetaKeywordsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMetaKeywords
            End Get
        End Property

        Public ReadOnly Property MetaDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMetaDescription
            End Get
        End Property

        Public ReadOnly Property PageTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPageTitle
            End Get
        End Property

        Public ReadOnly Property ContentDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContentDate
            End Get
        End Property

        Public ReadOnly Property ChangedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChangedBy
            End Get
        End Property

        Public ReadOnly Property DateCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateCreated
            End Get
        End Property

        Public ReadOnly Property DateChangedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateChanged
            End Get
        End Property

        Public ReadOnly Property RestrictedMessageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRestrictedMessage
            End Get
        End Property

        Public ReadOnly Property ShowRestrictedAsTeaserColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShowRestrictedAsTeaser
            End Get
        End Property

        Public ReadOnly Property NotifyEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotifyEmail
            End Get
        End Property

        Public ReadOnly Property StartDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStartDate
            End Get
        End Property

        Public ReadOnly Property SQLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSQL
            End Get
        End Property

        Public ReadOnly Property SQLDirectExportTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSQLDirectExportType
            End Get
        End Property

        Public ReadOnly Property InternalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInternal
            End Get
        End Property

        Public ReadOnly Property RoleIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRoleID
            End Get
        End Property

        Public ReadOnly Property ReportDirectExportColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReportDirectExport
            End Get
        End Property

        Public ReadOnly Property ReportDirectExportTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReportDirectExportType
            End Get
        End Property

        Public ReadOnly Property ContentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContentID
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As WebContentRow
            Get
                Return CType(Me.Rows(index), WebContentRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddWebContentRow(ByVal row As WebContentRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewWebContentRow() As WebContentRow
            Return CType(Me.NewRow, WebContentRow)
        End Function

        Public Sub RemoveWebContentRow(ByVal row As WebContentRow)
            Me.Rows.Remove(row)
        End Sub

        Public Function FindByContentID(ByVal ContentID As Integer) As WebContentRow
            Return CType(Me.Rows.Find(New Object() {ContentID}), WebContentRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As WebContentDataTable = CType(MyBase.Clone, WebContentDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New WebContentDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnContentTitle = MyBase.Columns("ContentTitle")
            Me.columnContentDescr = MyBase.Columns("ContentDescr")
            Me.columnContentFormat = MyBase.Columns("ContentFormat")
            Me.columnFileType = MyBase.Columns("FileType")
            Me.columnContentTypeID = MyBase.Columns("ContentTypeID")
            Me.columnContentFile = MyBase.Columns("ContentFile")
            Me.columnHTML = MyBase.Columns("HTML")
            Me.columnReferralType = MyBase.Columns("ReferralType")
            Me.columnProfileID = MyBase.Columns("ProfileID")
            Me.columnExpires = MyBase.Columns("Expires")
            Me.columnDateExpires = MyBase.Columns("DateExpires")
            Me.columnApproved = MyBase.Columns("Approved")
            Me.columnApprovedBy = MyBase.Columns("ApprovedBy")
            Me.columnApprovedDate = MyBase.Columns("ApprovedDate")
            Me.columnRestrictForMembersOnly = MyBase.Columns("RestrictForMembersOnly")
            Me.columnRestrictForAffiliations = MyBase.Columns("RestrictForAffiliations")
            Me.columnMenuText = MyBase.Columns("MenuText")
            Me.columnMetaKeywords = MyBase.Columns("MetaKeywords")
            Me.columnMetaDescription = MyBase.Columns("MetaDescription")
            Me.columnPageTitle = MyBase.Columns("PageTitle")
            Me.columnContentDate = MyBase.Columns("ContentDate")
            Me.columnChangedBy = MyBase.Columns("ChangedBy")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnDateChanged = MyBase.Columns("DateChanged")
            Me.columnRestrictedMessage = MyBase.Columns("RestrictedMessage")
            Me.columnShowRestrictedAsTeaser = MyBase.Columns("ShowRestrictedAsTeaser")
            Me.columnNotifyEmail = MyBase.Columns("NotifyEmail")
            Me.columnStartDate = MyBase.Columns("StartDate")
            Me.columnSQL = MyBase.Columns("SQL")
            Me.columnSQLDirectExportType = MyBase.Columns("SQLDirectExportType")
            Me.columnInternal = MyBase.Columns("Internal")
            Me.columnRoleID = MyBase.Columns("RoleID")
            Me.columnReportDirectExport = MyBase.Columns("ReportDirectExport")
            Me.columnReportDirectExportType = MyBase.Columns("ReportDirectExportType")
            Me.columnContentID = MyBase.Columns("ContentID")
        End Sub

        Private Sub InitClass()
            Me.columnContentTitle = New Global.System.Data.DataColumn("ContentTitle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContentTitle)
            Me.columnContentDescr = New Global.System.Data.DataColumn("ContentDescr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContentDescr)
            Me.columnContentFormat = New Global.System.Data.DataColumn("ContentFormat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContentFormat)
            Me.columnFileType = New Global.System.Data.DataColumn("FileType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileType)
            Me.columnContentTypeID = New Global.System.Data.DataColumn("ContentTypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContentTypeID)
            Me.columnContentFile = New Global.System.Data.DataColumn("ContentFile", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContentFile)
            Me.columnHTML = New Global.System.Data.DataColumn("HTML", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHTML)
            Me.columnReferralType = New Global.System.Data.DataColumn("ReferralType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReferralType)
            Me.columnProfileID = New Global.System.Data.DataColumn("ProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileID)
            Me.columnExpires = New Global.System.Data.DataColumn("Expires", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpires)
            Me.columnDateExpires = New Global.System.Data.DataColumn("DateExpires", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateExpires)
            Me.columnApproved = New Global.System.Data.DataColumn("Approved", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnApproved)
            Me.columnApprovedBy = New Global.System.Data.DataColumn("ApprovedBy", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnApprovedBy)
            Me.columnApprovedDate = New Global.System.Data.DataColumn("ApprovedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnApprovedDate)
            Me.columnRestrictForMembersOnly = New Global.System.Data.DataColumn("RestrictForMembersOnly", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRestrictForMembersOnly)
            Me.columnRestrictForAffiliations = New Global.System.Data.DataColumn("RestrictForAffiliations", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRestrictForAffiliations)
            Me.columnMenuText = New Global.System.Data.DataColumn("MenuText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMenuText)
            Me.columnMetaKeywords = New Global.System.Data.DataColumn("MetaKeywords", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMetaKeywords)
            Me.columnMetaDescription = New Global.System.Data.DataColumn("MetaDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMetaDescription)
            Me.columnPageTitle = New Global.System.Data.DataColumn("PageTitle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPageTitle)
            Me.columnContentDate = New Global.System.Data.DataColumn("ContentDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContentDate)
            Me.columnChangedBy = New Global.System.Data.DataColumn("ChangedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChangedBy)
            Me.columnDateCreated = New Global.System.Data.DataColumn("DateCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreated)
            Me.columnDateChanged = New Global.System.Data.DataColumn("DateChanged", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateChanged)
            Me.columnRestrictedMessage = New Global.System.Data.DataColumn("RestrictedMessage", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRestrictedMessage)
            Me.columnShowRestrictedAsTeaser = New Global.System.Data.DataColumn("ShowRestrictedAsTeaser", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShowRestrictedAsTeaser)
            Me.columnNotifyEmail = New Global.System.Data.DataColumn("NotifyEmail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotifyEmail)
            Me.columnStartDate = New Global.System.Data.DataColumn("StartDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStartDate)
            Me.columnSQL = New Global.System.Data.DataColumn("SQL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSQL)
            Me.columnSQLDirectExportType = New Global.System.Data.DataColumn("SQLDirectExportType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSQLDirectExportType)
            Me.columnInternal = New Global.System.Data.DataColumn("Internal", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInternal)
            Me.columnRoleID = New Global.System.Data.DataColumn("RoleID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRoleID)
            Me.columnReportDirectExport = New Global.System.Data.DataColumn("ReportDirectExport", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReportDirectExport)
            Me.columnReportDirectExportType = New Global.System.Data.DataColumn("ReportDirectExportType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReportDirectExportType)
            Me.columnContentID = New Global.System.Data.DataColumn("ContentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContentID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnContentID}, true))
            Me.columnContentTitle.DefaultValue = ""
            Me.columnContentDescr.DefaultValue = ""
            Me.columnContentFormat.DefaultValue = ""
            Me.columnFileType.DefaultValue = ""
            Me.columnContentTypeID.DefaultValue = CType(0,Integer)
            Me.columnHTML.DefaultValue = ""
            Me.columnReferralType.DefaultValue = ""
            Me.columnProfileID.DefaultValue = CType(0,Integer)
            Me.columnExpires.DefaultValue = CType(false,Boolean)
            Me.columnApproved.DefaultValue = CType(false,Boolean)
            Me.columnApprovedBy.DefaultValue = CType(0,Integer)
            Me.columnRestrictForMembersOnly.DefaultValue = CType(false,Boolean)
            Me.columnRestrictForAffiliations.DefaultValue = CType(false,Boolean)
            Me.columnMenuText.DefaultValue = ""
            Me.columnMetaKeywords.DefaultValue = ""
            Me.columnMetaDescription.DefaultValue = ""
            Me.columnPageTitle.DefaultValue = ""
            Me.columnChangedBy.DefaultValue = ""
            Me.columnRestrictedMessage.DefaultValue = ""
            Me.columnShowRestrictedAsTeaser.DefaultValue = CType(false,Boolean)
            Me.columnNotifyEmail.DefaultValue = ""
            Me.columnSQL.DefaultValue = ""
            Me.columnSQLDirectExportType.DefaultValue = ""
            Me.columnInternal.DefaultValue = CType(false,Boolean)
            Me.columnRoleID.DefaultValue = CType(0,Integer)
            Me.columnReportDirectExport.DefaultValue = CType(false,Boolean)
            Me.columnReportDirectExportType.DefaultValue = ""
            Me.columnContentID.AutoIncrement = true
            Me.columnContentID.AutoIncrementSeed = -1
            Me.columnContentID.AutoIncrementStep = -1
            Me.columnContentID.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New WebContentRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(WebContentRow)
        End Function
    End Class

    Partial Public Class WebContentRow
        Inherits Global.System.Data.DataRow

        Private tableWebContent As WebContentDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableWebContent = CType(Me.Table, WebContentDataTable)
        End Sub

        Public Property ContentTitle() As String
            Get
                Try
                    Return CType(Me(Me.tableWebContent.ContentTitleColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContentTitle' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.ContentTitleColumn) = value
            End Set
        End Property

        Public Function IsContentTitleNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ContentTitleColumn)
        End Function

        Public Sub SetContentTitleNull()
            Me(Me.tableWebContent.ContentTitleColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ContentDescr() As String
            Get
                Try
                    Return CType(Me(Me.tableWebContent.ContentDescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContentDescr' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.ContentDescrColumn) = value
            End Set
        End Property

        Public Function IsContentDescrNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ContentDescrColumn)
        End Function

        Public Sub SetContentDescrNull()
            Me(Me.tableWebContent.ContentDescrColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ContentFormat() As String
            Get
                Try
                    Return CType(Me(Me.tableWebContent.ContentFormatColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContentFormat' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.ContentFormatColumn) = value
            End Set
        End Property

        Public Function IsContentFormatNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ContentFormatColumn)
        End Function

        Public Sub SetContentFormatNull()
            Me(Me.tableWebContent.ContentFormatColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property FileType() As String
            Get
                Try
                    Return CType(Me(Me.tableWebContent.FileTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FileType' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.FileTypeColumn) = value
            End Set
        End Property

        Public Function IsFileTypeNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.FileTypeColumn)
        End Function

        Public Sub SetFileTypeNull()
            Me(Me.tableWebContent.FileTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ContentTypeID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableWebContent.ContentTypeIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContentTypeID' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.ContentTypeIDColumn) = value
            End Set
        End Property

        Public Function IsContentTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ContentTypeIDColumn)
        End Function

        Public Sub SetContentTypeIDNull()
            Me(Me.tableWebContent.ContentTypeIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ContentFile() As Byte()
            Get
                Try
                    Return CType(Me(Me.tableWebContent.ContentFileColumn), Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContentFile' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.ContentFileColumn) = value
            End Set
        End Property

        Public Function IsContentFileNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ContentFileColumn)
        End Function

        Public Sub SetContentFileNull()
            Me(Me.tableWebContent.ContentFileColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property HTML() As String
            Get
                Try
                    Return CType(Me(Me.tableWebContent.HTMLColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HTML' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.HTMLColumn) = value
            End Set
        End Property

        Public Function IsHTMLNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.HTMLColumn)
        End Function

        Public Sub SetHTMLNull()
            Me(Me.tableWebContent.HTMLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ReferralType() As String
            Get
                Try
                    Return CType(Me(Me.tableWebContent.ReferralTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReferralType' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.ReferralTypeColumn) = value
            End Set
        End Property

        Public Function IsReferralTypeNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ReferralTypeColumn)
        End Function

        Public Sub SetReferralTypeNull()
            Me(Me.tableWebContent.ReferralTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ProfileID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableWebContent.ProfileIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfileID' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.ProfileIDColumn) = value
            End Set
        End Property

        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ProfileIDColumn)
        End Function

        Public Sub SetProfileIDNull()
            Me(Me.tableWebContent.ProfileIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Expires() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableWebContent.ExpiresColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Expires' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.ExpiresColumn) = value
            End Set
        End Property

        Public Function IsExpiresNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ExpiresColumn)
        End Function

        Public Sub SetExpiresNull()
            Me(Me.tableWebContent.ExpiresColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateExpires() As Date
            Get
                Try
                    Return CType(Me(Me.tableWebContent.DateExpiresColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateExpires' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.DateExpiresColumn) = value
            End Set
        End Property

        Public Function IsDateExpiresNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.DateExpiresColumn)
        End Function

        Public Sub SetDateExpiresNull()
            Me(Me.tableWebContent.DateExpiresColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Approved() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableWebContent.ApprovedColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Approved' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.ApprovedColumn) = value
            End Set
        End Property

        Public Function IsApprovedNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ApprovedColumn)
        End Function

        Public Sub SetApprovedNull()
            Me(Me.tableWebContent.ApprovedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ApprovedBy() As Integer
            Get
                Try
                    Return CType(Me(Me.tableWebContent.ApprovedByColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ApprovedBy' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.ApprovedByColumn) = value
            End Set
        End Property

        Public Function IsApprovedByNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ApprovedByColumn)
        End Function

        Public Sub SetApprovedByNull()
            Me(Me.tableWebContent.ApprovedByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ApprovedDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableWebContent.ApprovedDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ApprovedDate' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.ApprovedDateColumn) = value
            End Set
        End Property

        Public Function IsApprovedDateNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ApprovedDateColumn)
        End Function

        Public Sub SetApprovedDateNull()
            Me(Me.tableWebContent.ApprovedDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property RestrictForMembersOnly() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableWebContent.RestrictForMembersOnlyColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RestrictForMembersOnly' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.RestrictForMembersOnlyColumn) = value
            End Set
        End Property

        Public Function IsRestrictForMembersOnlyNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.RestrictForMembersOnlyColumn)
        End Function

        Public Sub SetRestrictForMembersOnlyNull()
            Me(Me.tableWebContent.RestrictForMembersOnlyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property RestrictForAffiliations() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableWebContent.RestrictForAffiliationsColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RestrictForAffiliations' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.RestrictForAffiliationsColumn) = value
            End Set
        End Property

        Public Function IsRestrictForAffiliationsNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.RestrictForAffiliationsColumn)
        End Function

        Public Sub SetRestrictForAffiliationsNull()
            Me(Me.tableWebContent.RestrictForAffiliationsColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MenuText() As String
            Get
                Try
                    Return CType(Me(Me.tableWebContent.MenuTextColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MenuText' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.MenuTextColumn) = value
            End Set
        End Property

        Public Function IsMenuTextNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.MenuTextColumn)
        End Function

        Public Sub SetMenuTextNull()
            Me(Me.tableWebContent.MenuTextColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MetaKeywords() As String
            Get
                Try
                    Return CType(Me(Me.tableWebContent.MetaKeywordsColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MetaKeywords' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.MetaKeywordsColumn) = value
            End Set
        End Property

        Public Function IsMetaKeywordsNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.MetaKeywordsColumn)
        End Function

        Public Sub SetMetaKeywordsNull()
            Me(Me.tableWebContent.MetaKeywordsColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MetaDescription() As String
            Get
                Try
                    Return CType(Me(Me.tableWebContent.MetaDescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MetaDescription' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.MetaDescriptionColumn) = value
            End Set
        End Property

        Public Function IsMetaDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.MetaDescriptionColumn)
        End Function

        Public Sub SetMetaDescriptionNull()
            Me(Me.tableWebContent.MetaDescriptionColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PageTitle() As String
            Get
                Try
                    Return CType(Me(Me.tableWebContent.PageTitleColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PageTitle' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.PageTitleColumn) = value
            End Set
        End Property

        Public Function IsPageTitleNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.PageTitleColumn)
        End Function

        Public Sub SetPageTitleNull()
            Me(Me.tableWebContent.PageTitleColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ContentDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableWebContent.ContentDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContentDate' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.ContentDateColumn) = value
            End Set
        End Property

        Public Function IsContentDateNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ContentDateColumn)
        End Function

        Public Sub SetContentDateNull()
            Me(Me.tableWebContent.ContentDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ChangedBy() As String
            Get
                Try
                    Return CType(Me(Me.tableWebContent.ChangedByColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChangedBy' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.ChangedByColumn) = value
            End Set
        End Property

        Public Function IsChangedByNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ChangedByColumn)
        End Function

        Public Sub SetChangedByNull()
            Me(Me.tableWebContent.ChangedByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateCreated() As Date
            Get
                Try
                    Return CType(Me(Me.tableWebContent.DateCreatedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateCreated' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.DateCreatedColumn) = value
            End Set
        End Property

        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.DateCreatedColumn)
        End Function

        Public Sub SetDateCreatedNull()
            Me(Me.tableWebContent.DateCreatedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property DateChanged() As Date
            Get
                Try
                    Return CType(Me(Me.tableWebContent.DateChangedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateChanged' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.DateChangedColumn) = value
            End Set
        End Property

        Public Function IsDateChangedNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.DateChangedColumn)
        End Function

        Public Sub SetDateChangedNull()
            Me(Me.tableWebContent.DateChangedColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property RestrictedMessage() As String
            Get
                Try
                    Return CType(Me(Me.tableWebContent.RestrictedMessageColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RestrictedMessage' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.RestrictedMessageColumn) = value
            End Set
        End Property

        Public Function IsRestrictedMessageNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.RestrictedMessageColumn)
        End Function

        Public Sub SetRestrictedMessageNull()
            Me(Me.tableWebContent.RestrictedMessageColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ShowRestrictedAsTeaser() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableWebContent.ShowRestrictedAsTeaserColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShowRestrictedAsTeaser' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.ShowRestrictedAsTeaserColumn) = value
            End Set
        End Property

        Public Function IsShowRestrictedAsTeaserNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ShowRestrictedAsTeaserColumn)
        End Function

        Public Sub SetShowRestrictedAsTeaserNull()
            Me(Me.tableWebContent.ShowRestrictedAsTeaserColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property NotifyEmail() As String
            Get
                Try
                    Return CType(Me(Me.tableWebContent.NotifyEmailColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NotifyEmail' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.NotifyEmailColumn) = value
            End Set
        End Property

        Public Function IsNotifyEmailNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.NotifyEmailColumn)
        End Function

        Public Sub SetNotifyEmailNull()
            Me(Me.tableWebContent.NotifyEmailColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property StartDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableWebContent.StartDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StartDate' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.StartDateColumn) = value
            End Set
        End Property

        Public Function IsStartDateNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.StartDateColumn)
        End Function

        Public Sub SetStartDateNull()
            Me(Me.tableWebContent.StartDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property SQL() As String
            Get
                Try
                    Return CType(Me(Me.tableWebContent.SQLColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SQL' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.SQLColumn) = value
            End Set
        End Property

        Public Function IsSQLNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.SQLColumn)
        End Function

        Public Sub SetSQLNull()
            Me(Me.tableWebContent.SQLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property SQLDirectExportType() As String
            Get
                Try
                    Return CType(Me(Me.tableWebContent.SQLDirectExportTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SQLDirectExportType' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.SQLDirectExportTypeColumn) = value
            End Set
        End Property

        Public Function IsSQLDirectExportTypeNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.SQLDirectExportTypeColumn)
        End Function

        Public Sub SetSQLDirectExportTypeNull()
            Me(Me.tableWebContent.SQLDirectExportTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Internal() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableWebContent.InternalColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Internal' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.InternalColumn) = value
            End Set
        End Property

        Public Function IsInternalNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.InternalColumn)
        End Function

        Public Sub SetInternalNull()
            Me(Me.tableWebContent.InternalColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property RoleID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableWebContent.RoleIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RoleID' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.RoleIDColumn) = value
            End Set
        End Property

        Public Function IsRoleIDNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.RoleIDColumn)
        End Function

        Public Sub SetRoleIDNull()
            Me(Me.tableWebContent.RoleIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ReportDirectExport() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableWebContent.ReportDirectExportColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReportDirectExport' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.ReportDirectExportColumn) = value
            End Set
        End Property

        Public Function IsReportDirectExportNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ReportDirectExportColumn)
        End Function

        Public Sub SetReportDirectExportNull()
            Me(Me.tableWebContent.ReportDirectExportColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ReportDirectExportType() As String
            Get
                Try
                    Return CType(Me(Me.tableWebContent.ReportDirectExportTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReportDirectExportType' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.ReportDirectExportTypeColumn) = value
            End Set
        End Property

        Public Function IsReportDirectExportTypeNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ReportDirectExportTypeColumn)
        End Function

        Public Sub SetReportDirectExportTypeNull()
            Me(Me.tableWebContent.ReportDirectExportTypeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ContentID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableWebContent.ContentIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContentID' in table 'WebContent' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebContent.ContentIDColumn) = value
            End Set
        End Property

        Public Function IsContentIDNull() As Boolean
            Return Me.IsNull(Me.tableWebContent.ContentIDColumn)
        End Function

        Public Sub SetContentIDNull()
            Me(Me.tableWebContent.ContentIDColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
