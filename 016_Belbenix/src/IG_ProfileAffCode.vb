' Links an affiliation code to a profile through the AffPro table and removes that link, along
' with its side effects: a matching entity relation, audit records, committee membership, and
' related affiliation codes. Related codes are added or removed by calling the same method
' recursively on a second instance. InsertAffCode and DeleteAffCode can run on their own
' connection or inside a caller's SqlTransaction; when a transaction is given, it and its
' connection are handed to the helpers that accept them.
' UpdateAffCodesFromProfileWebChangeRequests drives both methods to replace a profile's publicly
' displayed codes with those stored for a change request.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Globalization
Imports System.Configuration
Public Class IG_ProfileAffCode
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Opened here only when no transaction is passed; with a transaction, the command is pointed
    ''' at the caller's connection instead.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        Dim appSettings As AppSettingsReader = New AppSettingsReader

        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection

        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1

        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
    End Sub

#End Region

#Region " Property Procedures "

    Private m_ProfileID As Integer
    Public Property ProfileID() As Integer
        Get
            Return m_ProfileID
        End Get
        Set(ByVal Value As Integer)
            m_ProfileID = Value
        End Set
    End Property

    ''' <summary>
    ''' Held as a quoted SQL literal, so BOARD is stored as 'BOARD'. The error messages and delete
    ''' guards strip the quotes again with Replace before showing or comparing the code.
    ''' </summary>
    Private m_AffCode As String = "''"
    Public Property AffCode() As String
        Get
            Return m_AffCode
        End Get
        Set(ByVal Value As String)
            m_AffCode = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' When True, InsertAffCode skips the committee-code check and DeleteAffCode skips the
    ''' committee prompt and member inactivation.
    ''' </summary>
    Private mbol_ActionFromCommitteeArea As Boolean = False
    Public Property ActionFromCommitteeArea() As Boolean
        Get
            Return mbol_ActionFromCommitteeArea
        End Get
        Set(value As Boolean)
            mbol_ActionFromCommitteeArea = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Order of work: committee check, entity relation, the AffPro delete-and-insert, audit of the
    ''' new row, then a recursive insert of every related affiliation code for the same profile. The
    ''' optional transaction and its connection must be passed together, because the command is
    ''' moved onto that connection.
    ''' </summary>
    Public Sub InsertAffCode(Optional ByVal TransactionObject As SqlTransaction = Nothing, Optional ByVal TransactionConnection As SqlConnection = Nothing)
        Dim objIGData As IG_Data
        Dim strSQL As String
        Dim strSQL1 As String

        Dim iEntityID As Integer

        Dim objAudit As IG_Audit
        Dim lngAuditPK As Integer

        Dim objIGAffRelated As IG_AffiliationRelated
        Dim objRow As DataRow
        Dim objAddProfileAffCode As IG_ProfileAffCode

        Try
            objIGData = New IG_Data("")

            ' The delete and the insert are sent as one batch, so adding a code the profile
            ' already has replaces the existing row instead of adding a second one for the same
            ' pair.
            strSQL = " Delete From AffPro Where ProfileID = " & ProfileID.ToString & " AND AffCode = " & m_AffCode
            strSQL1 = " Insert Into AffPro(ProfileID, AffCode)" & _
                    "Values(" & ProfileID.ToString & ", " & m_AffCode & ")"
            SqlCommand1.CommandText = strSQL & strSQL1

            If mbol_ActionFromCommitteeArea = False Then
                ' A code used by any Committee row is refused here, before anything is written.
                ' The committee query runs without the caller's transaction.
                If CInt(objIGData.ExecuteScalarCommand("Select count(*) From Committee Where AffCode = " & m_AffCode, IG_Data.ExpectedType.NumberType, Nothing, Nothing)) > 0 Then
                    Throw New Exception("You cannot add the " & m_AffCode.Replace("'", "") & " Affiliation Code because it is a Committee Affiliation Code.  You must add Committee Members through the Committee Module.")
                End If
            End If

            iEntityID = 0
            ' Finds the entity tied to this affiliation code; only a positive ID creates an entity
            ' relation. The relation gets the current user and the current time, formatted under
            ' the en-US culture set at construction.
            iEntityID = CInt(objIGData.ExecuteScalarCommand("Select EntityID From Affiliation Inner Join Entity on Affiliation.AffCode = Entity.AffCode Where Affiliation.AffCode = " & m_AffCode, IG_Data.ExpectedType.NumberType, Nothing, Nothing))

            If iEntityID > 0 Then
                Dim objEntityRelation As IG_EntityRelation
                objEntityRelation = New IG_EntityRelation
                objEntityRelation.ChangedBy = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                objEntityRelation.DateChanged = Date.Now.ToString
                objEntityRelation.DateCreated = Date.Now.ToString
                objEntityRelation.EntityID = iEntityID
                objEntityRelation.ProfileID = m_ProfileID
                If TransactionObject IsNot Nothing Then
                    objEntityRelation.InsertEntityRelation(TransactionObject, TransactionConnection)
                Else
                    objEntityRelation.InsertEntityRelation(Nothing, Nothing)
                End If
            End If

            ' With a transaction, the command joins it on the caller's connection, which the
            ' caller must already have opened; otherwise this instance opens its own connection.
            If TransactionObject IsNot Nothing Then
                SqlCommand1.Transaction = TransactionObject
                SqlCommand1.Connection = TransactionConnection
            Else
                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
                SqlConnection1.Open()
            End If
            SqlCommand1.ExecuteNonQuery()

            ' Runs on the same connection right after the batch, so it reads the identity value
            ' generated by the insert. That value is used as the AffProID key for the audit
            ' records.
            SqlCommand1.CommandText = "Select @@Identity"
            lngAuditPK = CInt(SqlCommand1.ExecuteScalar())

            objAudit = New IG_Audit
            ' Audit rows are written only when AuditAffiliation returns True, and they join the
            ' transaction when one was given.
            If objAudit.AuditAffiliation() Then
                If TransactionObject IsNot Nothing Then
                    objAudit.CreateAuditRecordsForInsert("AffProID", lngAuditPK, "AffPro", BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserNum, "", True, TransactionConnection, TransactionObject)
                Else
                    objAudit.CreateAuditRecordsForInsert("AffProID", lngAuditPK, "AffPro", BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserNum, "", False, Nothing, Nothing)
                End If
            End If

            objIGAffRelated = New IG_AffiliationRelated
            objAddProfileAffCode = New IG_ProfileAffCode
            ' One helper instance is reused for every related code. Its ActionFromCommitteeArea
            ' starts False, so related codes always get the committee check even when this
            ' instance skips it. Each nested call runs its own related codes in turn.
            For Each objRow In objIGAffRelated.GetRelatedAffiliations(m_AffCode).Rows
                Try
                    objAddProfileAffCode.AffCode = objRow.Item("AffCode").ToString
                    objAddProfileAffCode.ProfileID = m_ProfileID
                    If TransactionObject IsNot Nothing Then
                        objAddProfileAffCode.InsertAffCode(TransactionObject, TransactionConnection)
                    Else
                        objAddProfileAffCode.InsertAffCode(Nothing, Nothing)
                    End If
                Catch exInner As Exception
                    ' A failure in any nested insert aborts the loop, with its message prefixed.
                    ' Rows already written stay unless the caller rolls back its transaction.
                    Throw New Exception("Error trying to insert related affiliation codes:  " & exInner.Message)
                End Try
            Next
            objAddProfileAffCode = Nothing

        Catch ex As Exception
            Throw ex
        Finally
            ' Closes only this instance's connection. In the transaction path the command ran on
            ' the caller's connection, which stays open for the caller.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Refuses the protected codes, then handles committee membership, audits the row, recursively
    ''' removes related codes, deletes this profile's AffPro row for the code, and finally removes
    ''' the matching entity relation.
    ''' </summary>
    Public Sub DeleteAffCode(Optional ByVal TransactionObject As SqlTransaction = Nothing, Optional ByVal TransactionConnection As SqlConnection = Nothing)
        Dim strSQL As String
        Dim iEntityID As Integer
        Dim objIGData As IG_Data

        Dim objAudit As IG_Audit

        Dim objIGAffRelated As IG_AffiliationRelated
        Dim objRow As DataRow
        Dim objRemoveProfileAffCode As IG_ProfileAffCode

        Try
            objIGData = New IG_Data("")

            ' Comparisons use the unquoted, trimmed, upper-cased code. For example, " member " is
            ' stored as "' member '", becomes "MEMBER", and is refused.
            If Replace(m_AffCode, "'", "").ToUpper.Trim = "ALL" Then
                Throw New Exception("You cannot delete the ALL affiliation code")
            End If
            If Replace(m_AffCode, "'", "").ToUpper.Trim = "MEMBER" Then
                Throw New Exception("You cannot delete the MEMBER affiliation code")
            End If

            If Replace(m_AffCode, "'", "").ToUpper.Trim.StartsWith("AFFINITY_") Then
                Throw New Exception("You cannot delete any Affinity affiliation codes")
            End If

            ' The connection is prepared before the committee check, because the audit lookup
            ' below runs on this command.
            If TransactionObject IsNot Nothing Then
                SqlCommand1.Transaction = TransactionObject
                SqlCommand1.Connection = TransactionConnection
            Else
                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
                SqlConnection1.Open()
            End If

            If mbol_ActionFromCommitteeArea = False Then
                Dim iRemove As Integer = 0
                If TransactionObject IsNot Nothing Then
                    iRemove = CInt(objIGData.ExecuteScalarCommand("Select count(*) From Committee Where AffCode = " & m_AffCode, IG_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject))
                Else
                    iRemove = CInt(objIGData.ExecuteScalarCommand("Select count(*) From Committee Where AffCode = " & m_AffCode, IG_Data.ExpectedType.NumberType, Nothing, Nothing))
                End If

                If iRemove > 0 Then
                    Dim dlgResult As New DialogResult
                    ' Shows a modal Yes/No box, so this method waits for the user even when called
                    ' inside a transaction.
                    dlgResult = MessageBox.Show("This is a Committee Affiliation Code.  Removing this will inactivate the Profile from the Committee.  Are you sure you want to proceed?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                    If dlgResult = DialogResult.Yes Then
                        Dim objComm As IG_CommitteeMember
                        Dim iCommID As Integer

                        objComm = New IG_CommitteeMember
                        ' The member is looked up by profile and unquoted code. If no positive ID
                        ' comes back, nothing is inactivated and the deletion still continues.
                        iCommID = objComm.GetCommitteeMemberID(m_ProfileID, m_AffCode.Replace("'", ""))
                        If iCommID > 0 Then
                            objComm.CommitteeMemberID = iCommID
                            objComm.DateChanged = Date.Now.ToString
                            objComm.ChangedBy = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                            objComm.Active = 0
                            objComm.DateInactive = Date.Today.ToShortDateString
                            If TransactionObject IsNot Nothing Then
                                objComm.SetCommitteeMemberAsInactive(TransactionObject, TransactionConnection)
                            Else
                                objComm.SetCommitteeMemberAsInactive(Nothing, Nothing)
                            End If
                        End If
                    Else
                        ' Choosing No aborts before any row is deleted.
                        Throw New Exception("You cannot delete the " & m_AffCode.Replace("'", "") & " Affiliation Code because it is a Committee Affiliation Code.  You must either remove Committee Members through the Committee Module, or allow the system to inactive the Committee Member.")
                    End If
                End If
            End If

            objAudit = New IG_Audit
            If objAudit.AuditAffiliation() Then
                Dim iAuditPK As Integer = 0
                ' The key is read before the row is deleted, because the audit needs the existing
                ' row. TOP 1 picks a single key if the pair has several rows.
                SqlCommand1.CommandText = "Select top 1 AffProID From AffPro Where ProfileID = " & ProfileID.ToString & " AND AffCode = " & m_AffCode
                iAuditPK = CInt(SqlCommand1.ExecuteScalar())
                If TransactionObject IsNot Nothing Then
                    objAudit.CreateAuditRecordsForDelete("AffProID", iAuditPK, "AffPro", BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserNum, "", False, TransactionConnection, TransactionObject)
                Else
                    objAudit.CreateAuditRecordsForDelete("AffProID", iAuditPK, "AffPro", BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserNum, "", False, Nothing, Nothing)
                End If
            End If

            objIGAffRelated = New IG_AffiliationRelated
            objRemoveProfileAffCode = New IG_ProfileAffCode
            ' Related codes are removed before this code's own row. A related code that hits a
            ' guard, such as MEMBER, throws inside the nested call and is rewrapped below, which
            ' stops the whole deletion.
            For Each objRow In objIGAffRelated.GetRelatedAffiliations(m_AffCode).Rows
                Try
                    objRemoveProfileAffCode.AffCode = objRow.Item("AffCode").ToString
                    objRemoveProfileAffCode.ProfileID = m_ProfileID
                    If TransactionObject IsNot Nothing Then
                        objRemoveProfileAffCode.DeleteAffCode(TransactionObject, TransactionConnection)
                    Else
                        objRemoveProfileAffCode.DeleteAffCode(Nothing, Nothing)
                    End If
                Catch exInner As Exception
                    Throw New Exception("Error trying to delete related affiliation codes:  " & exInner.Message)
                End Try
            Next

            ' Removes every AffPro row for this profile and code pair.
            strSQL = "Delete From AffPro Where ProfileID = " & ProfileID.ToString & " AND AffCode = " & m_AffCode
            SqlCommand1.CommandText = strSQL
            SqlCommand1.ExecuteNonQuery()
            objRemoveProfileAffCode = Nothing

            iEntityID = 0
            ' The entity lookup and relation removal happen after the AffPro delete and use the
            ' caller's transaction when one was given.
            If TransactionObject IsNot Nothing Then
                iEntityID = CInt(objIGData.ExecuteScalarCommand("Select EntityID From Affiliation Inner Join Entity on Affiliation.AffCode = Entity.AffCode Where Affiliation.AffCode = " & m_AffCode, IG_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject))
            Else
                iEntityID = CInt(objIGData.ExecuteScalarCommand("Select EntityID From Affiliation Inner Join Entity on Affiliation.AffCode = Entity.AffCode Where Affiliation.AffCode = " & m_AffCode, IG_Data.ExpectedType.NumberType, Nothing, Nothing))
            End If

            If iEntityID > 0 Then
                Dim objEntityRelation As IG_EntityRelation
                objEntityRelation = New IG_EntityRelation
                If TransactionObject IsNot Nothing Then
                    objEntityRelation.DeleteEntityRelation(m_ProfileID, iEntityID, TransactionObject, TransactionConnection)
                Else
                    objEntityRelation.DeleteEntityRelation(m_ProfileID, iEntityID, Nothing, Nothing)
                End If
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' Closes the connection only when this instance opened it; the caller's transaction
            ' connection is left open.
            If TransactionObject Is Nothing Then SqlConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes each publicly displayed code the profile has, then inserts every code stored in
    ''' ProfileAffCodeHt for the given ProfileHTID. It uses this instance for both steps and no
    ''' transaction, so each change commits as it goes.
    ''' </summary>
    Public Sub UpdateAffCodesFromProfileWebChangeRequests(ByVal iProfileID As Integer, ByVal iProfileHTID As Integer)
        Try
            Dim objIGData As IG_Data
            objIGData = New IG_Data("")

            Dim strAffCode As String
            Dim lstAffCodes, lstNewAffCodes As ArrayList
            lstAffCodes = New ArrayList
            lstNewAffCodes = New ArrayList

            ' Keeps only codes whose Affiliation row has PublicDisplay set to 1. ISNULL treats a
            ' missing affiliation or a null flag as 0, so those codes are left on the profile.
            objIGData.OpenDataReader("Select AffCode from AffPro Where ProfileID = " & iProfileID.ToString & " and ISNULL((Select TOP 1 PublicDisplay From Affiliation Where AffPro.AffCode =Affiliation.AffCode), 0) = 1")
            ' Codes are collected into a list and the reader is closed before any delete, so the
            ' reader is not open while DeleteAffCode runs its own commands.
            While objIGData.DataReader.Read
                lstAffCodes.Add(objIGData.DataReader.GetString(0))
            End While
            objIGData.CloseDataReader()
            For Each strAffCode In lstAffCodes
                ' This overwrites the instance's own AffCode and ProfileID, so afterwards they
                ' hold the last code processed. The current ActionFromCommitteeArea value applies
                ' to every call. A guard or a declined committee prompt throws and stops the loop,
                ' and the earlier deletes stay committed.
                Me.AffCode = strAffCode
                Me.ProfileID = iProfileID
                Me.DeleteAffCode(Nothing, Nothing)
            Next strAffCode

            ' The requested codes come from the change-request table. Each insert replaces any
            ' existing row for the same pair and adds that code's related codes.
            objIGData.OpenDataReader("Select AffCode From ProfileAffCodeHt Where ProfileHTID = " & iProfileHTID.ToString)
            While objIGData.DataReader.Read
                lstNewAffCodes.Add(objIGData.DataReader.GetString(0))
            End While
            objIGData.CloseDataReader()
            For Each strAffCode In lstNewAffCodes
                Me.AffCode = strAffCode
                Me.ProfileID = iProfileID
                Me.InsertAffCode(Nothing, Nothing)
            Next strAffCode

            objIGData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
