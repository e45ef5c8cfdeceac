Imports WelviNo

''' <summary>
''' Reads the whole VertAptAssoc_ProfileDesignation table (apartment association vertical); callers filter it in memory.
''' </summary>
Public Class WC_VertAptAssoc_ProfileDesignationManager
    Inherits WC_DataManagerBase

    Public Function GetProfileDesignations() As List(Of WC_VertAptAssoc_ProfileDesignation)
        Return WC_ManagerDataAccess.GetList(Of WC_VertAptAssoc_ProfileDesignation)(Me, "SELECT * FROM VertAptAssoc_ProfileDesignation ORDER BY Designation", Nothing)
    End Function

End Class
