' Holds one BudgetType row and writes it to the BudgetType table through IG_Data, using the same
' pattern as IG_Budget: quoted string fields spliced into SQL text, with one IG_Data per call that
' is disposed after its single statement. Callers set the properties and then call the insert,
' update or delete method. Unlike IG_Budget, the insert does not write back an ID, so Update and
' Delete act on whatever BudgetTypeID the caller set.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.SqlClient


Public Class IG_BudgetType

#Region "Private Declarations"

    Private mint_BudgetTypeID As Integer = 0
    ''' <summary>
    ''' Defaults to an empty SQL string literal, so an unset column inserts as an empty string.
    ''' </summary>
    Private mstr_BudgetType As String = "''"
    Private mstr_Descr As String = "''"
    Private mstr_DateCreated As String = "''"
    Private mstr_DateChanged As String = "''"
    Private mstr_ChangedBy As String = "''"

#End Region

#Region "Public Accessors"

    Public Property BudgetTypeID() As Integer

        Get

            Return mint_BudgetTypeID

        End Get

        Set(ByVal Value As Integer)

            mint_BudgetTypeID = Value

        End Set

    End Property

    Public Property BudgetType() As String

        Get

            Return mstr_BudgetType

        End Get

        Set(ByVal Value As String)

            ' Stores the value quoted with embedded quotes doubled; the getter returns that quoted
            ' form.
            mstr_BudgetType = "'" & Replace(Value, "'", "''") & "'"

        End Set

    End Property

    Public Property Descr() As String

        Get

            Return mstr_Descr

        End Get

        Set(ByVal Value As String)

            mstr_Descr = "'" & Replace(Value, "'", "''") & "'"

        End Set

    End Property

    Public Property DateCreated() As String

        Get

            Return mstr_DateCreated

        End Get

        Set(ByVal Value As String)

            mstr_DateCreated = "'" & Replace(Value, "'", "''") & "'"

        End Set

    End Property

    Public Property DateChanged() As String

        Get

            Return mstr_DateChanged

        End Get

        Set(ByVal Value As String)

            mstr_DateChanged = "'" & Replace(Value, "'", "''") & "'"

        End Set

    End Property

    Public Property ChangedBy() As String

        Get

            Return mstr_ChangedBy

        End Get

        Set(ByVal Value As String)

            mstr_ChangedBy = "'" & Replace(Value, "'", "''") & "'"

        End Set

    End Property

#End Region

#Region "Public Functions"

    Public Sub New()

        ' Switches the current thread to en-US, which stays in effect for other code on that
        ' thread.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

    End Sub

    Public Function InsertBudgetType() As String

        Try

            Dim lobj_Data As New IG_Data("")

            ' The value returned by ExecuteInsertCommand is discarded, so BudgetTypeID stays 0
            ' unless the caller sets it before updating or deleting.
            lobj_Data.ExecuteInsertCommand("Insert Into BudgetType(BudgetType, Descr, DateCreated, DateChanged, ChangedBy)VALUES(" & mstr_BudgetType & ", " & mstr_Descr & ", " & mstr_DateCreated & ", " & mstr_DateChanged & ", " & mstr_ChangedBy & ")", Nothing, Nothing)

            lobj_Data.Dispose()

            Return "Budget Type Saved"

        Catch ex As Exception

            Throw ex

        End Try

    End Function

    Public Function UpdateBudgetType() As String

        Try

            Dim lobj_Data As New IG_Data("")

            ' DateCreated is left out, so the stored creation date survives updates.
            lobj_Data.ExecuteUpdateCommand("Update BudgetType Set" & " BudgetType = " & mstr_BudgetType & ", Descr = " & mstr_Descr & ", DateChanged = " & mstr_DateChanged & ", ChangedBy = " & mstr_ChangedBy & " Where BudgetTypeID = " & mint_BudgetTypeID.ToString, Nothing, Nothing)

            lobj_Data.Dispose()

            Return "Budget Type Saved"

        Catch ex As Exception

            Throw ex

        End Try

    End Function

    Public Function DeleteBudgetType() As String

        Try

            Dim lobj_Data As New IG_Data("")

            ' Removes only the row whose BudgetTypeID matches the field; other properties are
            ' ignored.
            lobj_Data.ExecuteUpdateCommand("Delete From BudgetType Where BudgetTypeID = " & mint_BudgetTypeID.ToString, Nothing, Nothing)

            lobj_Data.Dispose()

            Return "Budget Type Deleted"

        Catch ex As Exception

            ' Rethrows so that the success message is returned only when the statement completed.
            Throw ex

        End Try

    End Function

#End Region

End Class
