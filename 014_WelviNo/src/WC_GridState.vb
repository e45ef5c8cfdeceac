' Stores the saved layout of one field in a grid. It names the user, form, grid and field the
' layout belongs to, and holds that field's visible position, height, width and sort settings.
' Every property is tagged with WC_DataStructure(True). Each setter raises change notification
' through the base class by passing a PropertyChangedEventArgs built from the property's name.
' Since each instance carries a single FieldName, one object holds the settings of one field.
Imports System.ComponentModel
Public Class WC_GridState
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' Every field starts at 0, empty or False, so a new instance refers to no user, form or grid
    ''' until those properties are assigned.
    ''' </summary>
    Private mint_ID As Integer = 0
    <WC_DataStructure(True)>
    Public Property ID As Integer
        Get
            Return mint_ID
        End Get
        Set(value As Integer)
            mint_ID = value
            ' The name string is typed by hand and must match the property's own name, or
            ' listeners will be told a different property changed.
            OnPropertyChanged(New PropertyChangedEventArgs("ID"))
        End Set
    End Property

    ''' <summary>
    ''' Together with FormName, GridName and FieldName, this names whose layout and which field the
    ''' stored values belong to.
    ''' </summary>
    Private mint_UserNum As Integer = 0
    <WC_DataStructure(True)>
    Public Property UserNum As Integer
        Get
            Return mint_UserNum
        End Get
        Set(value As Integer)
            mint_UserNum = value
            OnPropertyChanged(New PropertyChangedEventArgs("UserNum"))
        End Set
    End Property

    Private mstr_FormName As String = ""
    <WC_DataStructure(True)>
    Public Property FormName As String
        Get
            Return mstr_FormName
        End Get
        Set(value As String)
            mstr_FormName = value
            OnPropertyChanged(New PropertyChangedEventArgs("FormName"))
        End Set
    End Property

    Private mstr_GridName As String = ""
    <WC_DataStructure(True)>
    Public Property GridName As String
        Get
            Return mstr_GridName
        End Get
        Set(value As String)
            mstr_GridName = value
            OnPropertyChanged(New PropertyChangedEventArgs("GridName"))
        End Set
    End Property

    Private mstr_FieldName As String = ""
    <WC_DataStructure(True)>
    Public Property FieldName As String
        Get
            Return mstr_FieldName
        End Get
        Set(value As String)
            mstr_FieldName = value
            OnPropertyChanged(New PropertyChangedEventArgs("FieldName"))
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 0, the same value as a real first position, so an unset index cannot be told
    ''' apart from position zero.
    ''' </summary>
    Private mint_VisibleIndex As Integer = 0
    <WC_DataStructure(True)>
    Public Property VisibleIndex As Integer
        Get
            Return mint_VisibleIndex
        End Get
        Set(value As Integer)
            mint_VisibleIndex = value
            OnPropertyChanged(New PropertyChangedEventArgs("VisibleIndex"))
        End Set
    End Property

    ''' <summary>
    ''' Height and Width are plain integers with no range check here; their units are whatever the
    ''' code that stores them uses.
    ''' </summary>
    Private mint_Height As Integer = 0
    <WC_DataStructure(True)>
    Public Property Height As Integer
        Get
            Return mint_Height
        End Get
        Set(value As Integer)
            mint_Height = value
            OnPropertyChanged(New PropertyChangedEventArgs("Height"))
        End Set
    End Property

    Private mint_Width As Integer = 0
    <WC_DataStructure(True)>
    Public Property Width As Integer
        Get
            Return mint_Width
        End Get
        Set(value As Integer)
            mint_Width = value
            OnPropertyChanged(New PropertyChangedEventArgs("Width"))
        End Set
    End Property

    ''' <summary>
    ''' A flag marking this field as sorted, kept separate from SortDirection so a direction can be
    ''' stored even when the flag is off.
    ''' </summary>
    Private mbol_SortColumn As Boolean = False
    <WC_DataStructure(True)>
    Public Property SortColumn As Boolean
        Get
            Return mbol_SortColumn
        End Get
        Set(value As Boolean)
            mbol_SortColumn = value
            OnPropertyChanged(New PropertyChangedEventArgs("SortColumn"))
        End Set
    End Property

    ''' <summary>
    ''' A bare integer with no enum. The code that reads and writes it decides what each value
    ''' means; 0 is the default.
    ''' </summary>
    Private mint_SortDirection As Integer = 0
    <WC_DataStructure(True)>
    Public Property SortDirection As Integer
        Get
            Return mint_SortDirection
        End Get
        Set(value As Integer)
            mint_SortDirection = value
            OnPropertyChanged(New PropertyChangedEventArgs("SortDirection"))
        End Set
    End Property

End Class
