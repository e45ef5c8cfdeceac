Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
''' <summary>Describes a form that offers validation and persistence</summary>
Public Interface IPartialForm
	''' <summary>Check form is valid</summary>
	ReadOnly Property IsValid() As Boolean

	''' <summary>Validation errors</summary>
	ReadOnly Property ValidationErrors() As IEnumerable(Of String)

	''' <summary>Security and other exceptions that might be raised during Save</summary>
	ReadOnly Property SaveErrors() As IEnumerable(Of String)

	''' <summary>Save form (Result returns whether form saved succesfully or not)</summary>
	Function Save() As Boolean

End Interface

''' <summary>
''' Gateway profile operations. Every call takes GatewayId, and payment profile calls also take
''' GatewayPaymentProfileId next to ProfileId.
''' </summary>
Public Interface IWC_GatewayProfileManager

	Property ConnectionString2() As String
	Property TestMode() As Boolean

	''' <summary>
	''' Takes a payment profile rather than a customer profile and returns nothing, so no
	''' created profile comes back from this call.
	''' </summary>
	Sub CreateCustomerProfile(PaymentInfo As WelviNo.WC_GatewayPaymentProfile, GatewayId As Integer)
	Function GetCustomerProfile(ProfileId As Integer, GatewayId As Integer) As WelviNo.WC_GatewayCustomerProfile
	Sub UpdateCustomerProfile(CustomerProfile As WelviNo.WC_GatewayCustomerProfile, GatewayId As Integer)
	Sub DeleteCustomerProfile(ProfileId As Integer, GatewayId As Integer)

	''' <summary>
	''' Unlike CreateCustomerProfile, this returns a payment profile.
	''' </summary>
	Function CreatePaymentProfile(PaymentInfo As WelviNo.WC_GatewayPaymentProfile, GatewayId As Integer) As WelviNo.WC_GatewayPaymentProfile
	Function GetPaymentProfile(ProfileId As Integer, GatewayId As Integer, GatewayPaymentProfileId As Integer) As WelviNo.WC_GatewayPaymentProfile
	Sub UpdatePaymentProfile(PaymentInfo As WelviNo.WC_GatewayPaymentProfile, GatewayId As Integer, GatewayPaymentProfileId As Integer)
	Sub DeletePaymentProfile(ProfileId As Integer, GatewayId As Integer, GatewayPaymentProfileId As Integer)

End Interface
