''' <summary>
''' Stores one HTML template record as six typed properties backed by private fields, each change
''' reported through the inherited OnPropertyChanged. Every setter writes the field first and then
''' raises the notification, so a listener reading the property sees the new value; no setter
''' compares old and new, so assigning an equal value still notifies.
''' </summary>
Public Class WC_HTMLTemplate
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' Integer fields start at 0 and string fields at an empty string, so a fresh instance returns
    ''' those values instead of Nothing until a caller assigns Nothing.
    ''' </summary>
    Private mint_ID As Integer = 0
    Private mint_HTMLTemplateTypeID As Integer = 0
    Private mstr_HTML As String = ""
    Private mstr_Title As String = ""
    Private mint_Usernum As Integer = 0
    Private mstr_HTMLTemplateType As String = ""

    <WC_DataStructure(True)>
    Public Property ID() As Integer
        Get
            Return mint_ID
        End Get
        Set(value As Integer)
            mint_ID = value
            ' The name string must match the property name exactly, since PropertyChangedEventArgs
            ' carries only that text for listeners to compare.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property HTMLTemplateTypeID() As Integer
        Get
            Return mint_HTMLTemplateTypeID
        End Get
        Set(value As Integer)
            mint_HTMLTemplateTypeID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("HTMLTemplateTypeID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property HTML() As String
        Get
            Return mstr_HTML
        End Get
        Set(value As String)
            mstr_HTML = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("HTML"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Title() As String
        Get
            Return mstr_Title
        End Get
        Set(value As String)
            mstr_Title = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Title"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Usernum() As Integer
        Get
            Return mint_Usernum
        End Get
        Set(value As Integer)
            mint_Usernum = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Usernum"))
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

End Class
