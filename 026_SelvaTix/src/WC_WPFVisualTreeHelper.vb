Imports System.Windows
Imports System.Windows.Media
Imports System.Windows.Controls


Public Class WC_WPFVisualTreeHelper

    Public Shared Function FindChild(Of T As DependencyObject)(ByVal parent As DependencyObject, ByVal childName As String) As T
        If parent Is Nothing Then Return Nothing

        Dim foundChild As T = Nothing

        Dim childrenCount As Integer = VisualTreeHelper.GetChildrenCount(parent)

        For i As Integer = 0 To childrenCount - 1
            Dim child As DependencyObject = VisualTreeHelper.GetChild(parent, i)

            If TypeOf child Is T Then
                If Not String.IsNullOrEmpty(childName) Then
                    Dim element As FrameworkElement = TryCast(child, FrameworkElement)
                    If element IsNot Nothing AndAlso element.Name.ToLower().Trim() = childName.ToLower().Trim() Then
                        foundChild = DirectCast(child, T)
                        Exit For
                    End If
                Else
                    foundChild = DirectCast(child, T)
                    Exit For
                End If
            Else
                foundChild = FindChild(Of T)(child, childName)
                If foundChild IsNot Nothing Then Exit For
            End If
        Next

        Return foundChild
    End Function

    Public Shared Function FindChildStartsWith(Of T As DependencyObject)(ByVal parent As DependencyObject, ByVal childNameStartsWith As String) As T
        If parent Is Nothing Then Return Nothing

        Dim foundChild As T = Nothing

        Dim childrenCount As Integer = VisualTreeHelper.GetChildrenCount(parent)

        For i As Integer = 0 To childrenCount - 1
            Dim child As DependencyObject = VisualTreeHelper.GetChild(parent, i)

            If TypeOf child Is T Then
                If Not String.IsNullOrEmpty(childNameStartsWith) Then
                    Dim element As FrameworkElement = TryCast(child, FrameworkElement)
                    If element IsNot Nothing AndAlso element.Name.ToLower().Trim().StartsWith(childNameStartsWith.ToLower().Trim()) Then
                        foundChild = DirectCast(child, T)
                        Exit For
                    End If
                Else
                    foundChild = DirectCast(child, T)
                    Exit For
                End If
            Else
                foundChild = FindChildStartsWith(Of T)(child, childNameStartsWith)
                If foundChild IsNot Nothing Then Exit For
            End If
        Next

        Return foundChild
    End Function

    Public Shared Function TryFindChild(Of T As DependencyObject)(ByVal parent As DependencyObject) As T
        If parent Is Nothing Then Return Nothing

        Dim foundChild As T = Nothing

        Dim childrenCount As Integer = VisualTreeHelper.GetChildrenCount(parent)

        For i As Integer = 0 To childrenCount - 1
            Dim child As DependencyObject = VisualTreeHelper.GetChild(parent, i)

            If TypeOf child Is T Then
                foundChild = DirectCast(child, T)
                Exit For
            Else
                foundChild = TryFindChild(Of T)(child)
                If foundChild IsNot Nothing Then Exit For
            End If
        Next

        Return foundChild
    End Function

    Public Shared Function TryFindParent(Of T As DependencyObject)(ByVal child As DependencyObject) As T
        Dim parent = GetParentObject(child)
        If parent Is Nothing Then Return Nothing

        'check if the parent matches the type we're looking for
        Dim parentT As T = TryCast(parent, T)
        If parentT IsNot Nothing Then
            Return parentT
        Else
            Return TryFindParent(Of T)(parent)
        End If
    End Function

    Public Shared Function GetParentObject(ByVal child As DependencyObject) As DependencyObject
        If child Is Nothing Then Return Nothing

        'handle content elements separately
        Dim contentElem As ContentElement = TryCast(child, ContentElement)
        If contentElem IsNot Nothing Then
            Dim parent As DependencyObject = ContentOperations.GetParent(contentElem)
            If parent IsNot Nothing Then Return parent

            Dim fce As FrameworkContentElement = TryCast(contentElem, FrameworkContentElement)
            Return If(fce IsNot Nothing, fce.Parent, Nothing)
        End If

        'also try searching for parent in framework elements (such as DockPanel, etc)
        Dim element As FrameworkElement = TryCast(child, FrameworkElement)
        If element IsNot Nothing Then
            Dim parent As DependencyObject = element.Parent
            If parent IsNot Nothing Then Return parent
        End If

        'if it's not a ContentElement/FrameworkElement, rely on VisualTreeHelper
        Return VisualTreeHelper.GetParent(child)
    End Function

End Class
