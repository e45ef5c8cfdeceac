Option Strict Off
Option Explicit On

' Written for the build: the first commit holds no designer file for dsWebMenu (its .xsd is not in the repository).
' Laid out as the TypedDataSetGenerator lays out the others here; the columns are those of the WebMenu table in
' db/schema.sql and those the conversions of this part read and write; strings default to "", flags to False.

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsWebMenu")> _
Partial Public Class dsWebMenu
    Inherits Global.System.Data.DataSet

    Private tableWebMenu As WebMenuDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsWebMenu"
        Me.tableWebMenu = New WebMenuDataTable()
        MyBase.Tables.Add(Me.tableWebMenu)
    End Sub

    Public ReadOnly Property WebMenu() As WebMenuDataTable
        Get
            Return Me.tableWebMenu
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsWebMenu = CType(MyBase.Clone, dsWebMenu)
        cln.tableWebMenu = CType(cln.Tables("WebMenu"), WebMenuDataTable)
        Return cln
    End Function

    Partial Public Class WebMenuDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnParentMenuID As Global.System.Data.DataColumn
        Private columnMenuText As Global.System.Data.DataColumn
        Private columnImageURL As Global.System.Data.DataColumn
        Private columnNavigateURL As Global.System.Data.DataColumn
        Private columnPopOutImageURL As Global.System.Data.DataColumn
        Private columnSeperatorImageURL As Global.System.Data.DataColumn
        Private columnHide As Global.System.Data.DataColumn
        Private columnAutoCreateSubMenusFromContentTypeID As Global.System.Data.DataColumn
        Private columnSortIndex As Global.System.Data.DataColumn
        Private columnNavigateURLTarget As Global.System.Data.DataColumn
        Private columnActualURL As Global.System.Data.DataColumn
        Private columnDomain As Global.System.Data.DataColumn
        Private columnExternalLink As Global.System.Data.DataColumn
        Private columnAdvancedCMS As Global.System.Data.DataColumn
        Private columnVirtualPath As Global.System.Data.DataColumn
        Private columnEntityID As Global.System.Data.DataColumn
        Private columnPageID As Global.System.Data.DataColumn
        Private columnMasterPageThemeName As Global.System.Data.DataColumn
        Private columnMasterPageLayoutName As Global.System.Data.DataColumn
        Private columnMasterPageCustomName As Global.System.Data.DataColumn
        Private columnContentID As Global.System.Data.DataColumn
        Private columnMenuID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "WebMenu"
            Me.InitClass()
        End Sub

        Public ReadOnly Property ParentMenuIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParentMenuID
            End Get
        End Property

        Public ReadOnly Property MenuTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMenuText
            End Get
        End Property

        Public ReadOnly Property ImageURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImageURL
            End Get
        End Property

        Public ReadOnly Property NavigateURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNavigateURL
            End Get
        End Property

        Public ReadOnly Property PopOutImageURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPopOutImageURL
            End Get
        End Property

        Public ReadOnly Property SeperatorImageURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSeperatorImageURL
            End Get
        End Property

        Public ReadOnly Property HideColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHide
            End Get
        End Property

        Public ReadOnly Property AutoCreateSubMenusFromContentTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAutoCreateSubMenusFromContentTypeID
            End Get
        End Property

        Public ReadOnly Property SortIndexColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSortIndex
            End Get
        End Property

        Public ReadOnly Property NavigateURLTargetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNavigateURLTarget
            End Get
        End Property

        Public ReadOnly Property ActualURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActualURL
            End Get
        End Property

        Public ReadOnly Property DomainColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDomain
            End Get
        End Property

        Public ReadOnly Property ExternalLinkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExternalLink
            End Get
        End Property

        Public ReadOnly Property AdvancedCMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdvancedCMS
            End Get
        End Property

        Public ReadOnly Property VirtualPathColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVirtualPath
            End Get
        End Property

        Public ReadOnly Property EntityIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEntityID
            End Get
        End Property

        Public ReadOnly Property PageIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPageID
            End Get
        End Property

        Public ReadOnly Property MasterPageThemeNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMasterPageThemeName
            End Get
        End Property

        Public ReadOnly Property MasterPageLayoutNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMasterPageLayoutName
            End Get
        End Property

        Public ReadOnly Property MasterPageCustomNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMasterPageCustomName
            End Get
        End Property

        Public ReadOnly Property ContentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContentID
            End Get
        End Property

        Public ReadOnly Property MenuIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMenuID
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As WebMenuRow
            Get
                Return CType(Me.Rows(index), WebMenuRow)
            End Get
        End Property

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Sub AddWebMenuRow(ByVal row As WebMenuRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewWebMenuRow() As WebMenuRow
            Return CType(Me.NewRow, WebMenuRow)
        End Function

        Public Sub RemoveWebMenuRow(ByVal row As WebMenuRow)
            Me.Rows.Remove(row)
        End Sub

        Public Function FindByMenuID(ByVal MenuID As Integer) As WebMenuRow
            Return CType(Me.Rows.Find(New Object() {MenuID}), WebMenuRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As WebMenuDataTable = CType(MyBase.Clone, WebMenuDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New WebMenuDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnParentMenuID = MyBase.Columns("ParentMenuID")
            Me.columnMenuText = MyBase.Columns("MenuText")
            Me.columnImageURL = MyBase.Columns("ImageURL")
            Me.columnNavigateURL = MyBase.Columns("NavigateURL")
            Me.columnPopOutImageURL = MyBase.Columns("PopOutImageURL")
            Me.columnSeperatorImageURL = MyBase.Columns("SeperatorImageURL")
            Me.columnHide = MyBase.Columns("Hide")
            Me.columnAutoCreateSubMenusFromContentTypeID = MyBase.Columns("AutoCreateSubMenusFromContentTypeID")
            Me.columnSortIndex = MyBase.Columns("SortIndex")
            Me.columnNavigateURLTarget = MyBase.Columns("NavigateURLTarget")
            Me.columnActualURL = MyBase.Columns("ActualURL")
            Me.columnDomain = MyBase.Columns("Domain")
            Me.columnExternalLink = MyBase.Columns("ExternalLink")
            Me.columnAdvancedCMS = MyBase.Columns("AdvancedCMS")
            Me.columnVirtualPath = MyBase.Columns("VirtualPath")
            Me.columnEntityID = MyBase.Columns("EntityID")
            Me.columnPageID = MyBase.Columns("PageID")
            Me.columnMasterPageThemeName = MyBase.Columns("MasterPageThemeName")
            Me.columnMasterPageLayoutName = MyBase.Columns("MasterPageLayoutName")
            Me.columnMasterPageCustomName = MyBase.Columns("MasterPageCustomName")
            Me.columnContentID = MyBase.Columns("ContentID")
            Me.columnMenuID = MyBase.Columns("MenuID")
        End Sub

        Private Sub InitClass()
            Me.columnParentMenuID = New Global.System.Data.DataColumn("ParentMenuID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParentMenuID)
            Me.columnMenuText = New Global.System.Data.DataColumn("MenuText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMenuText)
            Me.columnImageURL = New Global.System.Data.DataColumn("ImageURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImageURL)
            Me.columnNavigateURL = New Global.System.Data.DataColumn("NavigateURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNavigateURL)
            Me.columnPopOutImageURL = New Global.System.Data.DataColumn("PopOutImageURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPopOutImageURL)
            Me.columnSeperatorImageURL = New Global.System.Data.DataColumn("SeperatorImageURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeperatorImageURL)
            Me.columnHide = New Global.System.Data.DataColumn("Hide", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHide)
            Me.columnAutoCreateSubMenusFromContentTypeID = New Global.System.Data.DataColumn("AutoCreateSubMenusFromContentTypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAutoCreateSubMenusFromContentTypeID)
            Me.columnSortIndex = New Global.System.Data.DataColumn("SortIndex", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSortIndex)
            Me.columnNavigateURLTarget = New Global.System.Data.DataColumn("NavigateURLTarget", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNavigateURLTarget)
            Me.columnActualURL = New Global.System.Data.DataColumn("ActualURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActualURL)
            Me.columnDomain = New Global.System.Data.DataColumn("Domain", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDomain)
            Me.columnExternalLink = New Global.System.Data.DataColumn("ExternalLink", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExternalLink)
            Me.columnAdvancedCMS = New Global.System.Data.DataColumn("AdvancedCMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdvancedCMS)
            Me.columnVirtualPath = New Global.System.Data.DataColumn("VirtualPath", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVirtualPath)
            Me.columnEntityID = New Global.System.Data.DataColumn("EntityID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEntityID)
            Me.columnPageID = New Global.System.Data.DataColumn("PageID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPageID)
            Me.columnMasterPageThemeName = New Global.System.Data.DataColumn("MasterPageThemeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMasterPageThemeName)
            Me.columnMasterPageLayoutName = New Global.System.Data.DataColumn("MasterPageLayoutName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMasterPageLayoutName)
            Me.columnMasterPageCustomName = New Global.System.Data.DataColumn("MasterPageCustomName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMasterPageCustomName)
            Me.columnContentID = New Global.System.Data.DataColumn("ContentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContentID)
            Me.columnMenuID = New Global.System.Data.DataColumn("MenuID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMenuID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnMenuID}, true))
            Me.columnParentMenuID.DefaultValue = CType(0,Integer)
            Me.columnMenuText.DefaultValue = ""
            Me.columnImageURL.DefaultValue = ""
            Me.columnNavigateURL.DefaultValue = ""
            Me.columnPopOutImageURL.DefaultValue = ""
            Me.columnSeperatorImageURL.DefaultValue = ""
            Me.columnHide.DefaultValue = CType(false,Boolean)
            Me.columnAutoCreateSubMenusFromContentTypeID.DefaultValue = CType(0,Integer)
            Me.columnSortIndex.DefaultValue = ""
            Me.columnNavigateURLTarget.DefaultValue = ""
            Me.columnActualURL.DefaultValue = ""
            Me.columnDomain.DefaultValue = ""
            Me.columnExternalLink.DefaultValue = ""
            Me.columnAdvancedCMS.DefaultValue = ""
            Me.columnVirtualPath.DefaultValue = ""
            Me.columnEntityID.DefaultValue = CType(0,Integer)
            Me.columnPageID.DefaultValue = CType(0,Integer)
            Me.columnMasterPageThemeName.DefaultValue = ""
            Me.columnMasterPageLayoutName.DefaultValue = ""
            Me.columnMasterPageCustomName.DefaultValue = ""
            Me.columnContentID.DefaultValue = CType(0,Integer)
            Me.columnMenuID.AutoIncrement = true
            Me.columnMenuID.AutoIncrementSeed = -1
            Me.columnMenuID.AutoIncrementStep = -1
            Me.columnMenuID.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New WebMenuRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(WebMenuRow)
        End Function
    End Class

    Partial Public Class WebMenuRow
        Inherits Global.System.Data.DataRow

        Private tableWebMenu As WebMenuDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableWebMenu = CType(Me.Table, WebMenuDataTable)
        End Sub

        Public Property ParentMenuID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableWebMenu.ParentMenuIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ParentMenuID' in table 'WebMenu' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenu.ParentMenuIDColumn) = value
            End Set
        End Property

        Public Function IsParentMenuIDNull() As Boolean
            Return Me.IsNull(Me.tableWebMenu.ParentMenuIDColumn)
        End Function

        Public Sub SetParentMenuIDNull()
            Me(Me.tableWebMenu.ParentMenuIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MenuText() As String
            Get
                Try
                    Return CType(Me(Me.tableWebMenu.MenuTextColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MenuText' in table 'WebMenu' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenu.MenuTextColumn) = value
            End Set
        End Property

        Public Function IsMenuTextNull() As Boolean
            Return Me.IsNull(Me.tableWebMenu.MenuTextColumn)
        End Function

        Public Sub SetMenuTextNull()
            Me(Me.tableWebMenu.MenuTextColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ImageURL() As String
            Get
                Try
                    Return CType(Me(Me.tableWebMenu.ImageURLColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ImageURL' in table 'WebMenu' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenu.ImageURLColumn) = value
            End Set
        End Property

        Public Function IsImageURLNull() As Boolean
            Return Me.IsNull(Me.tableWebMenu.ImageURLColumn)
        End Function

        Public Sub SetImageURLNull()
            Me(Me.tableWebMenu.ImageURLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property NavigateURL() As String
            Get
                Try
                    Return CType(Me(Me.tableWebMenu.NavigateURLColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NavigateURL' in table 'WebMenu' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenu.NavigateURLColumn) = value
            End Set
        End Property

        Public Function IsNavigateURLNull() As Boolean
            Return Me.IsNull(Me.tableWebMenu.NavigateURLColumn)
        End Function

        Public Sub SetNavigateURLNull()
            Me(Me.tableWebMenu.NavigateURLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PopOutImageURL() As String
            Get
                Try
                    Return CType(Me(Me.tableWebMenu.PopOutImageURLColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PopOutImageURL' in table 'WebMenu' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenu.PopOutImageURLColumn) = value
            End Set
        End Property

        Public Function IsPopOutImageURLNull() As Boolean
            Return Me.IsNull(Me.tableWebMenu.PopOutImageURLColumn)
        End Function

        Public Sub SetPopOutImageURLNull()
            Me(Me.tableWebMenu.PopOutImageURLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property SeperatorImageURL() As String
            Get
                Try
                    Return CType(Me(Me.tableWebMenu.SeperatorImageURLColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SeperatorImageURL' in table 'WebMenu' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenu.SeperatorImageURLColumn) = value
            End Set
        End Property

        Public Function IsSeperatorImageURLNull() As Boolean
            Return Me.IsNull(Me.tableWebMenu.SeperatorImageURLColumn)
        End Function

        Public Sub SetSeperatorImageURLNull()
            Me(Me.tableWebMenu.SeperatorImageURLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Hide() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableWebMenu.HideColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Hide' in table 'WebMenu' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenu.HideColumn) = value
            End Set
        End Property

        Public Function IsHideNull() As Boolean
            Return Me.IsNull(Me.tableWebMenu.HideColumn)
        End Function

        Public Sub SetHideNull()
            Me(Me.tableWebMenu.HideColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property AutoCreateSubMenusFromContentTypeID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableWebMenu.AutoCreateSubMenusFromContentTypeIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AutoCreateSubMenusFromContentTypeID' in table 'WebMenu' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenu.AutoCreateSubMenusFromContentTypeIDColumn) = value
            End Set
        End Property

        Public Function IsAutoCreateSubMenusFromContentTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableWebMenu.AutoCreateSubMenusFromContentTypeIDColumn)
        End Function

        Public Sub SetAutoCreateSubMenusFromContentTypeIDNull()
            Me(Me.tableWebMenu.AutoCreateSubMenusFromContentTypeIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property SortIndex() As String
            Get
                Try
                    Return CType(Me(Me.tableWebMenu.SortIndexColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SortIndex' in table 'WebMenu' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenu.SortIndexColumn) = value
            End Set
        End Property

        Public Function IsSortIndexNull() As Boolean
            Return Me.IsNull(Me.tableWebMenu.SortIndexColumn)
        End Function

        Public Sub SetSortIndexNull()
            Me(Me.tableWebMenu.SortIndexColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property NavigateURLTarget() As String
            Get
                Try
                    Return CType(Me(Me.tableWebMenu.NavigateURLTargetColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NavigateURLTarget' in table 'WebMenu' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenu.NavigateURLTargetColumn) = value
            End Set
        End Property

        Public Function IsNavigateURLTargetNull() As Boolean
            Return Me.IsNull(Me.tableWebMenu.NavigateURLTargetColumn)
        End Function

        Public Sub SetNavigateURLTargetNull()
            Me(Me.tableWebMenu.NavigateURLTargetColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ActualURL() As String
            Get
                Try
                    Return CType(Me(Me.tableWebMenu.ActualURLColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActualURL' in table 'WebMenu' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenu.ActualURLColumn) = value
            End Set
        End Property

        Public Function IsActualURLNull() As Boolean
            Return Me.IsNull(Me.tableWebMenu.ActualURLColumn)
        End Function

        Public Sub SetActualURLNull()
            Me(Me.tableWebMenu.ActualURLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property Domain() As String
            Get
                Try
                    Return CType(Me(Me.tableWebMenu.DomainColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Domain' in table 'WebMenu' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenu.DomainColumn) = value
            End Set
        End Property

        Public Function IsDomainNull() As Boolean
            Return Me.IsNull(Me.tableWebMenu.DomainColumn)
        End Function

        Public Sub SetDomainNull()
            Me(Me.tableWebMenu.DomainColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ExternalLink() As String
            Get
                Try
                    Return CType(Me(Me.tableWebMenu.ExternalLinkColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExternalLink' in table 'WebMenu' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenu.ExternalLinkColumn) = value
            End Set
        End Property

        Public Function IsExternalLinkNull() As Boolean
            Return Me.IsNull(Me.tableWebMenu.ExternalLinkColumn)
        End Function

        Public Sub SetExternalLinkNull()
            Me(Me.tableWebMenu.ExternalLinkColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property AdvancedCMS() As String
            Get
                Try
                    Return CType(Me(Me.tableWebMenu.AdvancedCMSColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AdvancedCMS' in table 'WebMenu' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenu.AdvancedCMSColumn) = value
            End Set
        End Property

        Public Function IsAdvancedCMSNull() As Boolean
            Return Me.IsNull(Me.tableWebMenu.AdvancedCMSColumn)
        End Function

        Public Sub SetAdvancedCMSNull()
            Me(Me.tableWebMenu.AdvancedCMSColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property VirtualPath() As String
            Get
                Try
                    Return CType(Me(Me.tableWebMenu.VirtualPathColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VirtualPath' in table 'WebMenu' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenu.VirtualPathColumn) = value
            End Set
        End Property

        Public Function IsVirtualPathNull() As Boolean
            Return Me.IsNull(Me.tableWebMenu.VirtualPathColumn)
        End Function

        Public Sub SetVirtualPathNull()
            Me(Me.tableWebMenu.VirtualPathColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property EntityID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableWebMenu.EntityIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EntityID' in table 'WebMenu' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenu.EntityIDColumn) = value
            End Set
        End Property

        Public Function IsEntityIDNull() As Boolean
            Return Me.IsNull(Me.tableWebMenu.EntityIDColumn)
        End Function

        Public Sub SetEntityIDNull()
            Me(Me.tableWebMenu.EntityIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property PageID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableWebMenu.PageIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PageID' in table 'WebMenu' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenu.PageIDColumn) = value
            End Set
        End Property

        Public Function IsPageIDNull() As Boolean
            Return Me.IsNull(Me.tableWebMenu.PageIDColumn)
        End Function

        Public Sub SetPageIDNull()
            Me(Me.tableWebMenu.PageIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MasterPageThemeName() As String
            Get
                Try
                    Return CType(Me(Me.tableWebMenu.MasterPageThemeNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MasterPageThemeName' in table 'WebMenu' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenu.MasterPageThemeNameColumn) = value
            End Set
        End Property

        Public Function IsMasterPageThemeNameNull() As Boolean
            Return Me.IsNull(Me.tableWebMenu.MasterPageThemeNameColumn)
        End Function

        Public Sub SetMasterPageThemeNameNull()
            Me(Me.tableWebMenu.MasterPageThemeNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MasterPageLayoutName() As String
            Get
                Try
                    Return CType(Me(Me.tableWebMenu.MasterPageLayoutNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MasterPageLayoutName' in table 'WebMenu' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenu.MasterPageLayoutNameColumn) = value
            End Set
        End Property

        Public Function IsMasterPageLayoutNameNull() As Boolean
            Return Me.IsNull(Me.tableWebMenu.MasterPageLayoutNameColumn)
        End Function

        Public Sub SetMasterPageLayoutNameNull()
            Me(Me.tableWebMenu.MasterPageLayoutNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MasterPageCustomName() As String
            Get
                Try
                    Return CType(Me(Me.tableWebMenu.MasterPageCustomNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MasterPageCustomName' in table 'WebMenu' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenu.MasterPageCustomNameColumn) = value
            End Set
        End Property

        Public Function IsMasterPageCustomNameNull() As Boolean
            Return Me.IsNull(Me.tableWebMenu.MasterPageCustomNameColumn)
        End Function

        Public Sub SetMasterPageCustomNameNull()
            Me(Me.tableWebMenu.MasterPageCustomNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property ContentID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableWebMenu.ContentIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContentID' in table 'WebMenu' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenu.ContentIDColumn) = value
            End Set
        End Property

        Public Function IsContentIDNull() As Boolean
            Return Me.IsNull(Me.tableWebMenu.ContentIDColumn)
        End Function

        Public Sub SetContentIDNull()
            Me(Me.tableWebMenu.ContentIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Property MenuID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableWebMenu.MenuIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MenuID' in table 'WebMenu' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebMenu.MenuIDColumn) = value
            End Set
        End Property

        Public Function IsMenuIDNull() As Boolean
            Return Me.IsNull(Me.tableWebMenu.MenuIDColumn)
        End Function

        Public Sub SetMenuIDNull()
            Me(Me.tableWebMenu.MenuIDColumn) = Global.System.Convert.DBNull
        End Sub

    End Class
End Class
