' Keeps pairs of an ID in this system and an ID in another system in ExternalSystemMap, and looks
' them up in either direction. Every lookup filters on both WCIDType and ExternalIDType, passed as
' their integer values, so one ID can have a separate map for each pair of types. The single-row
' lookups take the first row of an ID-ordered list query. HasExternalSystemMapFromExternalID is
' built on the external-ID lookup.
Imports System.Data.SqlClient
Imports WelviNo

''' <summary>
''' Pairs of an ID in this system (WCID, of a WCIDType) and the ID of the same thing in another
''' system (ExternalID, of an ExternalIDType): ExternalSystemMap table.
''' </summary>
Public Class WC_ExternalSystemMapManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' ID is left out of the list because Insert sets it from InsertObject's result, and Update and
    ''' Delete use it as the key.
    ''' </summary>
    Private Shared ReadOnly mstr_Columns As String() = {"WCID", "ExternalID", "WCIDType", "ExternalIDType", "DateCreated", "DateChanged", "ChangedBy"}

    Public Sub Insert(ByVal obj As WC_ExternalSystemMap)
        WC_ManagerDataAccess.StampCreated(obj)
        obj.ID = WC_ManagerDataAccess.InsertObject(Me, "ExternalSystemMap", obj, mstr_Columns)
    End Sub

    Public Sub Update(ByVal obj As WC_ExternalSystemMap)
        WC_ManagerDataAccess.StampChanged(obj)
        WC_ManagerDataAccess.UpdateObject(Me, "ExternalSystemMap", "ID", obj, mstr_Columns)
    End Sub

    Public Sub Delete(ByVal obj As WC_ExternalSystemMap)
        WC_ManagerDataAccess.DeleteByKey(Me, "ExternalSystemMap", "ID", obj.ID)
    End Sub

    Public Function GetExternalSystemMapsFromWCIDs(ByVal WCIDs As List(Of Integer), ByVal WCIDType As WC_ExternalSystemMap.WCIDTypeEnum, ByVal ExternalIDType As WC_ExternalSystemMap.ExternalIDTypeEnum) As List(Of WC_ExternalSystemMap)
        ' A Nothing or empty list returns an empty list without running a query, because the IN
        ' list would otherwise have no values.
        If WCIDs Is Nothing OrElse WCIDs.Count = 0 Then Return New List(Of WC_ExternalSystemMap)
        Dim prms As New List(Of SqlParameter) From {WC_ManagerDataAccess.P("@WCIDType", CInt(WCIDType)), WC_ManagerDataAccess.P("@ExternalIDType", CInt(ExternalIDType))}
        ' prms already holds the two type parameters and is handed to InList, and the same list
        ' goes to GetList, so anything InList adds is sent with this text.
        Dim strSQL As String = "SELECT * FROM ExternalSystemMap WHERE WCIDType = @WCIDType AND ExternalIDType = @ExternalIDType AND WCID IN (" & WC_ManagerDataAccess.InList(WCIDs, "ID", prms) & ") ORDER BY ID"
        Return WC_ManagerDataAccess.GetList(Of WC_ExternalSystemMap)(Me, strSQL, prms)
    End Function

    ''' <summary>
    ''' The map of this system's ID; Nothing when it has none.
    ''' </summary>
    Public Function GetWCSystemMapFromWCID(ByVal WCID As Integer, ByVal WCIDType As WC_ExternalSystemMap.WCIDTypeEnum, ByVal ExternalIDType As WC_ExternalSystemMap.ExternalIDTypeEnum) As WC_ExternalSystemMap
        ' When several rows match, the ORDER BY ID in the list query makes FirstOrDefault return
        ' the one with the lowest ID.
        Return GetExternalSystemMapsFromWCIDs(New List(Of Integer) From {WCID}, WCIDType, ExternalIDType).FirstOrDefault
    End Function

    ''' <summary>
    ''' The map of the other system's ID; Nothing when it has none.
    ''' </summary>
    Public Function GetExternalSystemMapFromExternalID(ByVal ExternalID As String, ByVal WCIDType As WC_ExternalSystemMap.WCIDTypeEnum, ByVal ExternalIDType As WC_ExternalSystemMap.ExternalIDTypeEnum) As WC_ExternalSystemMap
        Dim strSQL As String = "SELECT * FROM ExternalSystemMap WHERE WCIDType = @WCIDType AND ExternalIDType = @ExternalIDType AND ExternalID = @ExternalID ORDER BY ID"
        ' ExternalID is compared as text through a parameter. As with the WCID lookup, the
        ' lowest-ID match is returned, or Nothing when no row matches.
        Return WC_ManagerDataAccess.GetList(Of WC_ExternalSystemMap)(Me, strSQL, {WC_ManagerDataAccess.P("@WCIDType", CInt(WCIDType)), WC_ManagerDataAccess.P("@ExternalIDType", CInt(ExternalIDType)), WC_ManagerDataAccess.P("@ExternalID", ExternalID)}).FirstOrDefault
    End Function

    Public Function HasExternalSystemMapFromExternalID(ByVal ExternalID As String, ByVal WCIDType As WC_ExternalSystemMap.WCIDTypeEnum, ByVal ExternalIDType As WC_ExternalSystemMap.ExternalIDTypeEnum) As Boolean
        ' This runs the full lookup and only tests whether a row came back.
        Return GetExternalSystemMapFromExternalID(ExternalID, WCIDType, ExternalIDType) IsNot Nothing
    End Function

    Public Function GetAllExternalSystemMapsForWCIDTypeAndExternalIDType(ByVal WCIDType As WC_ExternalSystemMap.WCIDTypeEnum, ByVal ExternalIDType As WC_ExternalSystemMap.ExternalIDTypeEnum) As List(Of WC_ExternalSystemMap)
        Dim strSQL As String = "SELECT * FROM ExternalSystemMap WHERE WCIDType = @WCIDType AND ExternalIDType = @ExternalIDType ORDER BY ID"
        Return WC_ManagerDataAccess.GetList(Of WC_ExternalSystemMap)(Me, strSQL, {WC_ManagerDataAccess.P("@WCIDType", CInt(WCIDType)), WC_ManagerDataAccess.P("@ExternalIDType", CInt(ExternalIDType))})
    End Function

End Class
