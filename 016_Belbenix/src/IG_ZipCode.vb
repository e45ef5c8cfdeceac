' Looks up one zip code through the internal web service and returns a single typed row cleaned
' for display. Nulls become empty strings, the state column is upper-cased and every other column
' is proper-cased. Errors inside the lookup are swallowed, so the caller gets either the first row
' the service returned or a detached blank row.
Imports BelreNo.ws_WCInternalService

Public Class IG_ZipCode

    Public Sub New()
        'Set the current culture of thsi service to the standard US Culture so numbers a worked on consistently in all stacks
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub


    Public Function GetZipCodeData(ByVal ZipCode As String) As ws_WCInternalService.dsZipCodes.ZipCodesRow

        Dim objdsZipCodes As ws_WCInternalService.dsZipCodes
        Dim dt As New dsZipCodes.ZipCodesDataTable
        ' This detached blank row is what comes back when the service returns no table or no rows.
        ' It is never added to dt.
        Dim dr As dsZipCodes.ZipCodesRow = dt.NewZipCodesRow()

        Try
            Dim objBelbeNixServices As ws_WCInternalService.WCInternalService = WC_WindowsFormApplication.ApplicationInstance.WCInternalService
            objdsZipCodes = objBelbeNixServices.GetZipCodeData("evrator_request", ZipCode)

            If objdsZipCodes.Tables.Count > 0 Then
                dt = objdsZipCodes.Tables(0)
                If dt.Rows.Count > 0 Then
                    dr = dt.Rows(0)
                End If
            End If

            ' Cleanup also runs on the blank fallback row. For example, a city of "NEW YORK"
            ' becomes "New York" and a state of " ny" becomes "NY".
            For Each objColumn As DataColumn In dt.Columns
                If TypeOf dr(objColumn.ColumnName) Is DBNull Then
                    dr(objColumn.ColumnName) = ""
                End If

                If objColumn.ColumnName.ToLower.Trim = "state" Then
                    dr(objColumn.ColumnName) = dr(objColumn.ColumnName).ToString.ToUpper.Trim
                Else
                    dr(objColumn.ColumnName) = StrConv(dr(objColumn.ColumnName).ToString, VbStrConv.ProperCase).Trim
                End If
            Next


        Catch ex As Exception

        End Try

        Return dr

    End Function


End Class
