''' <summary>
''' Holds one tag on its own: an integer ReportTagID starting at 0 and its Tag text starting empty,
''' with no report identifier. Each setter stores its field and then calls OnPropertyChanged with a
''' PropertyChangedEventArgs naming the property.
''' </summary>
Public Class WC_ReportMetaTag
    Inherits WC_DataStructureBase

    Private mint_ReportTagID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ReportTagID As Integer
        Get
            Return mint_ReportTagID
        End Get
        Set(value As Integer)
            mint_ReportTagID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ReportTagID"))
        End Set
    End Property

    Private mstr_Tag As String = ""
    ''' <summary>
    ''' Unlike WC_ReportMetaCategoryTag.Tag, this Tag carries WC_DataStructure(True).
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property Tag As String
        Get
            Return mstr_Tag
        End Get
        Set(value As String)
            mstr_Tag = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Tag"))
        End Set
    End Property

    Public Sub New()
    End Sub
End Class
