''' <summary>
''' Holds one budget type record: an identifier, a type name, a description and audit fields. Each
''' setter stores its value and then passes the property's name to the base class's
''' OnPropertyChanged, and all six properties carry WC_DataStructure(True). WC_Budget refers to a
''' type by BudgetTypeID but keeps its own BudgetType string, which changes here do not update.
''' </summary>
Public Class WC_BudgetType
    Inherits WC_DataStructureBase

    Private mint_BudgetTypeID As Integer = 0
    Private mstr_BudgetType As String = ""
    Private mstr_Descr As String = ""
    ''' <summary>
    ''' Both dates default to Date.Today at the moment the instance is created. They are not updated
    ''' when other properties change.
    ''' </summary>
    Private mdte_DateCreated As Date = Date.Today
    Private mdte_DateChanged As Date = Date.Today
    Private mstr_ChangedBy As String = ""

    <WC_DataStructure(True)>
    Public Property BudgetTypeID() As Integer
        Get
            Return mint_BudgetTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_BudgetTypeID = Value
            OnPropertyChanged("BudgetTypeID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property BudgetType() As String
        Get
            Return mstr_BudgetType
        End Get
        Set(ByVal Value As String)
            mstr_BudgetType = Value
            OnPropertyChanged("BudgetType")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal Value As String)
            mstr_Descr = Value
            OnPropertyChanged("Descr")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateCreated() As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(ByVal Value As Date)
            mdte_DateCreated = Value
            OnPropertyChanged("DateCreated")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateChanged() As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(ByVal Value As Date)
            mdte_DateChanged = Value
            OnPropertyChanged("DateChanged")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal Value As String)
            mstr_ChangedBy = Value
            OnPropertyChanged("ChangedBy")
        End Set
    End Property

End Class
