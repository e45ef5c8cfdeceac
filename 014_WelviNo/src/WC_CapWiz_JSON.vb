''' <summary>
''' Defines a tree of data classes for one batch of results. The root holds lists of users, events
''' and officials, plus a moreData flag. Each official owns a level, a photo, a position with its
''' chamber, and a list of offices, and each office carries a building and an office type; a
''' subscription pairs a publication with a status. Every class derives from WC_DataStructureBase,
''' and most setters store the field and then pass the property's own name as a string to
''' OnPropertyChanged. Field initializers create child objects and lists up front, so a new tree can
''' be walked without null checks until a setter assigns Nothing.
''' </summary>
Public Class WC_CapWiz_JSON
    Inherits WC_DataStructureBase

#Region "Member Variables"
    ''' <summary>
    ''' The three lists start empty rather than Nothing, so a root with no data reports Count 0 for
    ''' users, events and officials.
    ''' </summary>
    Private mobj_users As New List(Of WC_CapWiz_JSONUser)
    Private mobj_events As New List(Of WC_CapWiz_JSONEvent)
    Private mobj_officials As New List(Of WC_CapWiz_JSONOfficial)
    ''' <summary>
    ''' moreData has no initializer, so it starts False until assigned.
    ''' </summary>
    Private mbol_moreData As Boolean
#End Region

#Region "Contructor(s)"
#End Region

#Region "Public Property Definitions"
    Public Property users As List(Of WC_CapWiz_JSONUser)
        Get
            Return mobj_users
        End Get
        Set(value As List(Of WC_CapWiz_JSONUser))
            mobj_users = value
            ' Assigning here replaces the list reference outright. Items added to the list
            ' afterwards do not pass through this setter, so only the swap itself reaches
            ' OnPropertyChanged.
            OnPropertyChanged("users")
        End Set
    End Property

    Public Property events As List(Of WC_CapWiz_JSONEvent)
        Get
            Return mobj_events
        End Get
        Set(value As List(Of WC_CapWiz_JSONEvent))
            mobj_events = value
            OnPropertyChanged("events")
        End Set
    End Property

    Public Property officials As List(Of WC_CapWiz_JSONOfficial)
        Get
            Return mobj_officials
        End Get
        Set(value As List(Of WC_CapWiz_JSONOfficial))
            mobj_officials = value
        End Set
    End Property

    Public Property moreData As Boolean
        Get
            Return mbol_moreData
        End Get
        Set(value As Boolean)
            mbol_moreData = value
            ' Because moreData is a Boolean, False looks the same before assignment and after
            ' being set False; nothing here tells the two apart.
            OnPropertyChanged("moreData")
        End Set
    End Property
#End Region

#Region "Functions and Methods"
#End Region
End Class

''' <summary>
''' A string id and a name, both starting empty. Here id is a String, while WC_CapWiz_JSONHonorific
''' keeps an Integer id that defaults to -1.
''' </summary>
Public Class WC_CapWiz_JSONCountry
    Inherits WC_DataStructureBase

#Region "Member Variables"
    Private mstr_id As String = ""
    Private mstr_name As String = ""
#End Region

#Region "Contructor(s)"
#End Region

#Region "Public Property Definitions"
    Public Property id As String
        Get
            Return mstr_id
        End Get
        Set(value As String)
            mstr_id = value
            OnPropertyChanged("id")
        End Set
    End Property

    Public Property name As String
        Get
            Return mstr_name
        End Get
        Set(value As String)
            mstr_name = value
            OnPropertyChanged("name")
        End Set
    End Property
#End Region

#Region "Functions and Methods"
#End Region
End Class

''' <summary>
''' Holds a single national string beside two string lists, stateLower and stateUpper. Each list can
''' hold any number of entries and starts empty.
''' </summary>
Public Class WC_CapWiz_JSONDistrictInfo
    Inherits WC_DataStructureBase

