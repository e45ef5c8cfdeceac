Imports System.Data.SqlClient
Imports WelviNo

''' <summary>
''' Writes the registration header that groups the attendees entered on one sign-up
''' (EventAttendeeHeader table).
''' </summary>
Public Class WC_EventAttendeeHeaderManager
    Inherits WC_DataManagerBase

    Private Shared ReadOnly mstr_Columns As String() = {"EventID", "ProfileID", "OrgProfileID", "CommunicateWithProfileID", "OrgName", "Prefix", "FName", "MI", "LName", "Suffix", "Title", "Email", "Phone", "Address1", "Address2", "City", "State", "Zip", "ZipExt", "Notes", "DateCreated", "DateChanged", "ChangedBy", "NameForBadge", "RegistrationHeaderId", "Custom1", "Custom2", "Custom3", "Custom4", "Custom5"}

    ''' <summary>
    ''' Inserts the header (inside the manager's transaction when one is set) and sets its new
    ''' AttendeeHeaderId.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_EventAttendeeHeader)
        WC_ManagerDataAccess.StampCreated(obj)
        obj.AttendeeHeaderId = WC_ManagerDataAccess.InsertObject(Me, "EventAttendeeHeader", obj, mstr_Columns)
    End Sub

End Class
