Imports System.Data.SqlClient
Imports WelviNo

''' <summary>
''' The association's own details (the single AssociationInfo row): name, address, contacts, time
''' zone and vertical (chamber, HBA, apartment association ...). The shared members read the
''' application's database; the instance members read the manager's connection string.
''' </summary>
Public Class WC_AssociationInfoManager
    Inherits WC_DataManagerBase

    Private Shared ReadOnly mstr_Columns As String() = {"OrgName", "Address1", "Address2", "City", "State", "Zip", "ZipExt", "Mission", "LogoPath", "PayPalEmail", "Email", "Phone", "County", "Fax", "TPNCode", "Website", "ReportLogoPath", "Country", "AreasServed", "FacebookURL", "TwitterURL", "TimeZoneID", "AssociationVerticalTypeId"}

    ''' <summary>
    ''' The association's details; an empty WC_AssociationInfo when the table holds no row.
    ''' </summary>
    Public Function GetAssociationInfo() As WC_AssociationInfo
        Dim obj As WC_AssociationInfo = WC_ManagerDataAccess.GetList(Of WC_AssociationInfo)(Me, "SELECT TOP 1 * FROM AssociationInfo ORDER BY AssociationID", Nothing).FirstOrDefault
        Return If(obj, New WC_AssociationInfo)
    End Function

    ''' <summary>
    ''' Writes the details back to their row (a new row when AssociationID is 0).
    ''' </summary>
    Public Sub SaveAssociationInfo(ByVal obj As WC_AssociationInfo)
        If obj.AssociationID > 0 Then
            WC_ManagerDataAccess.UpdateObject(Me, "AssociationInfo", "AssociationID", obj, mstr_Columns)
        Else
            obj.AssociationID = WC_ManagerDataAccess.InsertObject(Me, "AssociationInfo", obj, mstr_Columns)
        End If
    End Sub

    ''' <summary>
    ''' Every AssociationInfo row (in practice the one row), for the editing screen.
    ''' </summary>
    Public Function GetAssociationInfoList() As List(Of WC_AssociationInfo)
        Return WC_ManagerDataAccess.GetList(Of WC_AssociationInfo)(Me, "SELECT * FROM AssociationInfo ORDER BY AssociationID", Nothing)
    End Function

    ''' <summary>
    ''' Writes the added and changed rows of the list back in one transaction (a new row when
    ''' AssociationID is 0); the rows are Unchanged afterwards.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_AssociationInfo))
        Using conn As New SqlConnection(If(Me.ConnectionString.Trim <> "", Me.ConnectionString, WC_ApplicationManager.ApplicationInstance.ConnectionString))
            conn.Open()
            Dim tran As SqlTransaction = conn.BeginTransaction()
            Try
                For Each obj As WC_AssociationInfo In objCollection
                    If obj.AssociationID = 0 AndAlso obj.ObjectCollectionState <> WC_DataStructureBase.WC_ObjectCollectionState.Removed Then
                        obj.AssociationID = WC_ManagerDataAccess.InsertObject(Me, "AssociationInfo", obj, mstr_Columns, conn, tran)
                    ElseIf obj.AssociationID > 0 AndAlso obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified Then
                        WC_ManagerDataAccess.UpdateObject(Me, "AssociationInfo", "AssociationID", obj, mstr_Columns, conn, tran)
                    End If
                Next
                tran.Commit()
            Catch ex As Exception
                WC_SQLTransaction.RollBackTransaction(tran, ex)
            End Try
        End Using
        For Each obj As WC_AssociationInfo In objCollection
            obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
        Next
    End Sub

    ''' <summary>
    ''' The association's details from the application's database.
    ''' </summary>
    Public Shared Function GetAssociationInfoObject() As WC_AssociationInfo
        Return New WC_AssociationInfoManager().GetAssociationInfo()
    End Function

    ''' <summary>
    ''' One field of the association's details, by its AssociationInfoItem name.
    ''' </summary>
    Public Shared Function GetAssociationInfoItem(ByVal Item As WC_AssociationInfo.AssociationInfoItem) As Object
        Dim obj As WC_AssociationInfo = GetAssociationInfoObject()
        Dim prop As Reflection.PropertyInfo = GetType(WC_AssociationInfo).GetProperty(Item.ToString)
        If prop Is Nothing Then Return Nothing
        Return prop.GetValue(obj, Nothing)
    End Function

    Public Shared Function GetTimeZoneID() As Integer
        Return GetAssociationInfoObject().TimeZoneID
    End Function

    Private Shared Function GetVerticalType() As WC_AssociationInfo.VerticalType
        Return CType(GetAssociationInfoObject().AssociationVerticalTypeId, WC_AssociationInfo.VerticalType)
    End Function

    Public Shared Function IsApartmentAssociation() As Boolean
        Return GetVerticalType() = WC_AssociationInfo.VerticalType.NationalApartmentAssociation
    End Function

    Public Shared Function IsHba() As Boolean
        Return GetVerticalType() = WC_AssociationInfo.VerticalType.Hba
    End Function

    Public Shared Function IsAssociatedBuilderAndContractor() As Boolean
        Return GetVerticalType() = WC_AssociationInfo.VerticalType.AssociatedBuilderAndContractor
    End Function

    Public Shared Function IsChamberOfCommerce() As Boolean
        Return GetVerticalType() = WC_AssociationInfo.VerticalType.Chamber
    End Function

    ''' <summary>
    ''' The folder under Reports that holds the vertical's own report versions (the vertical's
    ''' name, e.g. "Hba"); "" for an association with no vertical.
    ''' </summary>
    Public Shared Function GetReportsSubPath() As String
        Dim objType As WC_AssociationInfo.VerticalType = GetVerticalType()
        If objType = WC_AssociationInfo.VerticalType.None OrElse Not [Enum].IsDefined(GetType(WC_AssociationInfo.VerticalType), objType) Then Return ""
        Return objType.ToString
    End Function

End Class