#Region "Member Variables"
    Private mstr_national As String = ""
    ''' <summary>
    ''' Both lists are created with the object, so stateLower.Count and stateUpper.Count read 0 on a
    ''' record that has no state data.
    ''' </summary>
    Private mobj_stateLower As New List(Of String)
    Private mobj_stateUpper As New List(Of String)
#End Region

#Region "Contructor(s)"
#End Region

#Region "Public Property Definitions"
    Public Property national As String
        Get
            Return mstr_national
        End Get
        Set(value As String)
            mstr_national = value
            OnPropertyChanged("national")
        End Set
    End Property

    Public Property stateLower As List(Of String)
        Get
            Return mobj_stateLower
        End Get
        Set(value As List(Of String))

            mobj_stateLower = value
            OnPropertyChanged("stateLower")
        End Set
    End Property

    Public Property stateUpper As List(Of String)
        Get
            Return mobj_stateUpper
        End Get
        Set(value As List(Of String))
            mobj_stateUpper = value
            OnPropertyChanged("stateUpper")
        End Set
    End Property
#End Region

#Region "Functions and Methods"
#End Region
End Class

''' <summary>
''' Wraps a single address string, which is empty by default.
''' </summary>
Public Class WC_CapWiz_JSONEmail
    Inherits WC_DataStructureBase

#Region "Member Variables"
    Private mstr_address As String = ""
#End Region

#Region "Contructor(s)"
#End Region

#Region "Public Property Definitions"
    Public Property address As String
        Get
            Return mstr_address
        End Get
        Set(value As String)
            mstr_address = value
            OnPropertyChanged("address")
        End Set
    End Property
#End Region

#Region "Functions and Methods"
#End Region
End Class

''' <summary>
''' One event row, tying an alert, a message and template, a recipient and a user to an action time,
''' along with count and offset integers.
''' </summary>
Public Class WC_CapWiz_JSONEvent
    Inherits WC_DataStructureBase

#Region "Member Variables"
    ''' <summary>
    ''' Integer fields default to -1, so a 0 read back is a real value rather than an unfilled one.
    ''' </summary>
    Private mint_alertId As Integer = -1
    Private mstr_alertTitle As String = String.Empty
    ''' <summary>
    ''' dtAction has no initializer, so it starts at DateTime's default (Date.MinValue), not at the
    ''' current time.
    ''' </summary>
    Private mdte_dtAction As DateTime
    Private mstr_emailAddress As String = String.Empty
    Private mint_messageId As Integer = -1
    Private mint_messageTemplateId As Integer = -1
    Private mstr_recipient As String = String.Empty
    Private mint_userId As Integer = -1
    ''' <summary>
    ''' count and offset live on each event object, not on the root. With their -1 defaults, a
    ''' reader can tell when they were never filled.
    ''' </summary>
    Private mint_count As Integer = -1
    Private mint_offset As Integer = -1
#End Region

#Region "Contructor(s)"
#End Region

#Region "Public Property Definitions"
    Public Property alertId As Integer
        Get
            Return mint_alertId
        End Get
        Set(value As Integer)
            ' The setter accepts any Integer, including -1, so a caller writing -1 produces the
            ' same state as never setting the field.
            mint_alertId = value

            OnPropertyChanged("alertId")
        End Set
    End Property

    Public Property alertTitle As String
        Get
            Return mstr_alertTitle
        End Get
        Set(value As String)
            mstr_alertTitle = value
            OnPropertyChanged("alertTitle")
        End Set
    End Property

    Public Property dtAction As DateTime
        Get
            Return mdte_dtAction
        End Get
        Set(value As DateTime)
            ' The value is stored as given, with its Kind unchanged; no time zone conversion
            ' happens here.
            mdte_dtAction = value
            OnPropertyChanged("dtAction")
        End Set
    End Property

    Public Property emailAddress As String
        Get
            Return mstr_emailAddress
        End Get
        Set(value As String)
            mstr_emailAddress = value
            OnPropertyChanged("emailAddress")
        End Set
    End Property

    Public Property messageId As Integer
        Get
            Return mint_messageId
        End Get
        Set(value As Integer)
            mint_messageId = value
            OnPropertyChanged("messageId")
        End Set
    End Property

    Public Property messageTemplateId As Integer
        Get
            Return mint_messageTemplateId
        End Get
        Set(value As Integer)
            mint_messageTemplateId = value
            OnPropertyChanged("messageTemplateId")
        End Set
    End Property

    Public Property recipient As String
        Get
            Return mstr_recipient
        End Get
        Set(value As String)
            mstr_recipient = value
            OnPropertyChanged("recipient")
        End Set
    End Property

    Public Property userId As Integer
        Get
            Return mint_userId
        End Get
        Set(value As Integer)
            mint_userId = value
            OnPropertyChanged("userId")
        End Set
    End Property

    Public Property count As Integer
        Get
            Return mint_count
        End Get
        Set(value As Integer)
            mint_count = value
            OnPropertyChanged("count")
        End Set
    End Property

    Public Property offset As Integer
        Get
            Return mint_offset
        End Get
        Set(value As Integer)
            mint_offset = value
            OnPropertyChanged("offset")
        End Set
    End Property
