''' <summary>
''' Keeps one HTML template type as an ID, a type name and a description, each stored in a private
''' field and announced through the inherited OnPropertyChanged after the field is written.
''' </summary>
Public Class WC_HTMLTemplateType
    Inherits WC_DataStructureBase

    Private mint_HTMLTemplateTypeID As Integer = 0
    Private mstr_HTMLTemplateType As String = ""
    Private mstr_Descr As String = ""

    <WC_DataStructure(True)>
    Public Property HTMLTemplateTypeID() As Integer
        Get
            Return mint_HTMLTemplateTypeID
        End Get
        Set(value As Integer)
            mint_HTMLTemplateTypeID = value
            ' Raised even when the new value equals the old one, because the setter does no
            ' comparison; the literal must stay in step with the property name.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("HTMLTemplateTypeID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property HTMLTemplateType() As String
        Get
            Return mstr_HTMLTemplateType
        End Get
        Set(value As String)
            mstr_HTMLTemplateType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("HTMLTemplateType"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(value As String)
            mstr_Descr = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Descr"))
        End Set
    End Property

End Class
