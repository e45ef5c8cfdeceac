''' <summary>
''' Holds one coupon type's settings and writes them to the CouponType table through IG_Data,
''' building each statement as text from the fields. String setters store values already quoted with
''' inner single quotes doubled, exactly as in IG_Coupon, so the three data methods concatenate them
''' directly. InsertCouponType stores the value returned by ExecuteInsertCommand as CouponTypeID,
''' which UpdateCouponType and DeleteCouponType then use in their WHERE clause. Unlike IG_Coupon,
''' failures are rethrown to the caller rather than returned as text.
''' </summary>
Public Class IG_CouponType

#Region "variables"
    ''' <summary>
    ''' Numeric fields start at 0, except MaxCouponsPerProfile, which starts at 1. String fields
    ''' start as the SQL empty-string literal, so an unset property still produces valid statement
    ''' text.
    ''' </summary>
    Private mint_CouponTypeID As Integer = 0
    Private mstr_CouponType As String = "''"
    Private mstr_Description As String = "''"
    Private mint_MembersOnly As Integer = 0
    Private mint_Active As Integer = 0
    Private mstr_expires As String = "''"
    Private mstr_DirectoryIcon As String = "''"
    Private mstr_TemplateName As String = "''"
    Private mstr_OrgLogo As String = "''"
    Private mstr_Comments As String = "''"
    Private mstr_AdminEmailAdd As String = "''"
    Private mint_ShowInDirectory As Integer = 0
    Private mint_MaxCouponsPerProfile As Integer = 1
#End Region

#Region "Properties"
    Public Property CouponTypeID() As Integer
        Get
            Return mint_CouponTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_CouponTypeID = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the quoted literal: setting CouponType to Men's Deals returns 'Men''s
    ''' Deals', outer quotes included.
    ''' </summary>
    Public Property CouponType() As String
        Get
            Return mstr_CouponType
        End Get
        Set(ByVal Value As String)
            mstr_CouponType = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Description() As String
        Get
            Return mstr_Description
        End Get
        Set(ByVal Value As String)
            mstr_Description = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property MembersOnly() As Integer
        Get
            Return mint_MembersOnly
        End Get
        Set(ByVal Value As Integer)
            mint_MembersOnly = Value
        End Set
    End Property
    Public Property Active() As Integer
        Get
            Return mint_Active
        End Get
        Set(ByVal Value As Integer)
            mint_Active = Value
        End Set
    End Property
    Public Property Expires() As String
        Get
            Return mstr_expires
        End Get
        Set(ByVal Value As String)
            mstr_expires = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property DirectoryIcon() As String
        Get
            Return mstr_DirectoryIcon
        End Get
        Set(ByVal Value As String)
            mstr_DirectoryIcon = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property TemplateName() As String
        Get
            Return mstr_TemplateName
        End Get
        Set(ByVal Value As String)
            mstr_TemplateName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property OrgLogo() As String
        Get
            Return mstr_OrgLogo
        End Get
        Set(ByVal Value As String)
            mstr_OrgLogo = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Comments() As String
        Get
            Return mstr_Comments
        End Get
        Set(ByVal Value As String)
            mstr_Comments = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property AdminEmailAdd() As String
        Get
            Return mstr_AdminEmailAdd
        End Get
        Set(ByVal Value As String)
            mstr_AdminEmailAdd = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property ShowInDirectory() As Integer
        Get
            Return mint_ShowInDirectory
        End Get
        Set(ByVal Value As Integer)
            mint_ShowInDirectory = Value
        End Set
    End Property
    Public Property MaxCouponsPerProfile() As Integer
        Get
            Return mint_MaxCouponsPerProfile
        End Get
        Set(ByVal Value As Integer)
            mint_MaxCouponsPerProfile = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Switches the calling thread's culture to en-US on construction. The change stays on that
    ''' thread after this object is gone.
    ''' </summary>
    Public Sub New()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub
#Region "Insert, Update and Delete"
    ''' <summary>
    ''' Inserts every field except CouponTypeID, then stores the return value of
    ''' ExecuteInsertCommand in mint_CouponTypeID. CouponTypeID then reads back that value, and a
    ''' later update or delete on this object targets it.
    ''' </summary>
    Public Sub InsertCouponType()
        Try
            Dim obj_DataTier As New IG_Data("")

            ' Integer fields are written unquoted via ToString and string fields as the literals
            ' built by their setters, in the same order as the column list.
            mint_CouponTypeID = obj_DataTier.ExecuteInsertCommand("Insert Into CouponType(CouponType, Description, MembersOnly, Active, Expires, DirectoryIcon, TemplateName, OrgLogo, Comments, AdminEmailAdd, ShowInDirectory, MaxCouponsPerProfile)" _
                & "VALUES(" _
                & mstr_CouponType & ", " _
                & mstr_Description & ", " _
                & mint_MembersOnly.ToString & ", " _
                & mint_Active.ToString & ", " _
                & mstr_expires & ", " _
                & mstr_DirectoryIcon & ", " _
                & mstr_TemplateName & ", " _
                & mstr_OrgLogo & ", " _
                & mstr_Comments & ", " _
                & mstr_AdminEmailAdd & ", " _
                & mint_ShowInDirectory.ToString & ", " _
                & mint_MaxCouponsPerProfile.ToString _
                & ")", Nothing, Nothing)
            obj_DataTier.Dispose()
        Catch ex As Exception
            ' Rethrows the exception so the caller sees the failure; nothing is returned or logged
            ' here.
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites every column of the row matching CouponTypeID. If CouponTypeID is still 0, because
    ''' the object was neither inserted nor given an ID, the statement targets CouponTypeID 0.
    ''' </summary>
    Public Sub UpdateCouponType()

        Try
            Dim obj_DataTier As New IG_Data("")
            obj_DataTier.ExecuteUpdateCommand("Update CouponType SET CouponType =" & mstr_CouponType & ", Description =" & mstr_Description & ", MembersOnly =" & mint_MembersOnly.ToString & ", Active =" & mint_Active.ToString & ", Expires =" & mstr_expires & ", DirectoryIcon =" & mstr_DirectoryIcon & ", TemplateName =" & mstr_TemplateName & ", OrgLogo =" & mstr_OrgLogo & ", Comments =" & mstr_Comments & ", AdminEmailAdd =" & mstr_AdminEmailAdd & ", ShowInDirectory = " & mint_ShowInDirectory.ToString & ", MaxCouponsPerProfile = " & mint_MaxCouponsPerProfile.ToString & " Where CouponTypeID = " & mint_CouponTypeID.ToString, Nothing, Nothing)
            obj_DataTier.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Deletes only the row whose CouponTypeID equals the current field value; failures propagate
    ''' to the caller.
    ''' </summary>
    Public Sub DeleteCouponType()
        Try
            Dim obj_DataTier As New IG_Data("")
            obj_DataTier.ExecuteDeleteCommand("Delete From CouponType Where CouponTypeID = " & mint_CouponTypeID.ToString, Nothing, Nothing)
            obj_DataTier.Dispose()
        Catch ex As Exception
            Throw ex

        End Try
    End Sub
#End Region

End Class
