' Fills the typed AdCampaignItem table by selecting every column of the AdCampaignItem database
' table, and creates its SQL connection and data adapter only when they are first needed. Fill
' builds its adapter on the Connection property. Assigning a new connection discards the cached
' adapter, so the next Fill rebuilds it against that connection. ClearBeforeFill decides whether
' Fill empties the target table before loading or adds the fetched rows to the rows it already
' holds.
Namespace dsAdCampaignItemTableAdapters

    '''<summary>
    '''The connection and command that read dsAdCampaignItem.AdCampaignItem (frmAdCampaign's designer component).
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)>
    Public Class AdCampaignItemTableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Created by the first Fill and reused after that; it stays bound to the connection it was
        ''' built with until the Connection setter clears it.
        ''' </summary>
        Private _adapter As Global.System.Data.SqlClient.SqlDataAdapter

        Private _connection As Global.System.Data.SqlClient.SqlConnection

        ''' <summary>
        ''' Set to True by the constructor, so the default Fill replaces the table's contents.
        ''' </summary>
        Private _clearBeforeFill As Boolean

        Public Sub New()
            MyBase.New()
            Me.ClearBeforeFill = True
        End Sub

        ''' <summary>
        ''' On first read with no connection assigned, builds one from a fixed connection string.
        ''' Assigning Nothing makes the next read build that default again.
        ''' </summary>
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me._connection = New Global.System.Data.SqlClient.SqlConnection("Data Source=sqlserver.example;Initial Catalog=cwtdb;Persist Security In" & _
                        "fo=True;User ID=app_user;Password=""<password>""")
                End If
                Return Me._connection
            End Get
            Set(ByVal value As Global.System.Data.SqlClient.SqlConnection)
                Me._connection = value
                ' Dropping the adapter is required because it holds the old connection; without
                ' this, Fill would keep querying through the previous connection.
                Me._adapter = Nothing
            End Set
        End Property

        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set(ByVal value As Boolean)
                Me._clearBeforeFill = value
            End Set
        End Property

        Public Overloads Overridable Function Fill(ByVal dataTable As dsAdCampaignItem.AdCampaignItemDataTable) As Integer
            If (Me._adapter Is Nothing) Then
                Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter("SELECT * FROM AdCampaignItem", Me.Connection)
            End If
            ' When False, nothing is removed, and the fetched rows are added next to whatever the
            ' table already contains.
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            ' Returns the number of rows loaded. The adapter opens the connection itself if it is
            ' closed and returns it to that closed state afterwards.
            Return Me._adapter.Fill(dataTable)
        End Function
    End Class

End Namespace
