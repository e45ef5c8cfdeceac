''' <summary>
''' A bindable lookup row pairing an integer ID with a Designation name and a Descr text. Each
''' setter stores the value, then calls the inherited OnPropertyChanged with the matching property
''' name.
''' </summary>
Public Class WC_VertAptAssoc_ProfileDesignation
    Inherits WC_DataStructureBase

    Private mint_ID As Integer = 0
    Private mstr_Designation As String = ""
    Private mstr_Descr As String = ""

    <WC_DataStructure(True)>
    Public Property ID As Integer
        Get
            Return mint_ID
        End Get
        Set(value As Integer)
            mint_ID = value
            ' The literal must match the property name exactly, since the compiler does not check
            ' it; the same holds in each setter.
            OnPropertyChanged("ID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Designation As String
        Get
            Return mstr_Designation
        End Get
        Set(value As String)
            mstr_Designation = value
            OnPropertyChanged("Designation")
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
