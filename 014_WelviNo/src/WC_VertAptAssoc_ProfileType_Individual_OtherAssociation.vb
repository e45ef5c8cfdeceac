''' <summary>
''' A link row of three integers (its own ID, an IndividualID and an OtherAssociationID), following
''' the same store-then-notify setter pattern as the other WC_DataStructureBase types.
''' </summary>
Public Class WC_VertAptAssoc_ProfileType_Individual_OtherAssociation
    Inherits WC_DataStructureBase

    Private mint_ID As Integer = 0
    Private mint_IndividualID As Integer = 0
    Private mint_OtherAssociationID As Integer = 0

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

    ''' <summary>
    ''' Left at 0 until assigned. No lookup or duplicate check against IndividualID happens here, so
    ''' the same pair can appear on more than one row.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property OtherAssociationID As Integer
        Get
            Return mint_OtherAssociationID
        End Get
        Set(value As Integer)
            mint_OtherAssociationID = value
            OnPropertyChanged("OtherAssociationID")
        End Set
    End Property

End Class
