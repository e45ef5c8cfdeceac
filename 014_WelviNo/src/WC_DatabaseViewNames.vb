''' <summary>
''' Holds one name-mapping entry: an original name, its replacement, a hide flag, the table and
''' column it applies to, a parent entry ID and a VerticalTypeId. Every setter stores its value
''' unchecked and raises a change notification through the PropertyChangedEventArgs overload of
''' OnPropertyChanged, even when the value is unchanged.
''' </summary>
Public Class WC_DatabaseViewNames
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' IDs default to 0 until assigned. ParentViewNameID is stored as given, with no check that it
    ''' names an existing entry or a different one.
    ''' </summary>
    Private mint_ViewNameID As Integer = 0
    Private mint_ParentViewNameID As Integer = 0
    Private mstr_OriginalName As String = ""
    Private mstr_ReplacementName As String = ""
    ''' <summary>
    ''' False by default, so a new entry is not hidden until Hide is set.
    ''' </summary>
    Private mbol_Hide As Boolean = False
    Private mstr_TableName As String = ""
    Private mstr_ColumnName As String = ""
    ''' <summary>
    ''' Declared Integer despite its prefix, and given no initializer, so it starts at 0 like the
    ''' other IDs.
    ''' </summary>
    Private mstr_VerticalTypeId As Integer

    <WC_DataStructure(True)>
    Public Property ViewNameID As Integer
        Set(ByVal value As Integer)
            mint_ViewNameID = value
            ' Builds the event args explicitly. The name string must match the property name for
            ' bound consumers to react, and each setter below follows the same pattern.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ViewNameID"))
        End Set
        Get
            Return mint_ViewNameID
        End Get
    End Property
    <WC_DataStructure(True)>
    Public Property ParentViewNameID As Integer
        Set(ByVal value As Integer)
            mint_ParentViewNameID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ParentViewNameID"))
        End Set
        Get
            Return mint_ParentViewNameID
        End Get
    End Property
    <WC_DataStructure(True)>
    Public Property OriginalName As String
        Set(ByVal value As String)
            mstr_OriginalName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("OriginalName"))
        End Set
        Get
            Return mstr_OriginalName
        End Get
    End Property
    <WC_DataStructure(True)>
    Public Property ReplacementName As String
        Set(ByVal value As String)
            ' OriginalName and ReplacementName are independent: setting one never changes or
            ' clears the other.
            mstr_ReplacementName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ReplacementName"))
        End Set
        Get
            Return mstr_ReplacementName
        End Get
    End Property
    <WC_DataStructure(True)>
    Public Property Hide As Boolean
        Set(ByVal value As Boolean)
            mbol_Hide = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Hide"))
        End Set
        Get
            Return mbol_Hide
        End Get
    End Property
    <WC_DataStructure(True)>
    Public Property TableName As String
        Set(ByVal value As String)
            mstr_TableName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("TableName"))
        End Set
        Get
            Return mstr_TableName
        End Get
    End Property
    <WC_DataStructure(True)>
    Public Property ColumnName As String
        Set(ByVal value As String)
            mstr_ColumnName = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ColumnName"))
        End Set
        Get
            Return mstr_ColumnName
        End Get
    End Property
    <WC_DataStructure(True)>
    Public Property VerticalTypeId As Integer
        Set(ByVal value As Integer)
            mstr_VerticalTypeId = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("VerticalTypeId"))
        End Set
        Get
            Return mstr_VerticalTypeId
        End Get
    End Property

End Class
