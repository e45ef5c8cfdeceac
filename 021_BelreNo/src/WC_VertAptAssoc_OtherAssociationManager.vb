Imports WelviNo

''' <summary>
''' Reads the whole VertAptAssoc_OtherAssociation table (apartment association vertical); callers filter it in memory.
''' </summary>
Public Class WC_VertAptAssoc_OtherAssociationManager
    Inherits WC_DataManagerBase

    Public Function GetOtherAssociations() As List(Of WC_VertAptAssoc_OtherAssociation)
        Return WC_ManagerDataAccess.GetList(Of WC_VertAptAssoc_OtherAssociation)(Me, "SELECT * FROM VertAptAssoc_OtherAssociation ORDER BY Association", Nothing)
    End Function

End Class
