' Holds one AffinityMemberType row and writes it with single-statement insert, update and delete
' calls through IG_Data. String properties keep quoted SQL literals, and the ID selects the row
' for update and delete.
Imports BelreNo

Public Class IG_AffinityMemberType

    Private mint_AffinityMemberTypeID As Integer = 0
    Public Property AffinityMemberTypeID() As Integer
        Get
            Return Me.mint_AffinityMemberTypeID
        End Get
        Set(ByVal value As Integer)
            Me.mint_AffinityMemberTypeID = value
        End Set
    End Property

    ''' <summary>
    ''' Setting Lead stores 'Lead', and the getter returns this quoted literal, ready to concatenate
    ''' into SQL.
    ''' </summary>
    Private mstr_AffinityMemberType As String = "''"
    Public Property AffinityMemberType() As String
        Get
            Return Me.mstr_AffinityMemberType
        End Get
        Set(ByVal value As String)
            Me.mstr_AffinityMemberType = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_Descr As String = "''"
    Public Property Descr() As String
        Get
            Return Me.mstr_Descr
        End Get
        Set(ByVal value As String)
            Me.mstr_Descr = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Switches the current thread's culture to en-US each time an instance is created.
    ''' </summary>
    Public Sub New()
        'Setup the formatting for numerals and dates. This will override any regional settings and use the universal format
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    ''' <summary>
    ''' The value returned by ExecuteInsertCommand is discarded, so AffinityMemberTypeID keeps its
    ''' prior value. Set it before updating or deleting the new row.
    ''' </summary>
    Public Sub InsertAffinityMemberType()
        Try

            Dim ADOBelbenix As New IG_Data("")
            ADOBelbenix.ExecuteInsertCommand("Insert Into AffinityMemberType(" & _
                                                                "AffinityMemberType, Descr)VALUES(" & _
                                                                Me.mstr_AffinityMemberType & ", " & Me.mstr_Descr & ")")
            ADOBelbenix.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites both text columns of the row whose AffinityMemberTypeID matches. With the default
    ''' 0, the WHERE clause targets ID 0.
    ''' </summary>
    Public Sub UpdateAffinityMemberType()
        Try

            Dim ADOBelbenix As New IG_Data("")

            ADOBelbenix.ExecuteUpdateCommand("Update AffinityMemberType " & _
                                                "Set AffinityMemberType = " & Me.mstr_AffinityMemberType & " , " & _
                                                "Descr = " & Me.mstr_Descr & " " & _
                                                "Where  AffinityMemberTypeID = " & Me.mint_AffinityMemberTypeID.ToString)
            ADOBelbenix.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Removes only the row with the current AffinityMemberTypeID. Nothing is deleted if no row has
    ''' that ID.
    ''' </summary>
    Public Sub DeleteAffinityMemberType()
        Try
            Dim mclsData As New IG_Data("")
            mclsData.ExecuteDeleteCommand("Delete From AffinityMemberType " & _
                                          "Where AffinityMemberTypeID = " & Me.mint_AffinityMemberTypeID.ToString)
            mclsData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