#End Region

#Region "Functions and Methods"
#End Region
End Class

''' <summary>
''' Pairs an Integer id, which is -1 until assigned, with a name string that starts empty.
''' </summary>
Public Class WC_CapWiz_JSONHonorific
    Inherits WC_DataStructureBase

#Region "Member Variables"
    Private mint_id As Integer = -1
    Private mstr_name As String = ""
#End Region

#Region "Contructor(s)"
#End Region

#Region "Public Property Definitions"
    Public Property id As Integer
        Get
            Return mint_id
        End Get
        Set(value As Integer)
            mint_id = value
            OnPropertyChanged("id")
        End Set
    End Property

    Public Property name As String
        Get
            Return mstr_name
        End Get
        Set(value As String)
            mstr_name = value
            OnPropertyChanged("name")
        End Set
    End Property
#End Region

#Region "Functions and Methods"
#End Region
End Class

''' <summary>
''' Describes one official through name, contact, party, seat and state strings, plus nested level,
''' photo, position and offices. The nested objects are built in the field initializers. A fresh
''' official therefore reads position.chamber.code as -1 instead of throwing NullReferenceException.
''' </summary>
Public Class WC_CapWiz_JSONOfficial
    Inherits WC_DataStructureBase

#Region "Member Variables"
    Private mstr_emailAddress As String = ""
    Private mstr_firstName As String = ""
    Private mstr_lastName As String = ""
    ''' <summary>
    ''' level, photo and position are each a single object per official, created along with it;
    ''' offices is the only collection on this class.
    ''' </summary>
    Private mobj_level As New WC_CapWiz_JSONOfficial_Level
    Private mstr_party As String = ""
    Private mobj_photo As New WC_CapWiz_JSONOfficial_Photo
    Private mstr_seatId As String = ""
    Private mstr_state As String = ""
    Private mstr_title As String = ""
    Private mstr_url As String = ""
    Private mstr_fullDescription As String = ""
    ''' <summary>
    ''' offices starts as an empty list, so an official with no offices yields Count 0. Each office
    ''' added brings its own building and officeType objects.
    ''' </summary>
    Private mobj_offices As New List(Of WC_CapWiz_JSONOfficial_Office)
    Private mobj_position As New WC_CapWiz_JSONOfficial_Position
    Private mstr_id As String = ""
#End Region

#Region "Contructor(s)"
#End Region

