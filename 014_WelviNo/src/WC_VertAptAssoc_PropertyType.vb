''' <summary>
''' Keeps an Id, name and description, each written to a private field and then announced through
''' the inherited OnPropertyChanged.
''' </summary>
Public Class WC_VertAptAssoc_PropertyType
    Inherits WC_DataStructureBase

    Private mint_Id As Integer = 0
    <WC_DataStructure(True)>
    Public Property Id() As Integer
        Get
            Return mint_Id
        End Get
        Set(ByVal value As Integer)
            mint_Id = value
            ' Passes the property name as a plain string rather than a PropertyChangedEventArgs,
            ' so the text must match the property name exactly.
            OnPropertyChanged("Id")
        End Set
    End Property


    Private mstr_Name As String = ""
    <WC_DataStructure(True)>
    Public Property Name() As String
        Get
            Return mstr_Name
        End Get
        Set(ByVal value As String)
            mstr_Name = value
            OnPropertyChanged("Name")
        End Set
    End Property

    Private mstr_Description As String = ""
    <WC_DataStructure(True)>
    Public Property Description() As String
        Get
            Return mstr_Description
        End Get
        Set(ByVal value As String)
            mstr_Description = value
            OnPropertyChanged("Description")
        End Set
    End Property

End Class
