''' <summary>
''' Holds one option type record: an integer OptionTypeID plus OptionType and Descr strings, each
''' marked WC_DataStructure(True). Setters write the field first and then raise OnPropertyChanged
''' with the exact property name. That name string must be changed along with any rename of its
''' property.
''' </summary>
Public Class WC_eCom_OptionType
    Inherits WC_DataStructureBase


    Private mint_OptionTypeID As Integer = 0
    <WC_DataStructure(True)> _
      Public Property OptionTypeID() As Integer
        Get
            Return mint_OptionTypeID
        End Get
        Set(ByVal value As Integer)
            mint_OptionTypeID = value
            OnPropertyChanged("OptionTypeID")
        End Set
    End Property

    Private mstr_OptionType As String = ""
    <WC_DataStructure(True)> _
      Public Property OptionType() As String
        Get
            Return mstr_OptionType
        End Get
        Set(ByVal value As String)
            mstr_OptionType = value
            OnPropertyChanged("OptionType")
        End Set
    End Property

    Private mstr_Descr As String = ""
    <WC_DataStructure(True)> _
      Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal value As String)
            mstr_Descr = value
            OnPropertyChanged("Descr")
        End Set
    End Property

End Class