#Region "Public Property Definitions"
    Public Property id As String
        Get
            Return mstr_id
        End Get
        Set(value As String)
            mstr_id = value
            OnPropertyChanged("id")
        End Set
    End Property

    Public Property position As WC_CapWiz_JSONOfficial_Position
        Get
            Return mobj_position
        End Get
        Set(value As WC_CapWiz_JSONOfficial_Position)
            ' The setter stores whatever it receives, including Nothing. Code that later walks
            ' position.chamber needs a non-Nothing value here.
            mobj_position = value
            OnPropertyChanged("position")
        End Set
    End Property

    Public Property offices As List(Of WC_CapWiz_JSONOfficial_Office)
        Get
            Return mobj_offices
        End Get
        Set(value As List(Of WC_CapWiz_JSONOfficial_Office))
            mobj_offices = value
            OnPropertyChanged("offices")
        End Set
    End Property

    Public Property fullDescription As String
        Get
            Return mstr_fullDescription
        End Get
        Set(value As String)
            mstr_fullDescription = value
            OnPropertyChanged("fullDescription")
        End Set
    End Property

    Public Property seatId As String
        Get
            Return mstr_seatId
        End Get
        Set(value As String)
            mstr_seatId = value
            OnPropertyChanged("seatId")
        End Set
    End Property

    Public Property state As String
        Get
            Return mstr_state
        End Get
        Set(value As String)
            mstr_state = value
            OnPropertyChanged("state")
        End Set
    End Property

    Public Property title As String
        Get
            Return mstr_title
        End Get
        Set(value As String)
            mstr_title = value
            OnPropertyChanged("title")
        End Set
    End Property

    Public Property url As String
        Get
            Return mstr_url
        End Get
        Set(value As String)
            mstr_url = value
            OnPropertyChanged("url")
        End Set
    End Property

    Public Property emailAddress As String
        Get
            Return mstr_emailAddress
        End Get
        Set(value As String)
            mstr_emailAddress = value
            OnPropertyChanged("emailAddress")
        End Set
    End Property

    Public Property firstName As String
        Get
            Return mstr_firstName
        End Get
        Set(value As String)
            mstr_firstName = value
            OnPropertyChanged("firstName")
        End Set
    End Property

    Public Property lastName As String
        Get
            Return mstr_lastName
        End Get
        Set(value As String)
            mstr_lastName = value
            OnPropertyChanged("lastName")
        End Set
    End Property

    Public Property party As String
        Get
            Return mstr_party
        End Get
        Set(value As String)
            mstr_party = value
            OnPropertyChanged("party")
        End Set
    End Property

    Public Property photo As WC_CapWiz_JSONOfficial_Photo
        Get
            Return mobj_photo
        End Get
        Set(value As WC_CapWiz_JSONOfficial_Photo)
            mobj_photo = value
            OnPropertyChanged("photo")
        End Set
    End Property

    Public Property level As WC_CapWiz_JSONOfficial_Level
        Get
            Return mobj_level
        End Get
        Set(value As WC_CapWiz_JSONOfficial_Level)
            mobj_level = value
            OnPropertyChanged("level")
        End Set
    End Property
#End Region

#Region "Functions and Methods"
#End Region
End Class

''' <summary>
''' A code and label pair for an official's level: code starts at -1 and label starts empty.
''' </summary>
Public Class WC_CapWiz_JSONOfficial_Level
    Inherits WC_DataStructureBase

#Region "Member Variables"
    Private mint_code As Integer = -1
    Private mstr_label As String = ""
#End Region

#Region "Contructor(s)"
#End Region

#Region "Public Property Definitions"
    Public Property code As Integer
        Get
            Return mint_code
        End Get
        Set(value As Integer)
            mint_code = value
            OnPropertyChanged("code")
        End Set
    End Property

    Public Property label As String
        Get
            Return mstr_label
        End Get
        Set(value As String)
            mstr_label = value
            OnPropertyChanged("label")
        End Set
    End Property
#End Region

#Region "Functions and Methods"
#End Region
End Class

''' <summary>
''' One office of an official: address strings, a phone and a room, plus a building object and an
''' officeType object created with the office. postCode and postCodePlus are kept as separate
''' strings, so any joining of the two is left to callers.
''' </summary>
Public Class WC_CapWiz_JSONOfficial_Office
    Inherits WC_DataStructureBase

