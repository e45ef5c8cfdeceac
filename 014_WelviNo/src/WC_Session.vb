''' <summary>
''' Two record classes, one for a client session and one for the activities logged within it, each
''' derived from WC_DataStructureBase with every property tagged WC_DataStructure(True). Each setter
''' stores the value first and then calls the inherited OnPropertyChanged with the property's name
''' as a literal string, so the new value is already readable when that call runs. The only value
''' the two types hold in common is the integer SessionID, which an activity carries alongside its
''' own SessionActivityID. No setter validates or compares its input.
''' </summary>
Public Class WC_Session
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' Integer fields start at 0 and string fields at an empty string. Date fields start at a fixed
    ''' date literal instead of Date's zero value, so code testing for a date that was never
    ''' assigned must compare against that literal, not Date.MinValue.
    ''' </summary>
    Private mint_SessionID As Integer = 0
    Private mint_UserNum As Integer = 0
    Private mdte_StartDate As Date = #1/1/1900#
    Private mdte_EndDate As Date = #1/1/1900#
    Private mstr_ComputerName As String = ""
    Private mstr_OSVersion As String = ""
    Private mstr_WPFVersion As String = ""
    Private mstr_StartFileVersion As String = ""
    Private mstr_DotNetVersion As String = ""

    <WC_DataStructure(True)>
    Public Property SessionID() As Integer
        Get
            Return mint_SessionID
        End Get
        Set(value As Integer)
            mint_SessionID = value
            ' No equality check comes before this call, so assigning the same SessionID again
            ' still calls OnPropertyChanged; the same holds for every setter in both classes.
            OnPropertyChanged("SessionID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property UserNum() As Integer
        Get
            Return mint_UserNum
        End Get
        Set(value As Integer)
            mint_UserNum = value
            ' The literal must match the property name exactly. Renaming the property without
            ' changing this string would pass a name that no longer exists, and the compiler will
            ' not catch it.
            OnPropertyChanged("UserNum")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property StartDate() As Date
        Get
            Return mdte_StartDate
        End Get
        Set(value As Date)
            mdte_StartDate = value
            OnPropertyChanged("StartDate")
        End Set
    End Property

    ''' <summary>
    ''' EndDate is set independently of StartDate. Nothing here requires it to be later, and it
    ''' keeps its initial literal until assigned.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property EndDate() As Date
        Get
            Return mdte_EndDate
        End Get
        Set(value As Date)
            mdte_EndDate = value
            OnPropertyChanged("EndDate")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ComputerName() As String
        Get
            Return mstr_ComputerName
        End Get
        Set(value As String)
            mstr_ComputerName = value
            OnPropertyChanged("ComputerName")
        End Set
    End Property

    ''' <summary>
    ''' OSVersion, WPFVersion, StartFileVersion and DotNetVersion are plain strings: the setter
    ''' stores whatever text arrives, including Nothing, and nothing parses it into a version type.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property OSVersion() As String
        Get
            Return mstr_OSVersion
        End Get
        Set(value As String)
            mstr_OSVersion = value
            OnPropertyChanged("OSVersion")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property WPFVersion() As String
        Get
            Return mstr_WPFVersion
        End Get
        Set(value As String)
            mstr_WPFVersion = value
            OnPropertyChanged("WPFVersion")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property StartFileVersion() As String
        Get
            Return mstr_StartFileVersion
        End Get
        Set(value As String)
            mstr_StartFileVersion = value
            OnPropertyChanged("StartFileVersion")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DotNetVersion() As String
        Get
            Return mstr_DotNetVersion
        End Get
        Set(value As String)
            mstr_DotNetVersion = value
            OnPropertyChanged("DotNetVersion")
        End Set
    End Property
End Class

''' <summary>
''' Holds one activity record. Its SessionID is a plain integer, and nothing here checks that it
''' equals the SessionID of any WC_Session instance.
''' </summary>
Public Class WC_Session_Activity
    Inherits WC_DataStructureBase

    Private mint_SessionActivityID As Integer = 0
    Private mint_SessionID As Integer = 0
    Private mdte_ActivityDate As Date = #1/1/1900#
    Private mstr_ActivityType As String = ""
    Private mstr_ActivityName As String = ""
    Private mstr_ReportPath As String = ""
    Private mstr_ModuleName As String = ""
    Private mstr_FunctionName As String = ""
    Private mstr_UniqueIDName As String = ""
    Private mstr_UniqueIDValue As String = ""
    ''' <summary>
    ''' Starts at the same date literal as the other date fields and is never derived from
    ''' ActivityDate; no ordering between the two is enforced.
    ''' </summary>
    Private mdte_ActivityEndDate As Date = #1/1/1900#

    <WC_DataStructure(True)>
    Public Property SessionActivityID() As Integer
        Get
            Return mint_SessionActivityID
        End Get
        Set(value As Integer)
            mint_SessionActivityID = value
            OnPropertyChanged("SessionActivityID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property SessionID() As Integer
        Get
            Return mint_SessionID
        End Get
        Set(value As Integer)
            mint_SessionID = value
            OnPropertyChanged("SessionID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ActivityDate() As Date
        Get
            Return mdte_ActivityDate
        End Get
        Set(value As Date)
            mdte_ActivityDate = value
            OnPropertyChanged("ActivityDate")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ActivityType() As String
        Get
            Return mstr_ActivityType
        End Get
        Set(value As String)
            mstr_ActivityType = value
            OnPropertyChanged("ActivityType")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ActivityName() As String
        Get
            Return mstr_ActivityName
        End Get
        Set(value As String)
            mstr_ActivityName = value
            OnPropertyChanged("ActivityName")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ReportPath() As String
        Get
            Return mstr_ReportPath
        End Get
        Set(value As String)
            mstr_ReportPath = value
            OnPropertyChanged("ReportPath")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ModuleName() As String
        Get
            Return mstr_ModuleName
        End Get
        Set(value As String)
            mstr_ModuleName = value
            OnPropertyChanged("ModuleName")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property FunctionName() As String
        Get
            Return mstr_FunctionName
        End Get
        Set(value As String)
            mstr_FunctionName = value
            OnPropertyChanged("FunctionName")
        End Set
    End Property

    ''' <summary>
    ''' UniqueIDName and UniqueIDValue are set separately, so between the two assignments an
    ''' instance can hold a new name with an old or empty value. Each setter notifies only its own
    ''' property.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property UniqueIDName() As String
        Get
            Return mstr_UniqueIDName
        End Get
        Set(value As String)
            mstr_UniqueIDName = value
            OnPropertyChanged("UniqueIDName")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property UniqueIDValue() As String
        Get
            Return mstr_UniqueIDValue
        End Get
        Set(value As String)
            mstr_UniqueIDValue = value
            OnPropertyChanged("UniqueIDValue")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ActivityEndDate() As Date
        Get
            Return mdte_ActivityEndDate
        End Get
        Set(value As Date)
            mdte_ActivityEndDate = value
            OnPropertyChanged("ActivityEndDate")
        End Set
    End Property
End Class
