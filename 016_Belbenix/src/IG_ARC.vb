' Holds one AutoRevCalc record as fields, writes it to the database, and computes a revenue amount
' for a profile from the stored rules. The string setters wrap each value in single quotes and
' double any embedded quote. Each field therefore holds a ready-made SQL literal, which the insert
' and update methods paste directly into statement text. Every public method opens the shared
' SqlConnection1 itself and closes it before returning. A Finally block closes it again if an
' exception left it open. The connection string comes from WC_ApplicationManager when the
' component is constructed.
Imports System.Data.SqlClient
Imports BelreNo
Imports System.Threading

Public Class IG_ARC
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' The connection string is assigned after InitializeComponent, so it overrides anything the
    ''' designer code sets. InitializeComponent also switches the calling thread's culture to en-US,
    ''' and that setting stays on the thread after construction.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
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

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' The adapter's select command starts out reading all of AutoRevCalc into a table named
    ''' "AutoRevCalc". GetARCAmount replaces that command text, and the replacement stays in place
    ''' for any later Fill on this instance.
    ''' </summary>
    Friend WithEvents daARC As System.Data.SqlClient.SqlDataAdapter

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.daARC = New System.Data.SqlClient.SqlDataAdapter
        '
        'SqlConnection1
        '
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "Select * From AutoRevCalc"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'daARC
        '
        Me.daARC.SelectCommand = Me.SqlSelectCommand1
        Me.daARC.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "AutoRevCalc", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ArcID", "ArcID"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("ProfileWhere", "ProfileWhere"), New System.Data.Common.DataColumnMapping("Formula", "Formula"), New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum"), New System.Data.Common.DataColumnMapping("Inactive", "Inactive"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged")})})

    End Sub

#End Region

#Region " Private Variables and Constants "

    ''' <summary>
    ''' String fields start as "''", an empty SQL string literal, so a statement built before a
    ''' setter runs writes empty strings rather than NULL. Integer fields start at 0.
    ''' </summary>
    Private mint_ArcID As Integer = 0
    Private mstr_Descr As String = "''"
    Private mstr_ProfileWhere As String = "''"
    Private mstr_Formula As String = "''"
    Private mint_ItemNum As Integer = 0
    Private mint_Inactive As Integer = 0
    Private mstr_Notes As String = "''"
    Private mstr_ChangedBy As String = "''"
    Private mstr_DateCreated As String = "''"
    Private mstr_DateChanged As String = "''"

#End Region

#Region " Properites"

    Public Property ArcID() As Integer
        Get
            Return mint_ArcID
        End Get
        Set(ByVal Value As Integer)
            mint_ArcID = Value
        End Set
    End Property

    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal Value As String)
            ' For example, setting O'Neil stores 'O''Neil', and the getter returns that quoted
            ' form. Reading a value and setting it back quotes it a second time.
            mstr_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ProfileWhere() As String
        Get
            Return mstr_ProfileWhere
        End Get
        Set(ByVal Value As String)
            mstr_ProfileWhere = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Formula() As String
        Get
            Return mstr_Formula
        End Get
        Set(ByVal Value As String)
            mstr_Formula = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ItemNum() As Integer
        Get
            Return mint_ItemNum
        End Get
        Set(ByVal Value As Integer)
            mint_ItemNum = Value
        End Set
    End Property

    Public Property Inactive() As Integer
        Get
            Return mint_Inactive
        End Get
        Set(ByVal Value As Integer)
            mint_Inactive = Value
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return mstr_Notes
        End Get
        Set(ByVal Value As String)
            mstr_Notes = "'" & Replace(Value, "'", "''") & "'"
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

#End Region

#Region " Public Methods"

    ''' <summary>
    ''' ArcID is not in the column list, so the table supplies the new row's ArcID and this object's
    ''' ArcID stays as it was. The integer fields are written through ToString.
    ''' </summary>
    Public Sub InsertAutorevCalc()
        Try
            Me.SqlCommand1.CommandText = "Insert Into AutorevCalc(" & _
                        "Descr, ProfileWhere, Formula, ItemNum, Inactive, Notes, ChangedBy, DateCreated, DateChanged)" & _
                        "VALUES(" & _
                        mstr_Descr & ", " & _
                        mstr_ProfileWhere & ", " & _
                        mstr_Formula & ", " & _
                        mint_ItemNum.ToString() & ", " & _
                        mint_Inactive.ToString() & ", " & _
                        mstr_Notes & ", " & _
                        mstr_ChangedBy & ", " & _
                        mstr_DateCreated & ", " & _
                        mstr_DateChanged & ")"
            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()
            Me.SqlConnection1.Close()
        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Sub

    Public Sub UpdateAutorevCalc()
        Try
            ' Every column is rewritten from the current fields, including DateCreated and ArcID
            ' (set to its own value), on the row whose ArcID matches. ArcID must be set first,
            ' because the default 0 targets ArcID 0.
            Me.SqlCommand1.CommandText = "Update AutorevCalc Set " & _
                              "ArcID = " & mint_ArcID.ToString & " , " & _
                              "Descr = " & mstr_Descr & " , " & _
                              "ProfileWhere = " & mstr_ProfileWhere & " , " & _
                              "Formula = " & mstr_Formula & " , " & _
                              "ItemNum = " & mint_ItemNum.ToString & " , " & _
                              "Inactive = " & mint_Inactive.ToString & " , " & _
                              "Notes = " & mstr_Notes & " , " & _
                              "ChangedBy = " & mstr_ChangedBy & " , " & _
                              "DateCreated = " & mstr_DateCreated & " , " & _
                              "DateChanged = " & mstr_DateChanged & " " & _
                              "Where ArcID = " & mint_ArcID.ToString
            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()
            Me.SqlConnection1.Close()
        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Sub

    Public Sub DeleteAutorevCalc()
        Try
            ' The row is matched by ArcID alone; no other field is consulted.
            Me.SqlCommand1.CommandText = "Delete From AutorevCalc Where ArcID = " & mint_ArcID.ToString
            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()
            Me.SqlConnection1.Close()
        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Checks the items at the where condition
    ''' </summary>
    ''' <param name="ProfileID">This represents the Profile Record we want the Arc
    ''' calculated on</param>
    ''' <param name="RevenueItemNum">This represents the order items ItemNum that the amount given
    ''' by the application will populate</param>
    ''' <remarks>This method returns the amount of the first active autorevcalc for the item
    ''' whose condition the profile qualifies for
    ''' Created 07/22/2009</remarks>
    Public Function GetARCAmount(ByVal ProfileID As Integer, ByVal RevenueItemNum As Integer) As Double
        ' Stays 0.0 if there are no active rules for the item, if every rule has a blank
        ' condition, or if no rule's query returns a row.
        Dim dblRevenue As Double = 0.0
        Try
            ' For example, RevenueItemNum 12 gives "... Where Inactive = 0 and ItemNum = 12".
            Dim sqlS As String = "Select * From AutoRevCalc Where Inactive = 0 and ItemNum = " & RevenueItemNum.ToString
            Dim ds As New dsARC
            ds.Clear()
            Me.daARC.SelectCommand.CommandText = sqlS
            Me.daARC.Fill(ds)
            ' Rules are tried in the order the server returns them, since the query has no ORDER
            ' BY.
            For Each arc As dsARC.AutoRevCalcRow In ds.Tables(0).Rows
                ' A rule with a blank or whitespace ProfileWhere is never evaluated.
                If arc.ProfileWhere.Trim <> "" Then
                    Dim rdr As SqlClient.SqlDataReader
                    Dim i As Integer = 0
                    ' Formula and ProfileWhere are raw SQL fragments read from the table, not the
                    ' quoted property values. For example, Formula F, ProfileWhere W and ProfileID
                    ' 5 give "Select Top 1 F From Profile_View Where Profile_ProfileID = 5 AND W".
                    sqlS = "Select Top 1 " & arc.Formula & " From Profile_View Where Profile_ProfileID = " & ProfileID.ToString & " AND " & arc.ProfileWhere
                    Me.SqlCommand1.CommandText = sqlS
                    Me.SqlConnection1.Open()
                    rdr = Me.SqlCommand1.ExecuteReader
                    Do While rdr.Read
                        ' Top 1 limits the loop to at most one row. The first column is converted
                        ' to Double, so a NULL result fails the cast and the exception is
                        ' rethrown.
                        dblRevenue = CType(rdr(0), Double)
                        i += 1
                    Loop
                    rdr.Close()
                    Me.SqlConnection1.Close()
                    ' i counts rows read. The first rule whose query returns a row supplies the
                    ' result. A rule that returns nothing leaves dblRevenue unchanged, and the
                    ' loop moves to the next rule.
                    If i > 0 Then Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        Finally
            ' This covers an exception raised between Open and Close inside the loop.
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
        Return dblRevenue
    End Function

#End Region

End Class