#Region "Member Variables"
    Private mstr_city As String = ""
    Private mstr_phone As String = ""
    Private mstr_postCode As String = ""
    Private mstr_postCodePlus As String = ""
    Private mstr_room As String = ""
    Private mstr_state As String = ""
    Private mstr_street1 As String = ""
    Private mstr_street2 As String = ""
    ''' <summary>
    ''' Because both children exist from construction, office.building.city reads an empty string
    ''' and office.officeType.code reads -1 before any data is filled in.
    ''' </summary>
    Private mobj_building As New WC_CapWiz_JSONOfficial_Office_Building
    Private mobj_officeType As New WC_CapWiz_JSONOfficial_OfficeType

#End Region

#Region "Contructor(s)"
#End Region

#Region "Public Property Definitions"
    Public Property officeType As WC_CapWiz_JSONOfficial_OfficeType
        Get
            Return mobj_officeType
        End Get
        Set(value As WC_CapWiz_JSONOfficial_OfficeType)
            mobj_officeType = value
            OnPropertyChanged("officeType")
        End Set
    End Property
    Public Property city As String
        Get
            Return mstr_city
        End Get
        Set(value As String)
            mstr_city = value
            OnPropertyChanged("city")
        End Set
    End Property

    Public Property phone As String
        Get
            Return mstr_phone
        End Get
        Set(value As String)
            mstr_phone = value
            OnPropertyChanged("phone")
        End Set
    End Property

    Public Property postCode As String
        Get
            Return mstr_postCode
        End Get
        Set(value As String)
            mstr_postCode = value
            OnPropertyChanged("postCode")
        End Set
    End Property

    Public Property postCodePlus As String
        Get
            Return mstr_postCodePlus
        End Get
        Set(value As String)
            mstr_postCodePlus = value
            OnPropertyChanged("postCodePlus")
        End Set
    End Property

    Public Property room As String
        Get
            Return mstr_room
        End Get
        Set(value As String)
            mstr_room = value
            OnPropertyChanged("room")
        End Set
    End Property

    Public Property state As String
        Get
            Return mstr_state
        End Get
        Set(value As String)
            mstr_state = value
            OnPropertyChanged("state")
        End Set
    End Property

    Public Property street1 As String
        Get
            Return mstr_street1
        End Get
        Set(value As String)
            mstr_street1 = value
            OnPropertyChanged("street1")
        End Set
    End Property

    Public Property street2 As String
        Get
            Return mstr_street2
        End Get
        Set(value As String)
            mstr_street2 = value
            OnPropertyChanged("street2")
        End Set
    End Property
#End Region

#Region "Functions and Methods"
#End Region
End Class

''' <summary>
''' Another code and label pair. It has the same shape as WC_CapWiz_JSONOfficial_Level but is a
''' distinct type, so an instance of one cannot be assigned to a property of the other.
''' </summary>
Public Class WC_CapWiz_JSONOfficial_OfficeType
    Inherits WC_DataStructureBase

#Region "Member Variables"
    Private mint_code As Integer = -1
    Private mstr_label As String = ""
#End Region

#Region "Contructor(s)"
#End Region

#Region "Public Property Definitions"
    Public Property code As Integer
        Get
            Return mint_code
        End Get
        Set(value As Integer)

            mint_code = value

            OnPropertyChanged("code")
        End Set
    End Property

    Public Property label As String
        Get
            Return mstr_label
        End Get
        Set(value As String)

            mstr_label = value

            OnPropertyChanged("label")
        End Set
    End Property
#End Region

#Region "Functions and Methods"
#End Region
End Class

''' <summary>
''' A building referenced by an office, with its own city and street lines. Its code is a String,
''' unlike the Integer codes on the level, office type, position and chamber classes.
''' </summary>
Public Class WC_CapWiz_JSONOfficial_Office_Building
    Inherits WC_DataStructureBase

#Region "Member Variables"
    Private mstr_city As String = ""
    Private mstr_code As String = ""
    Private mstr_label As String = ""
    Private mstr_street1 As String = ""
    Private mstr_street2 As String = ""
#End Region

