' Loads coupons together with their type, one row per coupon, through a join that prefixes the
' type's columns with CouponType_. Each reader builds a parameterised IN list through InList and
' appends it to the shared SELECT. It then hands the SQL and its parameters to GetList, with
' results ordered by title. A Nothing or empty ID list returns a new empty list without querying.
Imports System.Data.SqlClient
Imports WelviNo

''' <summary>
''' Reads coupons with their coupon type (Coupon and CouponType tables; the type's columns come
''' back as CouponType_*).
''' </summary>
Public Class WC_CouponManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' The LEFT OUTER JOIN keeps a coupon whose CouponTypeID matches no type, leaving its
    ''' CouponType_ columns NULL. The text ends with a space so that a WHERE clause can be appended
    ''' directly.
    ''' </summary>
    Private Const SelectCoupons As String = "SELECT Coupon.*, CouponType.CouponTypeID AS CouponType_CouponTypeID, CouponType.CouponType AS CouponType_CouponType, CouponType.Description AS CouponType_Description, " &
        "CouponType.MembersOnly AS CouponType_MembersOnly, CouponType.Active AS CouponType_Active, CouponType.Expires AS CouponType_Expires, CouponType.ShowInDirectory AS CouponType_ShowInDirectory, " &
        "CouponType.AdminEmailAdd AS CouponType_AdminEmailAdd, CouponType.DirectoryIcon AS CouponType_DirectoryIcon, CouponType.TemplateName AS CouponType_TemplateName, CouponType.OrgLogo AS CouponType_OrgLogo, " &
        "CouponType.Comments AS CouponType_Comments, CouponType.MaxCouponsPerProfile AS CouponType_MaxCouponsPerProfile " &
        "FROM Coupon LEFT OUTER JOIN CouponType ON CouponType.CouponTypeID = Coupon.CouponTypeID "

    Public Function GetCouponList(ByVal CouponIDs As List(Of Integer)) As List(Of WC_Coupon)
        ' Returning early also avoids sending an empty "IN ()", which SQL Server rejects.
        If CouponIDs Is Nothing OrElse CouponIDs.Count = 0 Then Return New List(Of WC_Coupon)
        Dim prms As New List(Of SqlParameter)
        Return WC_ManagerDataAccess.GetList(Of WC_Coupon)(Me, SelectCoupons & "WHERE Coupon.CouponID IN (" & WC_ManagerDataAccess.InList(CouponIDs, "ID", prms) & ") ORDER BY Coupon.Title", prms)
    End Function

    ''' <summary>
    ''' The approved coupons of the profiles that have not expired on AsOfDate (today when it is
    ''' Nothing).
    ''' </summary>
    Public Function GetCouponListForProfileIDs(ByVal ProfileIDs As List(Of Integer), ByVal AsOfDate As Date?) As List(Of WC_Coupon)
        If ProfileIDs Is Nothing OrElse ProfileIDs.Count = 0 Then Return New List(Of WC_Coupon)
        ' .Date strips the time of day. For example, an AsOfDate of 3 March at 15:00 becomes 3
        ' March 00:00, so a coupon whose Expires is 3 March 00:00 still passes the >= test.
        Dim prms As New List(Of SqlParameter) From {WC_ManagerDataAccess.P("@AsOf", If(AsOfDate, Date.Today).Date)}
        Dim strSQL As String = SelectCoupons & "WHERE Coupon.ProfileID IN (" & WC_ManagerDataAccess.InList(ProfileIDs, "ID", prms) & ") AND Coupon.Approved = 1 AND (Coupon.Expires IS NULL OR Coupon.Expires >= @AsOf) ORDER BY Coupon.Title"
        Return WC_ManagerDataAccess.GetList(Of WC_Coupon)(Me, strSQL, prms)
    End Function

End Class
