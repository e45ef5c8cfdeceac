''' <summary>
''' Describes one banner: its ID and profile ID, image and navigation addresses, alternate text,
''' keyword, a display window, created and changed stamps, a target, a name, a type ID and a format
''' number. Its BannerTypeID has the same name and Integer type as the key of WC_BannerType. All
''' fifteen properties carry WC_DataStructure(True) and follow one pattern: store the field, then
''' pass the property's name to OnPropertyChanged.
''' </summary>
Public Class WC_Banners
    Inherits WC_DataStructureBase

#Region "Member Variables"
    ''' <summary>
    ''' Integer fields start at zero, so a new banner reports 0 for BannerID, ProfileID,
    ''' BannerTypeID and BannerFormat until something assigns them.
    ''' </summary>
    Private mint_BannerID As Integer = 0
    Private mint_ProfileID As Integer = 0
    ''' <summary>
    ''' String fields start as empty strings rather than Nothing, so a new instance can be read with
    ''' Length or concatenated without a null check.
    ''' </summary>
    Private mstr_ImageURl As String = ""
    Private mstr_NavigateURL As String = ""
    Private mstr_AlternateText As String = ""
    Private mstr_Keyword As String = ""
    ''' <summary>
    ''' All four dates start at one fixed early date written in these initializers, not at Date's
    ''' own zero default. A banner never given dates holds that same value in each of the four
    ''' fields.
    ''' </summary>
    Private mdte_DisplayStartDate As New Date(1900, 1, 1)
    Private mdte_DisplayEndDate As New Date(1900, 1, 1)
    Private mdte_DateCreated As New Date(1900, 1, 1)
    Private mdte_DateChanged As New Date(1900, 1, 1)
    Private mstr_ChangedBY As String = ""
    Private mstr_Target As String = ""
    Private mstr_BannerName As String = ""
    Private mint_BannerTypeID As Integer = 0
    Private mint_BannerFormat As Integer = 0


#End Region

#Region " Public Properties "
    <WC_DataStructure(True)>
    Public Property BannerID() As Integer
        Get
            Return mint_BannerID
        End Get
        Set(ByVal value As Integer)
            mint_BannerID = value
            ' Setters do not compare the old and new values, so assigning the same ID again still
            ' calls OnPropertyChanged.
            Me.OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("BannerID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
            Me.OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ImageURl() As String
        Get
            Return mstr_ImageURl
        End Get
        Set(ByVal value As String)
            mstr_ImageURl = value
            ' The literal repeats the property name with its exact casing, so renaming ImageURl
            ' means updating this string as well.
            Me.OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ImageURl"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property NavigateURL() As String
        Get
            Return mstr_NavigateURL
        End Get
        Set(ByVal value As String)
            mstr_NavigateURL = value
            Me.OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("NavigateURL"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property AlternateText() As String
        Get
            Return mstr_AlternateText
        End Get
        Set(ByVal value As String)
            mstr_AlternateText = value
            Me.OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AlternateText"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Keyword() As String
        Get
            Return mstr_Keyword
        End Get
        Set(ByVal value As String)
            mstr_Keyword = value
            Me.OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Keyword"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DisplayStartDate() As Date
        Get
            Return mdte_DisplayStartDate
        End Get
        Set(ByVal value As Date)
            mdte_DisplayStartDate = value
            ' The start and end dates are set independently. This setter does not look at
            ' DisplayEndDate, so any ordering between the two is left to callers.
            Me.OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DisplayStartDate"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DisplayEndDate() As Date
        Get
            Return mdte_DisplayEndDate
        End Get
        Set(ByVal value As Date)
            mdte_DisplayEndDate = value
            Me.OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DisplayEndDate"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateCreated() As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(ByVal value As Date)
            mdte_DateCreated = value
            ' Neither DateCreated nor DateChanged is stamped automatically. Callers supply both
            ' values, along with ChangedBY.
            Me.OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateChanged() As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(ByVal value As Date)
            mdte_DateChanged = value
            Me.OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ChangedBY() As String
        Get
            Return mstr_ChangedBY
        End Get
        Set(ByVal value As String)
            mstr_ChangedBY = value
            Me.OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ChangedBY"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Target() As String
        Get
            Return mstr_Target
        End Get
        Set(ByVal value As String)
            mstr_Target = value
            Me.OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Target"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property BannerName() As String
        Get
            Return mstr_BannerName
        End Get
        Set(ByVal value As String)
            mstr_BannerName = value

            Me.OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("BannerName"))

        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property BannerTypeID() As Integer
        Get
            Return mint_BannerTypeID
        End Get
        Set(ByVal value As Integer)
            mint_BannerTypeID = value
            ' Only the number is stored. No lookup against WC_BannerType happens on assignment, so
            ' any Integer is accepted, including 0 or a negative value.
            Me.OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("BannerTypeID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property BannerFormat() As Integer
        Get
            Return mint_BannerFormat
        End Get
        Set(ByVal value As Integer)
            mint_BannerFormat = value
            ' BannerFormat is a plain Integer with no enum behind it in this class, and the setter
            ' accepts any value.
            Me.OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("BannerFormat"))
        End Set
    End Property
#End Region

End Class
