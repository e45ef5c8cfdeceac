''' <summary>
''' A plain container with no logic whose auto-implemented properties hold user claim values. Every
''' claim is typed as String, even where its name suggests a number or a URL, so callers must parse
''' those values themselves.
''' </summary>
Public Class WC_UserInfoResponse

	''' <summary>
	''' The brackets let the keyword Sub serve as the property name.
	''' </summary>
	Public Property [sub] As String
	Public Property name As String
	Public Property given_name As String
	Public Property family_name As String
	Public Property email As String
	Public Property role As String
	Public Property website As String
	Public Property pelnovel_username As String
	Public Property pelnovel_usernum As String
	Public Property pelnovel_profileid As String
	Public Property pelnovel_customer_id As String
	Public Property pelnovel_user_type As String
	Public Property pelnovel_user_access_type As String
	Public Property pelnovel_tenant As String
	Public Property pelnovel_tenant_http_url As String
	Public Property pelnovel_tenant_https_url As String
	Public Property pelnovel_associnfo_orgname As String
	Public Property pelnovel_associnfo_timezoneoffset As String
	Public Property pelnovel_associnfo_timeZone As String
	Public Property pelnovel_associnfo_associationverticaltypeid As String
	Public Property pelnovel_associnfo_associationverticaltype As String
	''' <summary>
	''' Unlike the claim members above, these three are typed Boolean, String and Integer, and they
	''' default to False, Nothing and 0 until set.
	''' </summary>
	Public Property HasError As Boolean
	Public Property ErrorMessage As String
	Public Property StatusCode As Integer
End Class
