''' <summary>
''' Carries one action board record as properties marked WC_DataStructure(True), each storing its
''' value and then raising the inherited OnPropertyChanged with a PropertyChangedEventArgs named
''' after the property. Progress is held as two flag-and-date pairs, started and completed, plus two
''' counts and a link to a parent board. No setter validates or derives anything, so the pairs and
''' counts stay consistent only as far as the caller keeps them so.
''' </summary>
Public Class WC_PDITActionBoard
    Inherits WC_DataStructureBase

    Private mint_PDITActionBoardID As Integer = 0
    Private mstr_Status As String = ""
    Private mstr_Notes As String = ""
    ''' <summary>
    ''' Counts start at 0 and accept any Integer, negative values included, because the setters do
    ''' not check ranges.
    ''' </summary>
    Private mint_TargetedClientCount As Integer = 0
    Private mint_IncidentCount As Integer = 0
    ''' <summary>
    ''' Started and DateStarted are set separately. Marking Started True leaves DateStarted at
    ''' #1/1/1900# until a date is assigned, so the flag rather than the date alone tells whether
    ''' the board has started.
    ''' </summary>
    Private mbol_Started As Boolean = False
    Private mdte_DateStarted As Date = #1/1/1900#
    ''' <summary>
    ''' Completed is not tied to Started; a board can be marked completed without ever being marked
    ''' started.
    ''' </summary>
    Private mbol_Completed As Boolean = False
    Private mdte_DateCompleted As Date = #1/1/1900#
    Private mint_Usernum As Integer = 0
    ''' <summary>
    ''' DateCreated and DateUpdated are never stamped by this class; changing any property leaves
    ''' DateUpdated as it was.
    ''' </summary>
    Private mdte_DateCreated As Date = #1/1/1900#
    Private mdte_DateUpdated As Date = #1/1/1900#
    ''' <summary>
    ''' Holds 0 until assigned. The class does not check that the referenced board exists or that a
    ''' board does not name itself as parent.
    ''' </summary>
    Private mint_ParentActionBoardID As Integer = 0
    ''' <summary>
    ''' Action and Status are free text, with no list of allowed values enforced here.
    ''' </summary>
    Private mstr_Action As String = ""

    <WC_DataStructure(True)> Property PDITActionBoardID As Integer
        Set(value As Integer)
            mint_PDITActionBoardID = value
            ' Notifying after the store means a handler reading PDITActionBoardID during the event
            ' gets the new value; the event fires even when the value is unchanged.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PDITActionBoardID"))
        End Set
        Get
            Return mint_PDITActionBoardID
        End Get
    End Property
    <WC_DataStructure(True)> Property Status As String
        Set(value As String)
            mstr_Status = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Status"))
        End Set
        Get
            Return mstr_Status
        End Get
    End Property
    <WC_DataStructure(True)> Property Notes As String
        Set(value As String)
            mstr_Notes = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Notes"))
        End Set
        Get
            Return mstr_Notes
        End Get
    End Property
    <WC_DataStructure(True)> Property TargetedClientCount As Integer
        Set(value As Integer)
            mint_TargetedClientCount = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("TargetedClientCount"))
        End Set
        Get
            Return mint_TargetedClientCount
        End Get
    End Property
    <WC_DataStructure(True)> Property IncidentCount As Integer
        Set(value As Integer)
            mint_IncidentCount = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("IncidentCount"))
        End Set
        Get
            Return mint_IncidentCount
        End Get
    End Property
    <WC_DataStructure(True)> Property Started As Boolean
        Set(value As Boolean)
            mbol_Started = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Started"))
        End Set
        Get
            Return mbol_Started
        End Get
    End Property
    <WC_DataStructure(True)> Property DateStarted As Date
        Set(value As Date)
            mdte_DateStarted = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateStarted"))
        End Set
        Get
            Return mdte_DateStarted
        End Get
    End Property
    <WC_DataStructure(True)> Property Completed As Boolean
        Set(value As Boolean)
            mbol_Completed = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Completed"))
        End Set
        Get
            Return mbol_Completed
        End Get
    End Property
    <WC_DataStructure(True)> Property DateCompleted As Date
        Set(value As Date)
            mdte_DateCompleted = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateCompleted"))
        End Set
        Get
            Return mdte_DateCompleted
        End Get
    End Property
    <WC_DataStructure(True)> Property Usernum As Integer
        Set(value As Integer)
            mint_Usernum = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Usernum"))
        End Set
        Get
            Return mint_Usernum
        End Get
    End Property
    <WC_DataStructure(True)> Property DateCreated As Date
        Set(value As Date)
            mdte_DateCreated = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateCreated"))
        End Set
        Get
            Return mdte_DateCreated
        End Get
    End Property
    <WC_DataStructure(True)> Property DateUpdated As Date
        Set(value As Date)
            mdte_DateUpdated = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateUpdated"))
        End Set
        Get
            Return mdte_DateUpdated
        End Get
    End Property
    <WC_DataStructure(True)> Property ParentActionBoardID As Integer
        Set(value As Integer)
            mint_ParentActionBoardID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ParentActionBoardID"))
        End Set
        Get
            Return mint_ParentActionBoardID
        End Get
    End Property
    <WC_DataStructure(True)> Property Action As String
        Set(value As String)
            mstr_Action = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Action"))
        End Set
        Get
            Return mstr_Action
        End Get
    End Property

End Class
