' Searches the WPF visual tree downward for a descendant of a given type, optionally matched by
' name, and walks upward for an ancestor of a given type. The downward searches are depth-first,
' stop at the first hit, and recurse into a child only when that child is not of the wanted type.
' The upward search relies on GetParentObject, which prefers logical parents and falls back to the
' visual parent.
Imports System.Windows
Imports System.Windows.Media

Public Class WC_WPFVisualTreeHelper


    ''' <summary>
    ''' Returns the first descendant of type T, in depth-first order, whose Name equals childName
    ''' ignoring case and surrounding spaces. With an empty or Nothing childName, the first T found
    ''' is returned. Nothing is returned when parent is Nothing or no match exists.
    ''' </summary>
    Public Shared Function FindChild(Of T As DependencyObject)(ByVal parent As DependencyObject, ByVal childName As String) As T

        If parent Is Nothing Then Return Nothing

        Dim foundChild As T = Nothing

        Dim num As Integer = VisualTreeHelper.GetChildrenCount(parent) - 1
        For i As Integer = 0 To num
            Dim child As DependencyObject = VisualTreeHelper.GetChild(parent, i)
            ' A child that is not a T is searched recursively. The loop ends as soon as that
            ' subtree yields a result; otherwise it moves on to the next sibling.
            If TypeOf child Is T = False Then
                foundChild = FindChild(Of T)(child, childName)
                If foundChild Is Nothing = False Then
                    Exit For
                End If
            Else
                If String.IsNullOrEmpty(childName) = False Then
                    Dim frameworkElement As FrameworkElement = TryCast(child, FrameworkElement)
                    ' A T that is not a FrameworkElement, or whose name differs, is skipped
                    ' without searching its own descendants. A match nested inside another T is
                    ' therefore not reached. For example, childName " OkButton" matches a Button
                    ' named "okbutton".
                    If frameworkElement Is Nothing = False AndAlso frameworkElement.Name.ToLower.Trim = childName.ToLower.Trim Then
                        foundChild = DirectCast(child, T)
                        Exit For
                    Else
                        Continue For
                    End If
                End If
                ' Reached only when no name filter is given, so the first T found wins.
                foundChild = DirectCast(child, T)
                Exit For
            End If
        Next
        Return foundChild

    End Function

    ''' <summary>
    ''' Same walk as FindChild, but names match by prefix after both sides are lowered and trimmed.
    ''' For example, the prefix "txt" matches "TxtCity".
    ''' </summary>
    Public Shared Function FindChildStartsWith(Of T As DependencyObject)(ByVal parent As DependencyObject, ByVal childNameStartsWith As String) As T

        If parent Is Nothing Then Return Nothing

        Dim foundChild As T = Nothing

        Dim num As Integer = VisualTreeHelper.GetChildrenCount(parent) - 1
        For i As Integer = 0 To num
            Dim child As DependencyObject = VisualTreeHelper.GetChild(parent, i)
            If TypeOf child Is T = False Then
                foundChild = FindChildStartsWith(Of T)(child, childNameStartsWith)
                If foundChild Is Nothing = False Then
                    Exit For
                End If
            Else
                If String.IsNullOrEmpty(childNameStartsWith) = False Then
                    Dim frameworkElement As FrameworkElement = TryCast(child, FrameworkElement)
                    ' A prefix made only of spaces trims to empty, so it matches the first
                    ' FrameworkElement of type T.
                    If frameworkElement Is Nothing = False AndAlso frameworkElement.Name.ToLower.Trim.StartsWith(childNameStartsWith.ToLower.Trim) Then
                        foundChild = DirectCast(child, T)
                        Exit For
                    Else
                        Continue For
                    End If
                End If
                foundChild = DirectCast(child, T)
                Exit For
            End If
        Next
        Return foundChild

    End Function

    ''' <summary>
    ''' Unnamed variant of FindChild: returns the first T in depth-first order, or Nothing.
    ''' </summary>
    Public Shared Function TryFindChild(Of T As DependencyObject)(ByVal parent As DependencyObject) As T

        If parent Is Nothing Then Return Nothing

        Dim foundChild As T = Nothing

        Dim num As Integer = VisualTreeHelper.GetChildrenCount(parent) - 1
        For i As Integer = 0 To num
            Dim child As DependencyObject = VisualTreeHelper.GetChild(parent, i)
            If TypeOf child Is T = False Then
                foundChild = TryFindChild(Of T)(child)
                If foundChild Is Nothing = False Then
                    Exit For
                End If
            Else
                foundChild = DirectCast(child, T)
                Exit For
            End If
        Next
        Return foundChild

    End Function

    ''' <summary>
    ''' Walks upward one parent at a time through GetParentObject and returns the nearest ancestor
    ''' assignable to T. The starting element itself is not tested. Nothing is returned once the
    ''' parent chain ends.
    ''' </summary>
    Public Shared Function TryFindParent(Of T As DependencyObject)(ByVal child As DependencyObject) As T

        Dim parentObject As DependencyObject = GetParentObject(child)

        If parentObject Is Nothing = True Then Return Nothing
        Dim typeProblem As T = TryCast(parentObject, T)
        If typeProblem Is Nothing = False Then
            Return typeProblem
        Else
            Return TryFindParent(Of T)(parentObject)
        End If

    End Function

    ''' <summary>
    ''' Prefers the logical parent and uses the visual parent only as a fallback, so the upward
    ''' chain can cross between the logical and visual trees.
    ''' </summary>
    Public Shared Function GetParentObject(child As DependencyObject) As DependencyObject
        ' if the child is nothing then it cant have a parent so return nothing
        If child Is Nothing Then
            Return Nothing
        End If

        ' Fetch the content element
        Dim contentElement As ContentElement = TryCast(child, ContentElement)
        If contentElement Is Nothing = False Then
            ' Content elements return from this branch even when no parent is found, because
            ' VisualTreeHelper.GetParent accepts only Visual or Visual3D objects. If
            ' ContentOperations has no parent recorded, the logical Parent of a
            ' FrameworkContentElement is tried.
            Dim parent As DependencyObject = ContentOperations.GetParent(contentElement)
            If parent Is Nothing = False Then
                Return parent
            Else
                Dim fce As FrameworkContentElement = TryCast(contentElement, FrameworkContentElement)
                Return If(fce Is Nothing, Nothing, fce.Parent)
            End If
        End If

        ' if its not a content element, handle it a framework element
        Dim frameworkElement As FrameworkElement = TryCast(child, FrameworkElement)
        If frameworkElement Is Nothing = False Then
            ' A FrameworkElement with a logical parent returns it. One without, such as an element
            ' inside a control template, falls through to the visual parent.
            Dim parent As DependencyObject = frameworkElement.Parent
            If parent Is Nothing = False Then
                Return parent
            End If
        End If

        ' fallback search into visualtree
        Return VisualTreeHelper.GetParent(child)
    End Function

End Class
