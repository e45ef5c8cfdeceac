Imports WelviNo

''' <summary>
''' Reads the kinds of event (EventTypes table).
''' </summary>
Public Class WC_EventTypesManager
    Inherits WC_DataManagerBase

    Public Function GetEventTypesList() As List(Of WC_EventTypes)
        Return WC_ManagerDataAccess.GetList(Of WC_EventTypes)(Me, "SELECT * FROM EventTypes ORDER BY EventType", Nothing)
    End Function

End Class
