' Holds one AffinityType row and writes it through IG_Data with single-statement insert, update
' and delete calls. String properties keep quoted SQL literals, and AffinityTypeID selects the row
' for update and delete.
Imports BelreNo

Public Class IG_AffinityType

    Private mint_AffinityTypeID As Integer = 0
    Public Property AffinityTypeID() As Integer
        Get
            Return Me.mint_AffinityTypeID
        End Get
        Set(ByVal value As Integer)
            Me.mint_AffinityTypeID = value
        End Set
    End Property

    ''' <summary>
    ''' Setting Club stores 'Club', and the getter returns this quoted literal for direct use in SQL
    ''' text.
    ''' </summary>
    Private mstr_AffinityType As String = "''"
    Public Property AffinityType() As String
        Get
            Return Me.mstr_AffinityType
        End Get
        Set(ByVal value As String)
            Me.mstr_AffinityType = "'" & Replace(value, "'", "''") & "'"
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
    ''' Stores the value returned by ExecuteInsertCommand in AffinityTypeID, so UpdateAffinityType
    ''' and DeleteAffinityType can follow on the same object without setting the ID.
    ''' </summary>
    Public Sub InsertAffinityType()
        Try

            Dim ADOBelbenix As New IG_Data("")
            Me.mint_AffinityTypeID = ADOBelbenix.ExecuteInsertCommand("Insert Into AffinityType(" & _
                                                                     "AffinityType, Descr)VALUES(" & _
                                                                     Me.mstr_AffinityType & ", " & Me.mstr_Descr & ")")
            ADOBelbenix.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites both text columns of the row whose AffinityTypeID matches. With the default 0,
    ''' the WHERE clause targets ID 0.
    ''' </summary>
    Public Sub UpdateAffinityType()
        Try

            Dim ADOBelbenix As New IG_Data("")

            ADOBelbenix.ExecuteUpdateCommand("Update AffinityType " & _
                                                "Set AffinityType = " & Me.mstr_AffinityType & " , " & _
                                                "Descr = " & Me.mstr_Descr & " " & _
                                                "Where AffinityTypeID = " & Me.mint_AffinityTypeID.ToString)
            ADOBelbenix.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Removes only the row with the current AffinityTypeID.
    ''' </summary>
    Public Sub DeleteAffinityType()
        Try
            Dim mclsData As New IG_Data("")
            mclsData.ExecuteDeleteCommand("Delete From AffinityType " & _
                                          "Where AffinityTypeID = " & Me.mint_AffinityTypeID.ToString)
            mclsData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
