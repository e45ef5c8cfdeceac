' Writes event sign-ups to the database and offers a single-sign-up entry point for payment
' processing. Save sends every item in a list through one shared connection and transaction,
' choosing Insert, Update or Delete from each item's collection state. The single-sign-up function
' wraps its argument in a list and passes it on to the list-based version.
Imports WelviNo
Imports System.Data
Imports System.Data.SqlClient
Imports DralaTor
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.Drawing


Partial Public Class WC_EventSignUpManager
    Inherits WC_DataManagerBase


#Region " Methods "
    ''' <summary>
    ''' Every change runs on one connection and one transaction, so the batch commits or rolls back
    ''' as a whole.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_EventSignUp))
        Dim objData As New WC_Data

        objData.Connection.Open()
        Dim objTrans As SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            For Each objEventSignUp As WC_EventSignUp In objCollection
                ' An item with ID 0 is always treated as new, so even one marked Removed gets
                ' inserted.
                If objEventSignUp.EventSignUpID = 0 Then objEventSignUp.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                Select Case objEventSignUp.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Me.Insert(objEventSignUp, objData.Connection, objTrans)

                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Me.Update(objEventSignUp, objData.Connection, objTrans)

                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Me.Delete(objEventSignUp, objData.Connection, objTrans)
                End Select
            Next

            objTrans.Commit()

            ' States are reset only after a successful commit, so a failed save leaves them as
            ' they were for a retry.
            For Each objEventSignUp As WC_EventSignUp In objCollection
                objEventSignUp.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            WC_SQLTransaction.RollBackTransaction(objTrans, ex)
        Finally
            objData.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Optional arguments are forwarded unchanged.
    ''' </summary>
    Public Function AddEventSignUpAndAttendeesAndAcceptPayment(ByVal EventSignUp As WC_EventSignUp, ByVal Payment As WC_Payment, Optional ByVal PromoCodesAndDiscounts As List(Of WC_NameValue) = Nothing, Optional ForceMemberPricing As Boolean = False) As WC_BooleanWithMessage
        Dim EventSignUps As New List(Of WC_EventSignUp)
        EventSignUps.Add(EventSignUp)

        Return AddEventSignUpsAndAttendeesAndAcceptPayment(EventSignUps, Payment, PromoCodesAndDiscounts, ForceMemberPricing)
    End Function

#End Region

End Class
