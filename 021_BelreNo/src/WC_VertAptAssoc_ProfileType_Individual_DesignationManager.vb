Imports WelviNo

''' <summary>
''' Reads the whole VertAptAssoc_ProfileType_Individual_Designation table (apartment association vertical); callers filter it in memory.
''' </summary>
Public Class WC_VertAptAssoc_ProfileType_Individual_DesignationManager
    Inherits WC_DataManagerBase

    Public Function GetIndividualDesignations() As List(Of WC_VertAptAssoc_ProfileType_Individual_Designation)
        Return WC_ManagerDataAccess.GetList(Of WC_VertAptAssoc_ProfileType_Individual_Designation)(Me, "SELECT * FROM VertAptAssoc_ProfileType_Individual_Designation ORDER BY ID", Nothing)
    End Function

End Class