#Region "Contructor(s)"
#End Region

#Region "Public Property Definitions"
    Public Property city As String
        Get
            Return mstr_city
        End Get
        Set(value As String)
            mstr_city = value
            OnPropertyChanged("city")
        End Set
    End Property

    Public Property code As String
        Get
            Return mstr_code
        End Get
        Set(value As String)
            mstr_code = value
            OnPropertyChanged("code")
        End Set
    End Property

    Public Property label As String
        Get
            Return mstr_label
        End Get
        Set(value As String)
            mstr_label = value
            OnPropertyChanged("label")
        End Set
    End Property

    Public Property street1 As String
        Get
            Return mstr_street1
        End Get
        Set(value As String)
            mstr_street1 = value
            OnPropertyChanged("street1")
        End Set
    End Property

    Public Property street2 As String
        Get
            Return mstr_street2
        End Get
        Set(value As String)
            mstr_street2 = value
            OnPropertyChanged("street2")
        End Set
    End Property
#End Region

#Region "Functions and Methods"
#End Region
End Class

''' <summary>
''' Wraps one photo url string, empty by default. Every official has one of these unless a setter
''' replaces it with Nothing.
''' </summary>
Public Class WC_CapWiz_JSONOfficial_Photo
    Inherits WC_DataStructureBase

#Region "Member Variables"
    Private mstr_url As String = ""
#End Region

#Region "Contructor(s)"
#End Region

#Region "Public Property Definitions"
    Public Property url As String
        Get
            Return mstr_url
        End Get
        Set(value As String)
            mstr_url = value
            OnPropertyChanged("url")
        End Set
    End Property
#End Region

#Region "Functions and Methods"
#End Region
End Class

''' <summary>
''' An official's position: an Integer code with a -1 default, label, rank and term strings, and a
''' chamber object created with it. rank and term are strings, so no numeric ordering is applied to
''' them here.
''' </summary>
Public Class WC_CapWiz_JSONOfficial_Position
    Inherits WC_DataStructureBase

#Region "Member Variables"
    Private mint_code As Integer = -1
    Private mstr_label As String = ""
    Private mstr_rank As String = ""
    Private mstr_term As String = ""
    ''' <summary>
    ''' chamber is built along with the position, so position.chamber.label reads an empty string on
    ''' a brand-new official rather than raising an error.
    ''' </summary>
    Private mobj_chamber As New WC_CapWiz_JSONOfficial_Position_Chamber
#End Region

#Region "Contructor(s)"
#End Region

#Region "Public Property Definitions"
    Public Property code As Integer
        Get
            Return mint_code
        End Get
        Set(value As Integer)
            mint_code = value
            OnPropertyChanged("code")

        End Set
    End Property

    Public Property label As String
        Get
            Return mstr_label
        End Get
        Set(value As String)

            mstr_label = value

            OnPropertyChanged("label")
        End Set
    End Property

    Public Property rank As String
        Get
            Return mstr_rank
        End Get
        Set(value As String)
            mstr_rank = value
            OnPropertyChanged("rank")
        End Set
    End Property

    Public Property term As String
        Get
            Return mstr_term
        End Get
        Set(value As String)
            mstr_term = value
            OnPropertyChanged("term")
        End Set
    End Property

    Public Property chamber As WC_CapWiz_JSONOfficial_Position_Chamber
        Get
            Return mobj_chamber
        End Get
        Set(value As WC_CapWiz_JSONOfficial_Position_Chamber)
            mobj_chamber = value
            OnPropertyChanged("chamber")
        End Set
    End Property
#End Region

#Region "Functions and Methods"
#End Region
End Class

''' <summary>
''' The innermost code and label pair under a position. Reaching it through
''' official.position.chamber depends on each default object made by the field initializers along
''' the way.
''' </summary>
Public Class WC_CapWiz_JSONOfficial_Position_Chamber
    Inherits WC_DataStructureBase

#Region "Member Variables"
    Private mint_code As Integer = -1
    Private mstr_label As String = ""
