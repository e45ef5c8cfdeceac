''' <summary>
''' Represents a profile relationship type
''' </summary>
Public Class WC_RelationType
    Inherits WC_DataStructureBase
    ''' <summary>
    ''' A relation type is a pair: the type and its inverse each have an ID, a short name and a
    ''' description. None of the setters below keeps the two halves, or an ID and its text, in step.
    ''' </summary>
    Private mint_RelationTypeId As Integer = 0
    Private mstr_RelationType As String = ""
    Private mstr_RelationDescr As String = ""
    ''' <summary>
    ''' Zero on a new object; nothing here compares it with RelationTypeId, so equal values are
    ''' accepted.
    ''' </summary>
    Private mint_InvRelationTypeId As Integer = 0
    Private mstr_InvRelationType As String = ""
    Private mstr_InvRelationDescr As String = ""
    ''' <summary>
    ''' Typed DateTime, the same type as Date in the other classes. Both timestamps start at a fixed
    ''' literal and change only when assigned.
    ''' </summary>
    Private mdte_DateCreated As DateTime = #1/1/1900#
    Private mdte_DateChanged As DateTime = #1/1/1900#
    ''' <summary>
    ''' Both flags start False. WC_ProfileRelation has same-named PrimaryRelation and
    ''' ViewMembersOnly, but nothing here copies values into a relation.
    ''' </summary>
    Private mbol_PrimaryRelation As Boolean = False
    Private mbol_ViewMembersOnly As Boolean = False

    Public Sub New()

    End Sub

    ''' <summary>
    ''' The attribute is written without the line continuation used in the other classes; both forms
    ''' attach it to the next property in the same way.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property RelationTypeId As Integer
        Get
            Return mint_RelationTypeId
        End Get
        Set(value As Integer)
            mint_RelationTypeId = value
            ' Notifies with the literal name RelationTypeId, with a lower-case d, whereas
            ' WC_ProfileRelation uses RelationTypeID, so a case-sensitive match between the two
            ' names will not line up.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("RelationTypeId"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property RelationType As String
        Get
            Return mstr_RelationType
        End Get
        Set(value As String)
            mstr_RelationType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("RelationType"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property RelationDescr As String
        Get
            Return mstr_RelationDescr
        End Get
        Set(value As String)
            ' The descriptions are free text starting empty; setting RelationDescr leaves
            ' RelationType as it was.
            mstr_RelationDescr = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("RelationDescr"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property InvRelationTypeId As Integer
        Get
            Return mint_InvRelationTypeId
        End Get
        Set(value As Integer)
            mint_InvRelationTypeId = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("InvRelationTypeId"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property InvRelationType As String
        Get
            Return mstr_InvRelationType
        End Get
        Set(value As String)
            mstr_InvRelationType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("InvRelationType"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property InvRelationDescr As String
        Get
            Return mstr_InvRelationDescr
        End Get
        Set(value As String)
            mstr_InvRelationDescr = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("InvRelationDescr"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property DateCreated As DateTime
        Get
            Return mdte_DateCreated
        End Get
        Set(value As DateTime)
            mdte_DateCreated = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property DateChanged As DateTime
        Get
            Return mdte_DateChanged
        End Get
        Set(value As DateTime)
            mdte_DateChanged = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property
    ''' <summary>
    ''' Unlike in WC_ProfileRelation, PrimaryRelation and ViewMembersOnly here carry
    ''' WC_DataStructure(True), like every other property of this type.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property PrimaryRelation As Boolean
        Get
            Return mbol_PrimaryRelation
        End Get
        Set(value As Boolean)
            mbol_PrimaryRelation = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PrimaryRelation"))
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property ViewMembersOnly As Boolean
        Get
            Return mbol_ViewMembersOnly
        End Get
        Set(value As Boolean)
            mbol_ViewMembersOnly = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ViewMembersOnly"))
        End Set
    End Property


End Class
