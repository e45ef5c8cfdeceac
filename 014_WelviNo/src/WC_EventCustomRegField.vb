''' <summary>
''' Describes a custom registration field defined for an event, together with two companion classes:
''' one for the choices such a field offers and one for the CE credit types attached to each choice.
''' WC_EventCustomRegField keeps its settings in plain properties and derives display text from its
''' integer Visible and Required codes. Its choices can appear as a pipe-separated AvailValues
''' string or as a list of WC_EventCustomRegFieldAvailValue objects, and this code does not keep the
''' two in step. Each choice carries a value, an amount and optional inventory counts, and holds its
''' own list of credit-type records. Most setters in the two companion classes notify through the
''' inherited OnPropertyChanged, while the setters in WC_EventCustomRegField only assign.
''' </summary>
Public Class WC_EventCustomRegField
    Inherits WC_CustomField

    Private mint_ID As Integer = 0
    Private mint_EventID As Integer = 0
    Private mstr_FieldName As String = ""
    ''' <summary>
    ''' Visible and Required are integer codes from 0 to 3, which the two DisplayText properties
    ''' turn into labels.
    ''' </summary>
    Private mint_Visible As Integer = 0
    Private mint_Required As Integer = 0
    Private mbol_StaffOnly As Boolean = False
    Private mint_DisplayOrder As Integer = 0
    ''' <summary>
    ''' AvailValues is raw text with the choices separated by '|'; AvailValuesAsList splits it on
    ''' demand.
    ''' </summary>
    Private mstr_AvailValues As String = ""
    Private mint_EventPriceID As Integer = 0
    ''' <summary>
    ''' The list starts out empty rather than Nothing, so HasAvailableValues can read Count on a new
    ''' instance.
    ''' </summary>
    Private mlst_AvailableValues As New List(Of WC_EventCustomRegFieldAvailValue)
    Private mstr_Descr As String = ""


    ''' <summary>
    ''' The setters in this class assign the field without calling OnPropertyChanged, unlike the two
    ''' classes below.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property ID() As Integer
        Get
            Return mint_ID
        End Get
        Set(ByVal value As Integer)
            mint_ID = value
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property EventID() As Integer
        Get
            Return mint_EventID
        End Get
        Set(ByVal value As Integer)
            mint_EventID = value
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property FieldName() As String
        Get
            Return mstr_FieldName
        End Get
        Set(ByVal value As String)
            mstr_FieldName = value
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Visible() As Integer
        Get
            Return mint_Visible
        End Get
        Set(ByVal value As Integer)
            mint_Visible = value
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Required() As Integer
        Get
            Return mint_Required
        End Get
        Set(ByVal value As Integer)
            mint_Required = value
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property StaffOnly() As Boolean
        Get
            Return mbol_StaffOnly
        End Get
        Set(ByVal value As Boolean)
            mbol_StaffOnly = value
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DisplayOrder() As Integer
        Get
            Return mint_DisplayOrder
        End Get
        Set(ByVal value As Integer)
            mint_DisplayOrder = value
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property AvailValues() As String
        Get
            Return mstr_AvailValues
        End Get
        Set(ByVal value As String)
            mstr_AvailValues = value
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property EventPriceID() As Integer
        Get
            Return mint_EventPriceID
        End Get
        Set(ByVal value As Integer)
            mint_EventPriceID = value
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal value As String)
            mstr_Descr = value
        End Set
    End Property

    Public ReadOnly Property AvailValuesAsList() As List(Of String)
        Get
            ' A blank or whitespace-only string gives an empty list instead of the single empty
            ' item Split would return. Otherwise the raw string is split on '|' without trimming,
            ' so "Red| Blue||" gives "Red", " Blue", "" and "".
            If mstr_AvailValues.Trim <> "" Then
                ' Each read builds a new list, so changes a caller makes to it do not write back
                ' to AvailValues.
                Return mstr_AvailValues.Split("|"c).ToList()
            Else
                Return (New List(Of String))
            End If
        End Get
    End Property

    Public ReadOnly Property VisibleDisplayText() As String
        Get
            Dim str As String = ""
            ' Codes 0 to 3 map to fixed labels, and any other value, such as 4 or -1, falls to
            ' Case Else and reads "Hidden", the same as 0.
            Select Case Visible
                Case 0
                    str = "Hidden"

                Case 1
                    str = "Sign Up Only"

                Case 2
                    str = "Attendees Only"

                Case 3
                    str = "Both Sign Up and Attendees"

                Case Else
                    str = "Hidden"
            End Select
            Return str
        End Get
    End Property

    Public ReadOnly Property RequiredDisplayText() As String
        Get
            Dim str As String = ""
            ' This works the same way as VisibleDisplayText: an unknown code such as 5 reads "Not
            ' Required", the same as 0.
            Select Case Required
                Case 0
                    str = "Not Required"

                Case 1
                    str = "Required For Sign Up"

                Case 2
                    str = "Required For Attendee"

                Case 3
                    str = "Required For Sign Up And Attendee"

                Case Else
                    str = "Not Required"
            End Select
            Return str
        End Get
    End Property

    ''' <summary>
    ''' The getter returns the stored list itself, so items a caller adds to it become part of this
    ''' field, while the setter replaces the list outright.
    ''' </summary>
    Public Property AvailableValues() As List(Of WC_EventCustomRegFieldAvailValue)
        Get
            Return mlst_AvailableValues
        End Get
        Set(ByVal value As List(Of WC_EventCustomRegFieldAvailValue))
            mlst_AvailableValues = value
        End Set
    End Property

    Public ReadOnly Property HasAvailableValues() As Boolean

        Get
            ' This counts only the object list and not the AvailValues string, so a field whose
            ' choices exist only as text still reports False.
            If AvailableValues.Count > 0 Then
                Return True
            Else
                Return False
            End If
        End Get

    End Property


End Class

''' <summary>
''' One selectable choice for a custom field, with its amount, optional inventory counts and CE
''' credit types; its setters notify by passing the property name as a string to OnPropertyChanged.
''' </summary>
Public Class WC_EventCustomRegFieldAvailValue
    Inherits WC_DataStructureBase

    Private mint_ID As Integer = 0
    Private mint_EventCustomRegFieldID As Integer = 0
    Private mstr_Value As String = ""
    Private mstr_Descr As String = ""
    Private mdbl_Amount As Double = 0
    Private mlst_CECreditTypes As New List(Of WC_EventCustomRegFieldAvailValuesCreditType)
    ''' <summary>
    ''' A UnitsAvailable of 0 means inventory is not tracked for this choice, as IsTrackingInventory
    ''' below shows.
    ''' </summary>
    Private mint_UnitsAvailable As Integer = 0
    Private mint_UnitsSold As Integer = 0


    <WC_DataStructure(True)>
    Public Property ID() As Integer
        Get
            Return mint_ID
        End Get
        Set(ByVal value As Integer)
            mint_ID = value
            OnPropertyChanged("ID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property EventCustomRegFieldID() As Integer
        Get
            Return mint_EventCustomRegFieldID
        End Get
        Set(ByVal value As Integer)
            mint_EventCustomRegFieldID = value
            OnPropertyChanged("EventCustomRegFieldID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Value() As String
        Get
            Return mstr_Value
        End Get
        Set(ByVal value As String)
            mstr_Value = value
            OnPropertyChanged("Value")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal value As String)
            mstr_Descr = value
            OnPropertyChanged("Descr")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Amount() As Double
        Get
            Return mdbl_Amount
        End Get
        Set(ByVal value As Double)
            mdbl_Amount = value
            OnPropertyChanged("Amount")
        End Set
    End Property


    ''' <summary>
    ''' Replacing the credit-type list does not call OnPropertyChanged, and neither does changing
    ''' the list's contents.
    ''' </summary>
    Public Property CECreditTypes() As List(Of WC_EventCustomRegFieldAvailValuesCreditType)
        Get
            Return mlst_CECreditTypes
        End Get
        Set(ByVal value As List(Of WC_EventCustomRegFieldAvailValuesCreditType))
            mlst_CECreditTypes = value
        End Set
    End Property

    Public ReadOnly Property HasCECreditTypes() As Boolean

        Get
            If CECreditTypes.Count > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property DisplayValue() As String
        Get
            ' Descr wins when it holds any non-blank text and Value is the fallback, both trimmed;
            ' for example, Descr "  " and Value " Gold " give "Gold".
            If Descr.Trim <> "" Then
                Return Descr.Trim
            Else
                Return Value.Trim
            End If
        End Get
    End Property


    <WC_DataStructure(True)>
    Public Property UnitsAvailable() As Integer
        Get
            Return mint_UnitsAvailable
        End Get
        Set(ByVal value As Integer)
            ' IsTrackingInventory and UnitsRemaining are recomputed from this field on every read,
            ' so they reflect a new value at once.
            mint_UnitsAvailable = value
            OnPropertyChanged("UnitsAvailable")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public ReadOnly Property IsTrackingInventory() As Boolean
        Get
            ' Only a positive count turns tracking on, so 0 or any negative UnitsAvailable means
            ' the choice is treated as untracked.
            Return mint_UnitsAvailable > 0
        End Get
    End Property

    <WC_DataStructure(True)>
    Public ReadOnly Property UnitsRemaining() As Integer
        Get
            Dim int_Remaining As Integer = 0
            ' When tracking, the result is the plain difference with no lower bound: 10 available
            ' and 3 sold give 7, while 10 and 12 give -2. When not tracking, the result is 0
            ' whatever UnitsSold holds.
            If IsTrackingInventory Then
                int_Remaining = mint_UnitsAvailable - mint_UnitsSold
            End If
            Return int_Remaining
        End Get
    End Property

    <WC_DataStructure(True)>
    Public Property UnitsSold() As Integer
        Get
            Return mint_UnitsSold
        End Get
        Set(ByVal value As Integer)
            mint_UnitsSold = value
            OnPropertyChanged("UnitsSold")
        End Set
    End Property
End Class

''' <summary>
''' One CE credit entry for a choice, linking the choice's ID to a credit type ID with a credit
''' count and program number text.
''' </summary>
Public Class WC_EventCustomRegFieldAvailValuesCreditType
    Inherits WC_DataStructureBase

    Private mint_ID As Integer = 0
    Private mint_EventCustomRegFieldAvailValuesID As Integer = 0
    Private mint_CECreditTypeID As Integer = 0
    Private mdbl_Credits As Double = 0
    Private mstr_IRSProgramNumber As String = ""
    Private mstr_CECreditType As String = ""


    <WC_DataStructure(True)>
    Public Property ID() As Integer
        Get
            Return mint_ID
        End Get
        Set(ByVal value As Integer)
            mint_ID = value
            OnPropertyChanged("ID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property EventCustomRegFieldAvailValuesID() As Integer
        Get
            Return mint_EventCustomRegFieldAvailValuesID
        End Get
        Set(ByVal value As Integer)
            mint_EventCustomRegFieldAvailValuesID = value
            OnPropertyChanged("EventCustomRegFieldAvailValuesID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CECreditTypeID() As Integer
        Get
            Return mint_CECreditTypeID
        End Get
        Set(ByVal value As Integer)
            mint_CECreditTypeID = value
            OnPropertyChanged("CECreditTypeID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Credits() As Double
        Get
            Return mdbl_Credits
        End Get
        Set(ByVal value As Double)
            mdbl_Credits = value
            OnPropertyChanged("Credits")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property IRSProgramNumber() As String
        Get
            Return mstr_IRSProgramNumber
        End Get
        Set(ByVal value As String)
            mstr_IRSProgramNumber = value
            ' This setter passes a PropertyChangedEventArgs while its siblings pass a plain
            ' string; both call forms reach the inherited OnPropertyChanged.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("IRSProgramNumber"))
        End Set
    End Property

    ''' <summary>
    ''' CECreditType holds text next to CECreditTypeID, carries no WC_DataStructure attribute, and
    ''' is not derived from the ID here.
    ''' </summary>
    Public Property CECreditType() As String
        Get
            Return mstr_CECreditType
        End Get
        Set(ByVal value As String)
            mstr_CECreditType = value
            OnPropertyChanged("CECreditType")
        End Set
    End Property
End Class
