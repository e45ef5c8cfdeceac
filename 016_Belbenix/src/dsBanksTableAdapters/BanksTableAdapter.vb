' Loads and saves the Banks table of dsBanks through a SqlDataAdapter that is built on first use.
' Fill and Update both reach the adapter through the Adapter property, which runs InitAdapter
' once. InitAdapter reads Connection, and Connection falls back to InitConnection's fixed
' connection string when none has been assigned. Assigning Connection pushes it onto all four
' commands, and UPDATE and DELETE find the stored row by its original BankID.
Namespace dsBanksTableAdapters

    '''<summary>
    '''The connection and commands that read and save dsBanks.Banks (frmBanks sets Connection before Update).
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)>
    Public Class BanksTableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Stays Nothing until the Adapter property first runs InitAdapter.
        ''' </summary>
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter

        Private _connection As Global.System.Data.SqlClient.SqlConnection

        Private _clearBeforeFill As Boolean

        Public Sub New()
            MyBase.New()
            Me.ClearBeforeFill = True
        End Sub

        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter()
                End If
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection()
                End If
                Return Me._connection
            End Get
            Set(ByVal value As Global.System.Data.SqlClient.SqlConnection)
                ' The field is stored before Adapter is touched. If the adapter does not exist
                ' yet, InitAdapter then picks up this connection instead of building the default
                ' one.
                Me._connection = value
                Me.Adapter.SelectCommand.Connection = value
                Me.Adapter.InsertCommand.Connection = value
                Me.Adapter.UpdateCommand.Connection = value
                Me.Adapter.DeleteCommand.Connection = value
            End Set
        End Property

        ''' <summary>
        ''' The constructor defaults this to True. When it is False, Fill appends to the rows
        ''' already present, and since BanksDataTable has no primary key, a second fill duplicates
        ''' every bank.
        ''' </summary>
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set(ByVal value As Boolean)
                Me._clearBeforeFill = value
            End Set
        End Property

        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            ' "Table" is the name the adapter gives the first result set. Update(dataTable) finds
            ' this mapping through DataSetTable "Banks", so the table must keep that name.
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Banks"
            tableMapping.ColumnMappings.Add("BankID", "BankID")
            tableMapping.ColumnMappings.Add("BankName", "BankName")
            tableMapping.ColumnMappings.Add("RoutingNumber", "RoutingNumber")
            tableMapping.ColumnMappings.Add("ProfileID", "ProfileID")
            tableMapping.ColumnMappings.Add("MDGPBankID", "MDGPBankID")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.SelectCommand = New Global.System.Data.SqlClient.SqlCommand("SELECT * FROM Banks ORDER BY BankName", Me.Connection)
            ' The trailing SELECT returns the row just inserted, and the command's default
            ' UpdatedRowSource copies it back into the DataRow, so the new row receives its
            ' generated BankID.
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand("INSERT INTO [Banks] ([BankName], [RoutingNumber], [ProfileID], [MDGPBankID]) VALUES (@BankName, @RoutingNumber, @ProfileID, @MDGPBankID);" & _
                " SELECT * FROM Banks WHERE (BankID = SCOPE_IDENTITY())", Me.Connection)
            Me.AddValueParameters(Me._adapter.InsertCommand)
            ' Only the original BankID is compared, so the latest save overwrites the other
            ' columns. If no row matches, the adapter raises a concurrency error.
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand("UPDATE [Banks] SET [BankName] = @BankName, [RoutingNumber] = @RoutingNumber, [ProfileID] = @ProfileID, [MDGPBankID] = @MDGPBankID" & _
                " WHERE ([BankID] = @Original_BankID)", Me.Connection)
            Me.AddValueParameters(Me._adapter.UpdateCommand)
            ' DataRowVersion.Original takes BankID as it was when loaded, so the statement targets
            ' the stored row even if BankID was changed in memory.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BankID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand("DELETE FROM [Banks] WHERE ([BankID] = @Original_BankID)", Me.Connection)
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BankID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        End Sub

        ''' <summary>
        ''' Parameter names must match the INSERT and UPDATE placeholders. Each parameter reads the
        ''' current value of the column with the same name, and size 0 lets the provider size
        ''' NVarChar values itself.
        ''' </summary>
        Private Sub AddValueParameters(ByVal cmd As Global.System.Data.SqlClient.SqlCommand)
            cmd.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankName", Global.System.Data.SqlDbType.NVarChar, 0, "BankName"))
            cmd.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RoutingNumber", Global.System.Data.SqlDbType.NVarChar, 0, "RoutingNumber"))
            cmd.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProfileID", Global.System.Data.SqlDbType.Int, 0, "ProfileID"))
            cmd.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MDGPBankID", Global.System.Data.SqlDbType.NVarChar, 0, "MDGPBankID"))
        End Sub

        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = "Data Source=sqlserver.example;Initial Catalog=cwtdb;Persist Security In" & _
                "fo=True;User ID=app_user;Password=""<password>"""
        End Sub

        ''' <summary>
        ''' Returns the number of rows added. The adapter opens and closes the connection itself
        ''' when it is closed.
        ''' </summary>
        Public Overloads Overridable Function Fill(ByVal dataTable As dsBanks.BanksDataTable) As Integer
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            Return Me.Adapter.Fill(dataTable)
        End Function

        ''' <summary>
        ''' Sends each added, modified and deleted row through its matching command and returns the
        ''' number of rows affected. Rows are accepted afterwards, so calling it again sends
        ''' nothing.
        ''' </summary>
        Public Overloads Overridable Function Update(ByVal dataTable As dsBanks.BanksDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
    End Class

End Namespace
