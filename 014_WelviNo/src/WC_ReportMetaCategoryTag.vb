''' <summary>
''' Pairs one tag text with report and tag identifiers: ID, ReportID and ReportTagID are integers
''' starting at 0, and Tag starts empty. Each setter stores its field and then calls
''' OnPropertyChanged with a PropertyChangedEventArgs for that property name. WC_ReportMeta.TagsText
''' creates these with ReportTagID 0 and the report's current ReportID.
''' </summary>
Public Class WC_ReportMetaCategoryTag
    Inherits WC_DataStructureBase

    Private mint_ID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ID As Integer
        Get
            Return mint_ID
        End Get
        Set(value As Integer)
            mint_ID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ID"))
        End Set
    End Property

    Private mint_ReportID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ReportID As Integer
        Get
            Return mint_ReportID
        End Get
        Set(value As Integer)
            mint_ReportID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ReportID"))
        End Set
    End Property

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

    ''' <summary>
    ''' Tag is the only property here without WC_DataStructure(True).
    ''' </summary>
    Private mstr_Tag As String = ""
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