#End Region

#Region "Contructor(s)"
#End Region

#Region "Public Property Definitions"
    Public Property code As Integer
        Get
            Return mint_code
        End Get
        Set(value As Integer)
            mint_code = value
            OnPropertyChanged("code")
        End Set
    End Property

    Public Property label As String
        Get
            Return mstr_label
        End Get
        Set(value As String)
            mstr_label = value
            OnPropertyChanged("label")
        End Set
    End Property
#End Region

#Region "Functions and Methods"
#End Region
End Class

''' <summary>
''' A code and label pair with no field initializers. code starts at 0, not -1 as in the similar
''' pairs, and label starts as Nothing, so check it for Nothing before calling string methods on it.
''' </summary>
Public Class WC_CapWiz_JSONPhone_Type
    Inherits WC_DataStructureBase

#Region "Member Variables"
    Private mint_code As Integer
    Private mstr_label As String
#End Region

#Region "Contructor(s)"
#End Region

#Region "Public Property Definitions"
    Public Property code As Integer
        Get
            Return mint_code
        End Get
        Set(value As Integer)
            mint_code = value

            OnPropertyChanged("code")

        End Set
    End Property

    Public Property label As String
        Get
            Return mstr_label
        End Get
        Set(value As String)


            mstr_label = value


            OnPropertyChanged("label")

        End Set
    End Property
#End Region

#Region "Functions and Methods"
#End Region
End Class

''' <summary>
''' Pairs a publication with a status. Both child objects exist from construction, so status.code
''' reads -1 before any data arrives.
''' </summary>
Public Class WC_CapWiz_JSONSubscription
    Inherits WC_DataStructureBase

#Region "Member Variables"
    Private mobj_publication As New WC_CapWiz_JSONSubscription_Publication
    Private mobj_status As New WC_CapWiz_JSONSubscription_Status
#End Region

#Region "Contructor(s)"
#End Region

#Region "Public Property Definitions"
    Public Property publication As WC_CapWiz_JSONSubscription_Publication
        Get
            Return mobj_publication
        End Get
        Set(value As WC_CapWiz_JSONSubscription_Publication)
            mobj_publication = value
            OnPropertyChanged("publication")
        End Set
    End Property

    Public Property status As WC_CapWiz_JSONSubscription_Status
        Get
            Return mobj_status
        End Get
        Set(value As WC_CapWiz_JSONSubscription_Status)
            mobj_status = value
            OnPropertyChanged("status")
        End Set
    End Property
#End Region

#Region "Functions and Methods"
#End Region
End Class

''' <summary>
''' Holds only a label, which starts as Nothing because the field has no initializer.
''' </summary>
Public Class WC_CapWiz_JSONSubscription_Publication
    Inherits WC_DataStructureBase

#Region "Member Variables"
    Private mstr_label As String
#End Region

#Region "Contructor(s)"
#End Region

#Region "Public Property Definitions"
    Public Property label As String
        Get
            Return mstr_label
        End Get
        Set(value As String)
            mstr_label = value
            OnPropertyChanged("label")
        End Set
    End Property
#End Region

#Region "Functions and Methods"
#End Region
End Class

''' <summary>
''' A code and label pair in which code defaults to -1 but label has no initializer and starts as
''' Nothing.
''' </summary>
Public Class WC_CapWiz_JSONSubscription_Status
    Inherits WC_DataStructureBase

#Region "Member Variables"
    Private mint_code As Integer = -1
    Private mstr_label As String
#End Region

#Region "Contructor(s)"
#End Region

#Region "Public Property Definitions"
    Public Property code As Integer
        Get
            Return mint_code
        End Get
        Set(value As Integer)
            mint_code = value
            OnPropertyChanged("code")
        End Set
    End Property

    Public Property label As String
        Get
            Return mstr_label
        End Get
        Set(value As String)
            mstr_label = value
            OnPropertyChanged("label")
        End Set
    End Property
#End Region

#Region "Functions and Methods"
#End Region
End Class
