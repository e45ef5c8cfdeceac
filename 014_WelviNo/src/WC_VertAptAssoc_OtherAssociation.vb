''' <summary>
''' A bindable lookup row of an integer ID with an Association name and a Descr text, derived from
''' WC_DataStructureBase. Each setter stores the value and then calls OnPropertyChanged with the
''' property's name.
''' </summary>
Public Class WC_VertAptAssoc_OtherAssociation
    Inherits WC_DataStructureBase

    Private mint_ID As Integer = 0
    Private mstr_Association As String = ""
    Private mstr_Descr As String = ""

    <WC_DataStructure(True)>
    Public Property ID As Integer
        Get
            Return mint_ID
        End Get
        Set(value As Integer)
            mint_ID = value
            OnPropertyChanged("ID")
        End Set
    End Property

    ''' <summary>
    ''' Association and Descr start empty and accept any text, including Nothing; no uniqueness is
    ''' checked.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property Association As String
        Get
            Return mstr_Association
        End Get
        Set(value As String)
            mstr_Association = value
            OnPropertyChanged("Association")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Descr As String
        Get
            Return mstr_Descr
        End Get
        Set(value As String)
            mstr_Descr = value
            OnPropertyChanged("Descr")
        End Set
    End Property

End Class
