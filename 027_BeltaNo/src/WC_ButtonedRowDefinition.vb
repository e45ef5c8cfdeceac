Imports System.Windows
Imports System.Windows.Controls

''' <summary>
''' A grid that lays out a details area and rows of buttons: each child WC_ButtonedRowDefinition
''' with a ButtonRow goes to grid row DetailsFirstButtonRowIndex + ButtonRow, the others to
''' DetailsPresenterRowIndex. Rows between them are empty and take no height.
''' </summary>
Public Class WC_ButtonedRowDefinitionCollection
    Inherits Grid

    Private mint_DetailsPresenterRowIndex As Integer = 0
    Private mint_DetailsFirstButtonRowIndex As Integer = 1

    Public Property DetailsPresenterRowIndex As Integer
        Get
            Return mint_DetailsPresenterRowIndex
        End Get
        Set(value As Integer)
            mint_DetailsPresenterRowIndex = value
        End Set
    End Property

    Public Property DetailsFirstButtonRowIndex As Integer
        Get
            Return mint_DetailsFirstButtonRowIndex
        End Get
        Set(value As Integer)
            mint_DetailsFirstButtonRowIndex = value
        End Set
    End Property

    Protected Overrides Sub OnInitialized(e As EventArgs)
        MyBase.OnInitialized(e)

        Dim lobj_Heights As New Dictionary(Of Integer, GridLength)
        For Each lobj_Row As WC_ButtonedRowDefinition In Children.OfType(Of WC_ButtonedRowDefinition)()
            Dim lint_Row As Integer = If(lobj_Row.ButtonRow >= 0, DetailsFirstButtonRowIndex + lobj_Row.ButtonRow, DetailsPresenterRowIndex)
            SetRow(lobj_Row, lint_Row)
            lobj_Heights(lint_Row) = lobj_Row.ButtonedRowHeight
        Next

        RowDefinitions.Clear()
        If lobj_Heights.Count = 0 Then Exit Sub
        For lint_Index As Integer = 0 To lobj_Heights.Keys.Max()
            Dim lobj_Height As GridLength = GridLength.Auto
            If lobj_Heights.ContainsKey(lint_Index) Then lobj_Height = lobj_Heights(lint_Index)
            RowDefinitions.Add(New RowDefinition With {.Height = lobj_Height})
        Next
    End Sub

End Class

''' <summary>
''' One row of a WC_ButtonedRowDefinitionCollection: the details area, or with ButtonRow set
''' (0 or more) a row of buttons.
''' </summary>
Public Class WC_ButtonedRowDefinition
    Inherits ContentControl

    Private mobj_ButtonedRowHeight As GridLength = GridLength.Auto
    Private mint_ButtonRow As Integer = -1

    Public Property ButtonedRowHeight As GridLength
        Get
            Return mobj_ButtonedRowHeight
        End Get
        Set(value As GridLength)
            mobj_ButtonedRowHeight = value
        End Set
    End Property

    Public Property ButtonRow As Integer
        Get
            Return mint_ButtonRow
        End Get
        Set(value As Integer)
            mint_ButtonRow = value
        End Set
    End Property

End Class
