' Manages parent-child links between affiliations in Affiliation_Related, where AffID is the child
' and ParentAffID the parent. It uses those links to list children and to add or remove a child
' code across profiles in AffPro. Writes take their values from the properties, with strings held
' as quoted SQL literals. Each write first resolves the reserved 'MEMBER' and 'ALL' codes to their
' AffIDs through GetAffIDFromAffCode and refuses any link that touches them. Each database call
' creates its own IG_Data.
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports System.Math
Imports System.Data
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports BelreNo


Public Class IG_AffiliationRelated

    ''' <summary>
    ''' Row key. InsertAffiliation_Related sets it from the IG_Data insert result, and update and
    ''' delete use it as the WHERE key.
    ''' </summary>
    Private mint_ID As Integer = 0
    Public Property ID() As Integer
        Get
            Return Me.mint_ID
        End Get
        Set(ByVal value As Integer)
            Me.mint_ID = value
        End Set
    End Property

    Private mint_AffID As Integer = 0
    Public Property AffID() As Integer
        Get
            Return Me.mint_AffID
        End Get
        Set(ByVal value As Integer)
            Me.mint_AffID = value
        End Set
    End Property

    Private mint_ParentAffID As Integer = 0
    Public Property ParentAffID() As Integer
        Get
            Return Me.mint_ParentAffID
        End Get
        Set(ByVal value As Integer)
            Me.mint_ParentAffID = value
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
    ''' Dates arrive as text and are stored as quoted literals, so the date enters the statement as
    ''' a quoted string in whatever format the caller produced.
    ''' </summary>
    Private mstr_DateCreated As String = "''"
    Public Property DateCreated() As String
        Get
            Return Me.mstr_DateCreated
        End Get
        Set(ByVal value As String)
            Me.mstr_DateCreated = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_DateChanged As String = "''"
    Public Property DateChanged() As String
        Get
            Return Me.mstr_DateChanged
        End Get
        Set(ByVal value As String)
            Me.mstr_DateChanged = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_ChangedBy As String = "''"
    Public Property ChangedBy() As String
        Get
            Return Me.mstr_ChangedBy
        End Get
        Set(ByVal value As String)
            Me.mstr_ChangedBy = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Switches the current thread's culture to en-US on every instantiation, which affects all
    ''' later formatting on that thread, not only this object.
    ''' </summary>
    Public Sub New()
        'Setup the formatting for numerals and dates. This will override any regional settings and use the universal format
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    ''' <summary>
    ''' Only the case where AffID equals ParentAffID is rejected by the first check. Each
    ''' reserved-code check runs its own lookup query. The value returned by ExecuteInsertCommand
    ''' becomes ID.
    ''' </summary>
    Public Sub InsertAffiliation_Related()
        Try
            'Prevent the user from entering circular AffCode relationships
            If Me.mint_AffID = Me.mint_ParentAffID Then Throw New Exception("You cannot relate an affiliation code to itself.")

            'Prevent the user from inserting changes to the MEMBER or ALL affiliation code
            If Me.mint_ParentAffID = GetAffIDFromAffCode("MEMBER") Then Throw New Exception("You cannot add related affiliations to the 'MEMBER' affiliation code.")
            If Me.mint_ParentAffID = GetAffIDFromAffCode("ALL") Then Throw New Exception("You cannot add related affiliations to the 'ALL' affiliation code.")

            If Me.mint_AffID = GetAffIDFromAffCode("MEMBER") Then Throw New Exception("You cannot add the 'MEMBER' affiliation code as a related affiliation.")
            If Me.mint_AffID = GetAffIDFromAffCode("ALL") Then Throw New Exception("You cannot add the 'ALL' affiliation code as a related affiliation.")

            Dim ADOBelbenix As New IG_Data("")
            Me.mint_ID = ADOBelbenix.ExecuteInsertCommand("Insert Into Affiliation_Related(" & _
                                                         "AffID, ParentAffID, Descr, DateCreated, DateChanged, ChangedBy)VALUES(" & _
                                                         Me.mint_AffID.ToString & ", " & Me.mint_ParentAffID.ToString & ", " & Me.mstr_Descr & ", " & Me.mstr_DateCreated & ", " & Me.mstr_DateChanged & ", " & Me.mstr_ChangedBy & ")")
            ADOBelbenix.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites every column from the properties for the row whose ID matches. ID is set to its
    ''' current value, so ID must already name an existing row.
    ''' </summary>
    Public Sub UpdateAffiliation_Related()
        Try
            'Prevent the user from inserting changes to the MEMBER or ALL affiliation code            
            If Me.mint_ParentAffID = GetAffIDFromAffCode("MEMBER") Then Throw New Exception("You cannot update related affiliations assigned to the 'MEMBER' affiliation code.")
            If Me.mint_ParentAffID = GetAffIDFromAffCode("ALL") Then Throw New Exception("You cannot update related affiliations assigned to the 'ALL' affiliation code.")

            If Me.mint_AffID = GetAffIDFromAffCode("MEMBER") Then Throw New Exception("You cannot add the 'MEMBER' affiliation code as a related affiliation.")
            If Me.mint_AffID = GetAffIDFromAffCode("ALL") Then Throw New Exception("You cannot add the 'ALL' affiliation code as a related affiliation.")

            Dim ADOBelbenix As New IG_Data("")

            ADOBelbenix.ExecuteUpdateCommand("Update Affiliation_Related " & _
                                          "Set ID = " & Me.mint_ID.ToString & " , " & _
                                          "AffID = " & Me.mint_AffID.ToString & " , " & _
                                          "ParentAffID = " & Me.mint_ParentAffID.ToString & " , " & _
                                          "Descr = " & Me.mstr_Descr & " , " & _
                                          "DateCreated = " & Me.mstr_DateCreated & " , " & _
                                          "DateChanged = " & Me.mstr_DateChanged & " , " & _
                                          "ChangedBy = " & Me.mstr_ChangedBy & " " & _
                                          "Where Id = " & Me.mint_ID.ToString)
            ADOBelbenix.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The row is deleted by ID alone, but the guards test AffID and ParentAffID, so those must be
    ''' loaded from the same row for the checks to apply.
    ''' </summary>
    Public Sub DeleteAffiliation_Related()
        Try
            'Prevent the user from deleting relations of the MEMBER or ALL affiliation code            
            If Me.mint_ParentAffID = GetAffIDFromAffCode("MEMBER") Then Throw New Exception("You cannot delete related affiliations assigned to the 'MEMBER' affiliation code.")
            If Me.mint_ParentAffID = GetAffIDFromAffCode("ALL") Then Throw New Exception("You cannot delete related affiliations assigned to the 'ALL' affiliation code.")

            If Me.mint_AffID = GetAffIDFromAffCode("MEMBER") Then Throw New Exception("You cannot delete the 'MEMBER' affiliation code as a related affiliation.")
            If Me.mint_AffID = GetAffIDFromAffCode("ALL") Then Throw New Exception("You cannot delete the 'ALL' affiliation code as a related affiliation.")


            Dim ADOBelbenix As New IG_Data("")
            ADOBelbenix.ExecuteDeleteCommand("Delete From Affiliation_Related Where ID = " & Me.mint_ID.ToString)
            ADOBelbenix.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns the child affiliations of a parent code as rows of link ID and child AffCode, sorted
    ''' by code. An unknown parent yields an empty table that still has both columns.
    ''' </summary>
    Public Function GetRelatedAffiliations(ByVal sAffCode As String) As DataTable
        Dim dt As New DataTable
        Try
            Dim strSQLQuery As String = ""
            Dim ADOBelbenix As New IG_Data("")

            'Add columns to the dt
            Dim col_ID As New DataColumn("ID", GetType(System.Int32))
            ' Columns are added before Fill so their names and types are fixed. Fill maps the
            ' query's ID and AffCode columns onto them by name.
            Dim col_AffDescr As New DataColumn("AffCode", GetType(System.String))

            dt.Columns.Add(col_ID)
            dt.Columns.Add(col_AffDescr)

            'Fill the primary fields            
            strSQLQuery = "Select Affiliation_Related.ID, Affiliation.AffCode " & _
                          "From Affiliation Inner Join Affiliation_Related on Affiliation.AffID = Affiliation_Related.AffID " & _
                          "Where ISNULL((Select Affiliation2.AffCode From Affiliation Affiliation2 Where Affiliation2.AffID = Affiliation_Related.ParentAffID AND Affiliation2.AffCode = " & ToAffCodeLiteral(sAffCode) & "), '') <> '' " & _
                          "Order By Affiliation.AffCode ASC"

            ' The subquery returns the parent's code only when it equals the requested one, and
            ' ISNULL turns the no-match NULL into ''. The <> '' test therefore keeps just the
            ' links whose parent matches.
            Dim daAprilist As SqlClient.SqlDataAdapter = ADOBelbenix.GetDataAdapter(strSQLQuery, Nothing, Nothing) 'SqlDataAdapter

            daAprilist.Fill(dt)
            ADOBelbenix.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Lets GetRelatedAffiliations accept either a raw code or the quoted form held by the
    ''' IG_Affiliation properties: 'O''Neil' matches the pattern and is used as is, while O'Neil
    ''' becomes 'O''Neil'. A raw code that already fits the quoted pattern is taken as quoted.
    ''' </summary>
    Private Shared Function ToAffCodeLiteral(ByVal sAffCode As String) As String
        If sAffCode Is Nothing Then Return "''"
        'Accept a code that is already a quoted string literal, otherwise quote it
        If Regex.IsMatch(sAffCode, "^'([^']|'')*'$") Then Return sAffCode
        Return "'" & Replace(sAffCode, "'", "''") & "'"
    End Function

    ''' <summary>
    ''' Quotes the raw code here, so an already quoted value would have its quotes doubled. The
    ''' Object result is converted to Integer on assignment.
    ''' </summary>
    Public Function GetAffIDFromAffCode(ByVal sAffCode As String) As Integer
        Dim intRetAffID As Integer = 0
        Dim objAffId As Object

        Try
            Dim ADOBelbenix As New IG_Data("")
            'set the value to the affId (or 0 if it is null)
            objAffId = ADOBelbenix.ExecuteScalarCommand("Select AffID From Affiliation where AffCode = '" & Replace(sAffCode, "'", "''") & "'", IG_Data.ExpectedType.NumberType)
            intRetAffID = objAffId

            ADOBelbenix.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return intRetAffID
    End Function

    ''' <summary>
    ''' Looks up the code for an AffID and returns its text form.
    ''' </summary>
    Public Function GetAffCodeFromAffID(ByVal iAffID As Integer) As String
        Dim strRetAffCode As String = ""
        Dim objAffCode As Object

        Try
            Dim mclsData As New IG_Data("")
            objAffCode = mclsData.ExecuteScalarCommand("Select AffCode From Affiliation where AffID = " & iAffID.ToString, IG_Data.ExpectedType.StringType)
            strRetAffCode = objAffCode.ToString

            mclsData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return strRetAffCode
    End Function

    ''' <summary>
    ''' For each profile holding the parent code in AffPro, links the child code to that profile
    ''' through one reused IG_ProfileAffCode. For example, if profiles 3 and 9 hold the parent,
    ''' InsertAffCode runs twice. The reader stays open for the whole loop.
    ''' </summary>
    Public Sub AddAffCodeToAllProfilesWithTheParentAffCode(ByVal sParentAffCode As String, ChildAffCode As String)
        Try
            Dim clsPAC As New IG_ProfileAffCode

            Dim mclsData As New IG_Data("")

            mclsData.OpenDataReader("Select ProfileID From AffPro Where AffCode = '" & sParentAffCode.Replace("'", "''") & "'")
            While mclsData.DataReader.Read
                clsPAC.AffCode = ChildAffCode
                clsPAC.ProfileID = mclsData.DataReader.GetInt32(0)
                clsPAC.InsertAffCode()
            End While
            mclsData.CloseDataReader()

            mclsData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Finds AffPro rows carrying the child code for profiles that also carry the parent code, and
    ''' deletes each through IG_ProfileAffCode. For example, profile 4 with both codes loses the
    ''' child, while profile 5 with only the child keeps it.
    ''' </summary>
    Public Sub RemoveAffCodeFromAllProfilesWithTheParentAffCode(ByVal sParentAffCode As String, sChildAffCode As String)
        Try
            Dim clsPAC As New IG_ProfileAffCode

            Dim mclsData As New IG_Data("")
            Dim sParentAffCodeString As String = "'" & sParentAffCode.Replace("'", "''") & "'"
            Dim sChildAffCodeString As String = "'" & sChildAffCode.Replace("'", "''") & "'"

            Dim strSQL As String = "SELECT AffPro.ProfileID, AffPro.AffCode FROM Affpro WHERE AffPro.AffCode = " & sChildAffCodeString & " AND AffPro.ProfileID IN (SELECT affpro2.ProfileID FROM Affpro affpro2 WHERE affpro2.AffCode = " & sParentAffCodeString & ")"

            mclsData.OpenDataReader(strSQL)
            While mclsData.DataReader.Read
                ' The child code is taken from column 1 as stored, not from the argument.
                clsPAC.AffCode = mclsData.DataReader.GetString(1)
                clsPAC.ProfileID = mclsData.DataReader.GetInt32(0)
                clsPAC.DeleteAffCode()
            End While

            mclsData.CloseDataReader()

            mclsData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
