''' <summary>
''' Holds one phone number as area code, local number, full number and country code strings plus a
''' type value, each setter storing the value and then raising OnPropertyChanged with its property
''' name.
''' </summary>
Public Class WC_CapWiz_JSONPhone
	Inherits WC_DataStructureBase
	Dim mstr_areaCode As String = ""
	Dim mstr_localNumber As String = ""
	''' <summary>
	''' Stored on its own; setting areaCode, localNumber or countryCode never rebuilds it, so it
	''' must be kept in step by whoever sets the parts.
	''' </summary>
	Dim mstr_fullNumber As String = ""
	Dim mstr_countryCode As String = ""
	''' <summary>
	''' No initializer, so type holds its type's default value until assigned.
	''' </summary>
	Dim mobj_type As WC_CapWiz_JSONPhone_Type
	Public Property areaCode() As String
		Get
			Return mstr_areaCode
		End Get
		Set(value As String)
			mstr_areaCode = value
			OnPropertyChanged("areaCode")
		End Set
	End Property
	Public Property localNumber() As String
		Get
			Return mstr_localNumber
		End Get
		Set(value As String)
			mstr_localNumber = value
			OnPropertyChanged("localNumber")
		End Set
	End Property
	Public Property fullNumber() As String
		Get
			Return mstr_fullNumber
		End Get
		Set(value As String)
			mstr_fullNumber = value
			OnPropertyChanged("fullNumber")
		End Set
	End Property
	Public Property countryCode() As String
		Get
			Return mstr_countryCode
		End Get
		Set(value As String)
			mstr_countryCode = value
			OnPropertyChanged("countryCode")
		End Set
	End Property
	Public Property type() As WC_CapWiz_JSONPhone_Type
		Get
			Return mobj_type
		End Get
		Set(value As WC_CapWiz_JSONPhone_Type)
			mobj_type = value
            OnPropertyChanged("type")
        End Set
	End Property
End Class
