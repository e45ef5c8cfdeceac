Imports WelviNo

''' <summary>
''' Reads the whole VertAptAssoc_ProfileType_Individual_OtherAssociation table (apartment association vertical); callers filter it in memory.
''' </summary>
Public Class WC_VertAptAssoc_ProfileType_Individual_OtherAssociationManager
    Inherits WC_DataManagerBase

    Public Function GetIndividualOtherAssociations() As List(Of WC_VertAptAssoc_ProfileType_Individual_OtherAssociation)
        Return WC_ManagerDataAccess.GetList(Of WC_VertAptAssoc_ProfileType_Individual_OtherAssociation)(Me, "SELECT * FROM VertAptAssoc_ProfileType_Individual_OtherAssociation ORDER BY ID", Nothing)
    End Function

End Class
