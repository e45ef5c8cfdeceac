''' <summary>
''' A link row holding three integers (its own ID, a DesignationID and an IndividualID), each
''' starting at 0 and raising OnPropertyChanged with its name after being stored.
''' </summary>
Public Class WC_VertAptAssoc_ProfileType_Individual_Designation
    Inherits WC_DataStructureBase

    Private mint_ID As Integer = 0
    Private mint_DesignationID As Integer = 0
    Private mint_IndividualID As Integer = 0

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
    ''' DesignationID and IndividualID are plain integers. Nothing here checks that they match an
    ''' existing designation or individual, or stops the same pair from appearing on two rows.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property DesignationID As Integer
        Get
            Return mint_DesignationID
        End Get
        Set(value As Integer)
            mint_DesignationID = value
            OnPropertyChanged("DesignationID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property IndividualID As Integer
        Get
            Return mint_IndividualID
        End Get
        Set(value As Integer)
            mint_IndividualID = value
            OnPropertyChanged("IndividualID")
        End Set
    End Property

End Class
