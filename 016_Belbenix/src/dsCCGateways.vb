''' <summary>
''' Typed DataSet dsCCGateways: CCGateways.
''' Tables and columns are those that CCGatewaysTableAdapter, IG_CCGateway, IG_CreditCardPaymentBatching, frmCCGateways and others select and read (designer TableMappings, SELECT text,
''' typed row members); the column types follow the adapters' SqlParameters.
''' </summary>
<System.Serializable(), System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.Xml.Serialization.XmlRootAttribute("dsCCGateways")>
Partial Public Class dsCCGateways
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Field behind the CCGateways property. It must point at the same table object that sits in
    ''' Tables, which is why Clone calls InitVars to read it again.
    ''' </summary>
    Private tableCCGateways As CCGatewaysDataTable

    ''' <summary>
    ''' Builds the one-table set: it sets the set's name and XML namespace, then creates the
    ''' CCGateways table and adds it to Tables, so the typed property and Tables("CCGateways") refer
    ''' to the same object.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsCCGateways"
        Me.Namespace = "http://www.tempuri.org/dsCCGateways.xsd"
        Me.tableCCGateways = New CCGatewaysDataTable()
        ' Registering the table in Tables is what makes it part of the set's XML output and of
        ' what Clone copies.
        MyBase.Tables.Add(Me.tableCCGateways)
    End Sub

    ''' <summary>
    ''' Returns the cached field and does no lookup. If other code replaces the table in Tables,
    ''' this value stays on the old object until InitVars runs.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property CCGateways() As CCGatewaysDataTable
        Get
            Return Me.tableCCGateways
        End Get
    End Property

    ''' <summary>
    ''' DataSet.Clone copies the schema and none of the rows. After the base call yields a new
    ''' dsCCGateways, InitVars points that clone's field at the CCGatewaysDataTable in the clone's
    ''' own Tables, so the typed property returns the clone's table.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsCCGateways = CType(MyBase.Clone, dsCCGateways)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Looks the table up by the name "CCGateways". If no such table is present, the field becomes
    ''' Nothing. If one is present but of another type, the CType throws InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableCCGateways = CType(MyBase.Tables("CCGateways"), CCGatewaysDataTable)
    End Sub

    ''' <summary>
    ''' Signature of the four typed row events on CCGatewaysDataTable. e carries the row already
    ''' cast to CCGatewaysRow and the DataRowAction reported by the base event.
    ''' </summary>
    Public Delegate Sub CCGatewaysRowChangeEventHandler(ByVal sender As Object, ByVal e As CCGatewaysRowChangeEvent)

    <System.Serializable()>
    Partial Public Class CCGatewaysDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Adds twelve columns in a fixed order, and AddCCGatewaysRow's ItemArray relies on
        ''' ordinals 0 to 11, so any insert or reorder here must be matched there. No key, unique or
        ''' non-null constraint is set, so every column accepts DBNull and duplicate CCGatewayID
        ''' values are not rejected.
        ''' </summary>
        Public Sub New()
            MyBase.New("CCGateways")
            Me.Columns.Add("CCGatewayID", GetType(Integer))
            Me.Columns.Add("EntityID", GetType(Integer))
            Me.Columns.Add("Name", GetType(String))
            Me.Columns.Add("GatewayTypeID", GetType(Integer))
            Me.Columns.Add("AuthNet_APILogin", GetType(String))
            Me.Columns.Add("AuthNet_Password", GetType(String))
            Me.Columns.Add("AuthNet_APITranKey", GetType(String))
            Me.Columns.Add("TPN_VendorCode", GetType(String))
            Me.Columns.Add("TPN_Password", GetType(String))
            Me.Columns.Add("TPN_EncryptKey", GetType(String))
            Me.Columns.Add("PayPal_Username", GetType(String))
            Me.Columns.Add("PayPal_IP", GetType(String))
        End Sub

        ''' <summary>
        ''' Each column property looks its column up by name on every call. If a name here and in
        ''' the constructor ever differ, this returns Nothing and the typed row accessors fail.
        ''' </summary>
        Public ReadOnly Property CCGatewayIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("CCGatewayID")
            End Get
        End Property

        Public ReadOnly Property EntityIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("EntityID")
            End Get
        End Property

        Public ReadOnly Property NameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("Name")
            End Get
        End Property

        Public ReadOnly Property GatewayTypeIDColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("GatewayTypeID")
            End Get
        End Property

        Public ReadOnly Property AuthNet_APILoginColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AuthNet_APILogin")
            End Get
        End Property

        Public ReadOnly Property AuthNet_PasswordColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AuthNet_Password")
            End Get
        End Property

        Public ReadOnly Property AuthNet_APITranKeyColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("AuthNet_APITranKey")
            End Get
        End Property

        Public ReadOnly Property TPN_VendorCodeColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TPN_VendorCode")
            End Get
        End Property

        Public ReadOnly Property TPN_PasswordColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TPN_Password")
            End Get
        End Property

        Public ReadOnly Property TPN_EncryptKeyColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("TPN_EncryptKey")
            End Get
        End Property

        Public ReadOnly Property PayPal_UsernameColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PayPal_Username")
            End Get
        End Property

        Public ReadOnly Property PayPal_IPColumn() As System.Data.DataColumn
            Get
                Return Me.Columns("PayPal_IP")
            End Get
        End Property

        ''' <summary>
        ''' Counts everything in Rows, including rows marked Deleted that have not yet been
        ''' accepted, so it can exceed the number of live gateways.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Indexes Rows by position and casts the result. An index outside 0 to Count − 1 throws
        ''' IndexOutOfRangeException.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As CCGatewaysRow
            Get
                Return CType(Me.Rows(index), CCGatewaysRow)
            End Get
        End Property

        ''' <summary>
        ''' These are raised from the OnRow overrides below, each after the base handler has run, so
        ''' DataTable's own untyped events fire before these typed ones.
        ''' </summary>
        Public Event CCGatewaysRowChanging As CCGatewaysRowChangeEventHandler
        Public Event CCGatewaysRowChanged As CCGatewaysRowChangeEventHandler
        Public Event CCGatewaysRowDeleting As CCGatewaysRowChangeEventHandler
        Public Event CCGatewaysRowDeleted As CCGatewaysRowChangeEventHandler

        ''' <summary>
        ''' The row must come from NewCCGatewaysRow on this table and must not be attached yet. A
        ''' row of another table, or one already added, makes Rows.Add throw ArgumentException.
        ''' </summary>
        Public Overloads Sub AddCCGatewaysRow(ByVal row As CCGatewaysRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Builds and attaches a row in one call. The Integer parameters cannot carry DBNull, so a
        ''' gateway with a null ID or type must be built with NewCCGatewaysRow, the Set...Null
        ''' methods and the one-argument overload.
        ''' </summary>
        Public Overloads Function AddCCGatewaysRow(ByVal CCGatewayID As Integer, ByVal EntityID As Integer, ByVal Name As String, ByVal GatewayTypeID As Integer, ByVal AuthNet_APILogin As String, ByVal AuthNet_Password As String, ByVal AuthNet_APITranKey As String, ByVal TPN_VendorCode As String, ByVal TPN_Password As String, ByVal TPN_EncryptKey As String, ByVal PayPal_Username As String, ByVal PayPal_IP As String) As CCGatewaysRow
            Dim row As CCGatewaysRow = CType(Me.NewRow, CCGatewaysRow)
            ' The array order is the constructor's column order, for example index 0 CCGatewayID,
            ' 3 GatewayTypeID and 11 PayPal_IP. Two swapped arguments of the same type are stored
            ' without error.
            row.ItemArray = New Object() {CCGatewayID, EntityID, Name, GatewayTypeID, AuthNet_APILogin, AuthNet_Password, AuthNet_APITranKey, TPN_VendorCode, TPN_Password, TPN_EncryptKey, PayPal_Username, PayPal_IP}
            Me.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Returns a detached row that already has all twelve columns, each DBNull at first because
        ''' no column defaults are set. The row joins the table only when it is passed to
        ''' AddCCGatewaysRow.
        ''' </summary>
        Public Function NewCCGatewaysRow() As CCGatewaysRow
            Return CType(Me.NewRow, CCGatewaysRow)
        End Function

        ''' <summary>
        ''' Rows.Remove drops the row at once instead of marking it Deleted. Unlike row.Delete(),
        ''' this leaves no Deleted row for a later data-adapter update to turn into a delete.
        ''' </summary>
        Public Sub RemoveCCGatewaysRow(ByVal row As CCGatewaysRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Enumerates Rows, so For Each yields Object items that need a cast to CCGatewaysRow.
        ''' Adding or removing rows during the loop makes the enumerator throw
        ''' InvalidOperationException.
        ''' </summary>
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Used when the table is cloned or copied, so the copy is again a CCGatewaysDataTable
        ''' whose constructor rebuilds the twelve columns.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New CCGatewaysDataTable()
        End Function

        ''' <summary>
        ''' Makes NewRow produce CCGatewaysRow instances. The CType casts in Item, AddCCGatewaysRow
        ''' and NewCCGatewaysRow depend on this.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New CCGatewaysRow(builder)
        End Function

        ''' <summary>
        ''' Reports the row type the base class uses when it builds row arrays, such as those from
        ''' Select, so those arrays hold CCGatewaysRow.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(CCGatewaysRow)
        End Function

        ''' <summary>
        ''' Calls the base first so the untyped RowChanged handlers run, then wraps e.Row in the
        ''' typed event. e.Action is passed through unchanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent CCGatewaysRowChanged(Me, New CCGatewaysRowChangeEvent(CType(e.Row, CCGatewaysRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CCGatewaysRowChanging(Me, New CCGatewaysRowChangeEvent(CType(e.Row, CCGatewaysRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CCGatewaysRowDeleted(Me, New CCGatewaysRowChangeEvent(CType(e.Row, CCGatewaysRow), e.Action))
        End Sub

        ''' <summary>
        ''' Runs before the row is marked Deleted, so CCGatewaysRowDeleting handlers can still read
        ''' its current values. Reading the current version of a Deleted row throws
        ''' DeletedRowInaccessibleException.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CCGatewaysRowDeleting(Me, New CCGatewaysRowChangeEvent(CType(e.Row, CCGatewaysRow), e.Action))
        End Sub
    End Class

    Partial Public Class CCGatewaysRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Owning table, cached once in the constructor so each accessor reaches its column without
        ''' a cast.
        ''' </summary>
        Private tableCCGateways As CCGatewaysDataTable

        ''' <summary>
        ''' Reached only through NewRowFromBuilder. Me.Table is already set by the base constructor,
        ''' so the CType here yields the owning CCGatewaysDataTable.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCCGateways = CType(Me.Table, CCGatewaysDataTable)
        End Sub

        ''' <summary>
        ''' When the column holds DBNull, this getter's CType throws InvalidCastException. A new row
        ''' starts as DBNull, so check IsCCGatewayIDNull before reading.
        ''' </summary>
        Public Property CCGatewayID() As Integer
            Get
                Return CType(Me(Me.tableCCGateways.CCGatewayIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCCGateways.CCGatewayIDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Returns True when the stored value is DBNull. Each Is...Null method in this row tests
        ''' its own column the same way.
        ''' </summary>
        Public Function IsCCGatewayIDNull() As Boolean
            Return Me.IsNull(Me.tableCCGateways.CCGatewayIDColumn)
        End Function

        ''' <summary>
        ''' Storing DBNull is the only way to clear this column, since the Integer setter cannot
        ''' take a null.
        ''' </summary>
        Public Sub SetCCGatewayIDNull()
            Me(Me.tableCCGateways.CCGatewayIDColumn) = System.Convert.DBNull
        End Sub

        Public Property EntityID() As Integer
            Get
                Return CType(Me(Me.tableCCGateways.EntityIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCCGateways.EntityIDColumn) = value
            End Set
        End Property

        Public Function IsEntityIDNull() As Boolean
            Return Me.IsNull(Me.tableCCGateways.EntityIDColumn)
        End Function

        Public Sub SetEntityIDNull()
            Me(Me.tableCCGateways.EntityIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' String getters also throw InvalidCastException on DBNull rather than returning Nothing
        ''' or an empty string, so IsNameNull must be checked first.
        ''' </summary>
        Public Property Name() As String
            Get
                Return CType(Me(Me.tableCCGateways.NameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCCGateways.NameColumn) = value
            End Set
        End Property

        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableCCGateways.NameColumn)
        End Function

        Public Sub SetNameNull()
            Me(Me.tableCCGateways.NameColumn) = System.Convert.DBNull
        End Sub

        Public Property GatewayTypeID() As Integer
            Get
                Return CType(Me(Me.tableCCGateways.GatewayTypeIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCCGateways.GatewayTypeIDColumn) = value
            End Set
        End Property

        Public Function IsGatewayTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableCCGateways.GatewayTypeIDColumn)
        End Function

        Public Sub SetGatewayTypeIDNull()
            Me(Me.tableCCGateways.GatewayTypeIDColumn) = System.Convert.DBNull
        End Sub

        Public Property AuthNet_APILogin() As String
            Get
                Return CType(Me(Me.tableCCGateways.AuthNet_APILoginColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCCGateways.AuthNet_APILoginColumn) = value
            End Set
        End Property

        Public Function IsAuthNet_APILoginNull() As Boolean
            Return Me.IsNull(Me.tableCCGateways.AuthNet_APILoginColumn)
        End Function

        Public Sub SetAuthNet_APILoginNull()
            Me(Me.tableCCGateways.AuthNet_APILoginColumn) = System.Convert.DBNull
        End Sub

        Public Property AuthNet_Password() As String
            Get
                Return CType(Me(Me.tableCCGateways.AuthNet_PasswordColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCCGateways.AuthNet_PasswordColumn) = value
            End Set
        End Property

        Public Function IsAuthNet_PasswordNull() As Boolean
            Return Me.IsNull(Me.tableCCGateways.AuthNet_PasswordColumn)
        End Function

        Public Sub SetAuthNet_PasswordNull()
            Me(Me.tableCCGateways.AuthNet_PasswordColumn) = System.Convert.DBNull
        End Sub

        Public Property AuthNet_APITranKey() As String
            Get
                Return CType(Me(Me.tableCCGateways.AuthNet_APITranKeyColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCCGateways.AuthNet_APITranKeyColumn) = value
            End Set
        End Property

        Public Function IsAuthNet_APITranKeyNull() As Boolean
            Return Me.IsNull(Me.tableCCGateways.AuthNet_APITranKeyColumn)
        End Function

        Public Sub SetAuthNet_APITranKeyNull()
            Me(Me.tableCCGateways.AuthNet_APITranKeyColumn) = System.Convert.DBNull
        End Sub

        Public Property TPN_VendorCode() As String
            Get
                Return CType(Me(Me.tableCCGateways.TPN_VendorCodeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCCGateways.TPN_VendorCodeColumn) = value
            End Set
        End Property

        Public Function IsTPN_VendorCodeNull() As Boolean
            Return Me.IsNull(Me.tableCCGateways.TPN_VendorCodeColumn)
        End Function

        Public Sub SetTPN_VendorCodeNull()
            Me(Me.tableCCGateways.TPN_VendorCodeColumn) = System.Convert.DBNull
        End Sub

        Public Property TPN_Password() As String
            Get
                Return CType(Me(Me.tableCCGateways.TPN_PasswordColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCCGateways.TPN_PasswordColumn) = value
            End Set
        End Property

        Public Function IsTPN_PasswordNull() As Boolean
            Return Me.IsNull(Me.tableCCGateways.TPN_PasswordColumn)
        End Function

        Public Sub SetTPN_PasswordNull()
            Me(Me.tableCCGateways.TPN_PasswordColumn) = System.Convert.DBNull
        End Sub

        Public Property TPN_EncryptKey() As String
            Get
                Return CType(Me(Me.tableCCGateways.TPN_EncryptKeyColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCCGateways.TPN_EncryptKeyColumn) = value
            End Set
        End Property

        Public Function IsTPN_EncryptKeyNull() As Boolean
            Return Me.IsNull(Me.tableCCGateways.TPN_EncryptKeyColumn)
        End Function

        Public Sub SetTPN_EncryptKeyNull()
            Me(Me.tableCCGateways.TPN_EncryptKeyColumn) = System.Convert.DBNull
        End Sub

        Public Property PayPal_Username() As String
            Get
                Return CType(Me(Me.tableCCGateways.PayPal_UsernameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCCGateways.PayPal_UsernameColumn) = value
            End Set
        End Property

        Public Function IsPayPal_UsernameNull() As Boolean
            Return Me.IsNull(Me.tableCCGateways.PayPal_UsernameColumn)
        End Function

        Public Sub SetPayPal_UsernameNull()
            Me(Me.tableCCGateways.PayPal_UsernameColumn) = System.Convert.DBNull
        End Sub

        Public Property PayPal_IP() As String
            Get
                Return CType(Me(Me.tableCCGateways.PayPal_IPColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCCGateways.PayPal_IPColumn) = value
            End Set
        End Property

        Public Function IsPayPal_IPNull() As Boolean
            Return Me.IsNull(Me.tableCCGateways.PayPal_IPColumn)
        End Function

        ''' <summary>
        ''' Clears PayPal_IP to DBNull, the same route every Set...Null method in this row uses for
        ''' its column.
        ''' </summary>
        Public Sub SetPayPal_IPNull()
            Me(Me.tableCCGateways.PayPal_IPColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event argument for the four typed gateway row events. It holds the row and action given at
    ''' construction and exposes them read-only.
    ''' </summary>
    Public Class CCGatewaysRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As CCGatewaysRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As CCGatewaysRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As CCGatewaysRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
