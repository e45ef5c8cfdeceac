' Reads credit-card gateway records from the CCGateways table. Each method creates its own IG_Data
' with an empty string argument and runs a text SQL statement. GetCCGateways fills a plain
' two-column table that can be bound to a list. GetCCGatewayType turns the stored GatewayTypeID
' into a CCGateWayType value. The two row getters return a typed dsCCGateways row and throw when
' the query finds nothing.
Imports System.Threading

Public Class IG_CCGateway


#Region " Constructors "

    Public Sub New()
        ' The culture is set on the calling thread, not on this object, so en-US number and date
        ' formatting stays in effect for all later code on that thread.
        Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

#End Region

#Region " Enums "

    ''' <summary>
    ''' GetCCGatewayType maps GatewayTypeID values 0 to 4 from CCGateways onto these members one to
    ''' one.
    ''' </summary>
    Enum CCGateWayType
        Manual = 0
        AuthroizeNet = 1
        TPN = 2
        PayPal = 3
        Beanstream = 4
    End Enum


#End Region

    Public Function GetCCGateways(Optional ByVal IncludeNoneValue As Boolean = True) As DataTable

        Dim tableCCGateways As New DataTable("CCGateways")


        Try

            Dim columnName As New DataColumn("Name", GetType(String))
            Dim columnCCGatewayID As New DataColumn("CCGatewayID", GetType(Integer))

            tableCCGateways.Columns.Add(columnName)
            tableCCGateways.Columns.Add(columnCCGatewayID)

            ' The "None" row with ID 0 is added before Fill runs, so it comes first, ahead of the
            ' database rows sorted by name.
            If IncludeNoneValue = True Then
                Dim row As DataRow = tableCCGateways.NewRow
                row("Name") = "None"
                row("CCGatewayID") = 0
                tableCCGateways.Rows.Add(row)
            End If

            Dim objData As New IG_Data("")

            Dim sqlSelectCommand As String

            sqlSelectCommand = "Select Name, CCGatewayID From CCGateways Order By Name"

            ' The table has no primary key, so Fill appends the query rows after any "None" row
            ' and matches the Name and CCGatewayID columns by name.
            objData.GetDataAdapter(sqlSelectCommand, Nothing, Nothing, CommandType.Text, Nothing).Fill(tableCCGateways)

            objData.Dispose()

        Catch ex As Exception

            Throw ex

        End Try

        Return tableCCGateways

    End Function

    Public Function GetCCGatewayType(ByVal CCGatewayID As Integer) As CCGateWayType

        Try

            Dim intGatewayType As Integer = 0
            Dim objDB As New IG_Data("")
            Dim sqlString As String


            ' CCGatewayID is an Integer, so only its digits are joined into the SQL text.
            sqlString = "Select GatewayTypeID From CCGateways Where CCGatewayID = " & CCGatewayID.ToString

            intGatewayType = CInt(objDB.ExecuteScalarCommand(sqlString, IG_Data.ExpectedType.NumberType, Nothing, Nothing))

            ' A type with no matching member, such as 7, is treated as Manual rather than raising
            ' an error.
            Select Case intGatewayType
                Case 0
                    Return CCGateWayType.Manual
                Case 1
                    Return CCGateWayType.AuthroizeNet
                Case 2
                    Return CCGateWayType.TPN
                Case 3
                    Return CCGateWayType.PayPal
                Case 4
                    Return CCGateWayType.Beanstream
                Case Else
                    Return CCGateWayType.Manual
            End Select

        Catch ex As Exception

            Throw ex

        End Try

    End Function


    Public Function GetCCGatewayDataRow(ByVal CCGatewayID As Integer) As dsCCGateways.CCGatewaysRow
        Try

            Dim objDataCC As New dsCCGateways.CCGatewaysDataTable

            Dim objDB As New IG_Data("")
            objDB.GetDataAdapter("Select * From CCGateways Where CCGatewayID = " & CCGatewayID.ToString, Nothing, Nothing, CommandType.Text, Nothing).Fill(objDataCC)

            objDB.Dispose()

            ' A missing ID raises an exception that names the ID, so callers never receive
            ' Nothing.
            If objDataCC.Rows.Count > 0 Then
                Return CType(objDataCC.Rows(0), dsCCGateways.CCGatewaysRow)
            Else
                Throw New System.Exception("CCGateway record not found for CCGatewayID " & CCGatewayID.ToString)
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Public Function GetDefaultCCGatewayDataRow() As dsCCGateways.CCGatewaysRow
        Try

            Dim objDataCC As New dsCCGateways.CCGatewaysDataTable

            Dim objDB As New IG_Data("")
            ' Whichever row the server returns first is taken as the default; no ordering or flag
            ' column is checked.
            objDB.GetDataAdapter("Select top 1 * From CCGateways", Nothing, Nothing, CommandType.Text, Nothing).Fill(objDataCC)

            objDB.Dispose()

            If objDataCC.Rows.Count > 0 Then
                Return CType(objDataCC.Rows(0), dsCCGateways.CCGatewaysRow)
            Else
                Throw New System.Exception("CCGateway record not found")
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function


End Class
