' Holds the settings that a form's designer gives a manager for the dsAdCampaignItem adapters.
' These are an update ordering, a flag for backing up the data set before an update, and a shared
' connection. The class only stores these values behind plain properties and runs no update
' itself.
Namespace dsAdCampaignItemTableAdapters

    '''<summary>
    '''The designer's TableAdapterManager for dsAdCampaignItem: the settings frmAdCampaign's InitializeComponent gives it.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class TableAdapterManager
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Because its type is an enum whose first member is 0, the field starts as
        ''' InsertUpdateDelete until the setter changes it.
        ''' </summary>
        Private _updateOrder As UpdateOrderOption

        ''' <summary>
        ''' Starts False until the designer or a caller sets it.
        ''' </summary>
        Private _backupDataSetBeforeUpdate As Boolean

        Private _connection As Global.System.Data.IDbConnection

        Public Property UpdateOrder() As UpdateOrderOption
            Get
                Return Me._updateOrder
            End Get
            Set(ByVal value As UpdateOrderOption)
                Me._updateOrder = value
            End Set
        End Property

        Public Property BackupDataSetBeforeUpdate() As Boolean
            Get
                Return Me._backupDataSetBeforeUpdate
            End Get
            Set(ByVal value As Boolean)
                Me._backupDataSetBeforeUpdate = value
            End Set
        End Property

        ''' <summary>
        ''' Hidden from the property grid and typed as the general IDbConnection. It is Nothing
        ''' until a caller assigns one.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)>
        Public Property Connection() As Global.System.Data.IDbConnection
            Get
                Return Me._connection
            End Get
            Set(ByVal value As Global.System.Data.IDbConnection)
                Me._connection = value
            End Set
        End Property

        ''' <summary>
        ''' The explicit values 0 and 1 make an integer stored for this setting map back to the same
        ''' member every time.
        ''' </summary>
        Public Enum UpdateOrderOption
            InsertUpdateDelete = 0
            UpdateInsertDelete = 1
        End Enum
    End Class

End Namespace
