''' <summary>
''' Holds one referral type record as two strings and two dates, each exposed through a plain
''' get/set property marked WC_DataStructure(True).
''' </summary>
Public Class WC_ReferralType
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' No field has an initializer, so the strings start as Nothing and the dates as Date.MinValue.
    ''' No setter calls OnPropertyChanged, unlike the other classes here.
    ''' </summary>
    Private mobj_ReferralType As String
    <WC_DataStructure(True)>
    Public Property ReferralType() As String
        Get
            Return mobj_ReferralType
        End Get
        Set(ByVal value As String)
            mobj_ReferralType = value
        End Set
    End Property

    Private mobj_ReferralTypeDescr As String
    <WC_DataStructure(True)>
    Public Property ReferralTypeDescr() As String
        Get
            Return mobj_ReferralTypeDescr
        End Get
        Set(ByVal value As String)
            mobj_ReferralTypeDescr = value
        End Set
    End Property

    Private mobj_DateCreated As Date
    <WC_DataStructure(True)>
    Public Property DateCreated() As Date
        Get
            Return mobj_DateCreated
        End Get
        Set(ByVal value As Date)
            mobj_DateCreated = value
        End Set
    End Property

    Private mobj_DateChanged As Date
    <WC_DataStructure(True)>
    Public Property DateChanged() As Date
        Get
            Return mobj_DateChanged
        End Get
        Set(ByVal value As Date)
            mobj_DateChanged = value
        End Set
    End Property

End Class
