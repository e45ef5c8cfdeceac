''' <summary>
''' Holds one adjustment record: an amount and its dates, the profile, invoice, line item and
''' payments it is tied to, its type, audit fields and posting state. Each attributed setter stores
''' the value and then raises the inherited OnPropertyChanged with a PropertyChangedEventArgs naming
''' the property, so bound listeners see the new value. The class does no validation and never links
''' fields together; for example, setting Posted leaves DatePosted and PostedBy unchanged.
''' Adjustments is the one property with no attribute and no notification, and it holds a list of
''' further WC_Adjustment instances.
''' </summary>
Public Class WC_Adjustment
	Inherits WC_DataStructureBase

	Private mint_AdjustmentID As Integer = 0
	''' <summary>
	''' The amount is a Double, so values are binary fractions: 0.1 plus 0.2 yields
	''' 0.30000000000000004. Totals therefore need rounding or a tolerance before they are compared
	''' for equality.
	''' </summary>
	Private mdbl_AdjustmentAmount As Double = 0.0
	''' <summary>
	''' Every DateTime field starts at New DateTime(1900, 1, 1) rather than DateTime.MinValue. A
	''' test for an unset date must compare against that value.
	''' </summary>
	Private mdte_AdjustmentDate As DateTime = New DateTime(1900, 1, 1)
	Private mdte_ApplyDate As DateTime = New DateTime(1900, 1, 1)
	Private mstr_Descr As String = ""
	Private mint_ProfileID As Integer = 0
	Private mstr_ReferenceNum As String = ""
	''' <summary>
	''' The invoice, line item, payment and unapplied payment links all start at 0. Nothing in the
	''' class requires exactly one of them to be filled.
	''' </summary>
	Private mint_InvoiceNum As Integer = 0
	Private mint_InvoiceLineItemID As Integer = 0
	Private mint_PaymentID As Integer = 0
	Private mint_UnappliedPaymentID As Integer = 0
	''' <summary>
	''' AdjustmentTypeID and AdjustmentType are stored separately, and setting one never updates the
	''' other.
	''' </summary>
	Private mint_AdjustmentTypeID As Integer = 0
	Private mstr_AdjustmentType As String = ""
	Private mdte_DateCreated As DateTime = New DateTime(1900, 1, 1)
	Private mdte_DateChanged As DateTime = New DateTime(1900, 1, 1)
	Private mstr_ChangedBy As String = ""
	Private mstr_GLAccount As String = ""
	''' <summary>
	''' Posted starts False, and DatePosted, Batch_Posting and PostedBy keep their defaults until
	''' each is set on its own.
	''' </summary>
	Private mbol_Posted As Boolean = False
	Private mdte_DatePosted As DateTime = New DateTime(1900, 1, 1)
	Private mstr_Batch_Creation As String = ""
	Private mstr_Batch_Posting As String = ""
	Private mstr_PostedBy As String = ""
	''' <summary>
	''' This field has no initializer, so Adjustments is Nothing until a list is assigned. Callers
	''' must assign a list before adding to it.
	''' </summary>
	Private mlst_Adjustments As List(Of WC_Adjustment)


    <WC_DataStructureAttribute(True)>
    Public Property AdjustmentID() As Integer
		Get
			Return mint_AdjustmentID
		End Get
		Set(ByVal value As Integer)
			' The field is written before the notification, so a handler reading AdjustmentID back
			' sees the new value. Every setter in this class keeps this order.
			mint_AdjustmentID = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AdjustmentID"))
        End Set
	End Property
    <WC_DataStructureAttribute(True)>
    Public Property AdjustmentAmount() As Double
		Get
			Return mdbl_AdjustmentAmount
		End Get
		Set(ByVal value As Double)
			' Any Double is stored as given, including zero, negative values and NaN.
			mdbl_AdjustmentAmount = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AdjustmentAmount"))
        End Set
	End Property
    <WC_DataStructureAttribute(True)>
    Public Property AdjustmentDate() As DateTime
		Get
			Return mdte_AdjustmentDate
		End Get
		Set(ByVal value As DateTime)
			mdte_AdjustmentDate = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AdjustmentDate"))
        End Set
	End Property
    <WC_DataStructureAttribute(True)>
    Public Property ApplyDate() As DateTime
		Get
			Return mdte_ApplyDate
		End Get
		Set(ByVal value As DateTime)
			mdte_ApplyDate = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ApplyDate"))
        End Set
	End Property
    <WC_DataStructureAttribute(True)>
    Public Property Descr() As String
		Get
			Return mstr_Descr
		End Get
		Set(ByVal value As String)
			mstr_Descr = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Descr"))
        End Set
	End Property
    <WC_DataStructureAttribute(True)>
    Public Property ProfileID() As Integer
		Get
			Return mint_ProfileID
		End Get
		Set(ByVal value As Integer)
			mint_ProfileID = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileID"))
        End Set
	End Property
    <WC_DataStructureAttribute(True)>
    Public Property ReferenceNum() As String
		Get
			Return mstr_ReferenceNum
		End Get
		Set(ByVal value As String)
			mstr_ReferenceNum = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ReferenceNum"))
        End Set
	End Property
    <WC_DataStructureAttribute(True)>
    Public Property InvoiceNum() As Integer
		Get
			Return mint_InvoiceNum
		End Get
		Set(ByVal value As Integer)
			mint_InvoiceNum = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("InvoiceNum"))
        End Set
	End Property
    <WC_DataStructureAttribute(True)>
    Public Property InvoiceLineItemID() As Integer
		Get
			Return mint_InvoiceLineItemID
		End Get
		Set(ByVal value As Integer)
			mint_InvoiceLineItemID = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("InvoiceLineItemID"))
        End Set
	End Property
    <WC_DataStructureAttribute(True)>
    Public Property PaymentID() As Integer
		Get
			Return mint_PaymentID
		End Get
		Set(ByVal value As Integer)
			mint_PaymentID = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PaymentID"))
        End Set
	End Property
    <WC_DataStructureAttribute(True)>
    Public Property UnappliedPaymentID() As Integer
		Get
			Return mint_UnappliedPaymentID
		End Get
		Set(ByVal value As Integer)
			mint_UnappliedPaymentID = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("UnappliedPaymentID"))
        End Set
	End Property
    <WC_DataStructureAttribute(True)>
    Public Property AdjustmentTypeID() As Integer
		Get
			Return mint_AdjustmentTypeID
		End Get
		Set(ByVal value As Integer)
			mint_AdjustmentTypeID = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AdjustmentTypeID"))
        End Set
	End Property
    <WC_DataStructureAttribute(True)>
    Public Property AdjustmentType() As String
		Get
			Return mstr_AdjustmentType
		End Get
		Set(ByVal value As String)
			mstr_AdjustmentType = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AdjustmentType"))
        End Set
	End Property
    <WC_DataStructureAttribute(True)>
    Public Property DateCreated() As DateTime
		Get
			Return mdte_DateCreated
		End Get
		Set(ByVal value As DateTime)
			' DateCreated and DateChanged are plain stored values; no setter in the class updates
			' them when another field changes.
			mdte_DateCreated = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateCreated"))
        End Set
	End Property
    <WC_DataStructureAttribute(True)>
    Public Property DateChanged() As DateTime
		Get
			Return mdte_DateChanged
		End Get
		Set(ByVal value As DateTime)
			mdte_DateChanged = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateChanged"))
        End Set
	End Property
    <WC_DataStructureAttribute(True)>
    Public Property ChangedBy() As String
		Get
			Return mstr_ChangedBy
		End Get
		Set(ByVal value As String)
			mstr_ChangedBy = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ChangedBy"))
        End Set
	End Property
    <WC_DataStructureAttribute(True)>
    Public Property GLAccount() As String
		Get
			Return mstr_GLAccount
		End Get
		Set(ByVal value As String)
			mstr_GLAccount = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("GLAccount"))
        End Set
	End Property
    <WC_DataStructureAttribute(True)>
    Public Property Posted() As Boolean
		Get
			Return mbol_Posted
		End Get
		Set(ByVal value As Boolean)
			mbol_Posted = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Posted"))
        End Set
	End Property
    <WC_DataStructureAttribute(True)>
    Public Property DatePosted() As DateTime
		Get
			Return mdte_DatePosted
		End Get
		Set(ByVal value As DateTime)
			mdte_DatePosted = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DatePosted"))
        End Set
	End Property
    <WC_DataStructureAttribute(True)>
    Public Property Batch_Creation() As String
		Get
			Return mstr_Batch_Creation
		End Get
		Set(ByVal value As String)
			mstr_Batch_Creation = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Batch_Creation"))
        End Set
	End Property
    <WC_DataStructureAttribute(True)>
    Public Property Batch_Posting() As String
		Get
			Return mstr_Batch_Posting
		End Get
		Set(ByVal value As String)
			mstr_Batch_Posting = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Batch_Posting"))
        End Set
	End Property
    <WC_DataStructureAttribute(True)>
    Public Property PostedBy() As String
		Get
			Return mstr_PostedBy
		End Get
		Set(ByVal value As String)
			mstr_PostedBy = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PostedBy"))
        End Set
	End Property
    ''' <summary>
    ''' The setter keeps the caller's list reference rather than a copy, so changes made through
    ''' either reference are seen through both. The setter raises no change notification.
    ''' </summary>
    Public Property Adjustments() As List(Of WC_Adjustment)
		Get
			Return mlst_Adjustments
		End Get
		Set(ByVal value As List(Of WC_Adjustment))
			mlst_Adjustments = value
		End Set
	End Property
End Class
