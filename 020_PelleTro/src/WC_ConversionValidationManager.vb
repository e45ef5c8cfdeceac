' Counts rows in a fixed set of tables and filters in the database reached by the connection
' string. Each count comes back as a name-and-count pair. All counts come from one UNION ALL query
' run through WC_Data. The reader yields one labelled row per count, which is turned into a
' WC_NameValueValue.
Imports BelreNo
Imports WelviNo

Public Class WC_ConversionValidationManager

    Public Function GetValidationData(ConnectionString As String) As List(Of WC_NameValueValue)

        Dim lstValues As New List(Of WC_NameValueValue)


        ' The XML literal with CDATA holds multi-line SQL without escaping, and .Value gives the
        ' plain text. The last SELECT groups by AffCode, giving one row per code that counts only
        ' affpro rows whose profile exists.
        Dim rawSql = <xml>
                         <![CDATA[
Select 'Profile Count', Count(*) From Profile
UNION ALL
Select 'Affcode = All', count(*) from affpro where affcode = 'All'
UNION ALL
Select 'Member True', Count(*) From Profile Where Member = 1
UNION ALL
Select 'Affcode = Member', count(*) from affpro where affcode = 'Member'
UNION ALL
Select 'Member Table', count(*) from member
UNION ALL
Select 'Individual Count', Count(*) From Profile Where OrgInd = 0
UNION ALL
Select 'Organization Count', Count(*) From Profile Where OrgInd = 1
UNION ALL
Select 'Prospect Count', Count(*) From Profile Where Prospect = 1
UNION ALL
Select 'User Count', COUNT(*) From Users
UNION ALL
Select 'Revenue Item Count', COUNT(*) From RevenueItems
UNION ALL
Select 'Billing Item Count', COUNT(*) From Billing
UNION ALL
Select 'Open Transaction Count', COUNT(*) From Invoice_View Where AdjustedAmountDue > 0
UNION ALL
Select 'Event Count', COUNT(*) From Eventlist
UNION ALL
Select 'Affiliation ' + AffCode + ' Count', Count(*) From AffPro Where AffPro.profileID in (Select ProfileID From Profile)
Group By AffCode


                                         ]]>
                     </xml>
        Dim query = rawSql.Value

        Dim data As New WC_Data(ConnectionString)
        data.OpenDataReader(query, CommandType.Text, Nothing)

        Do While data.DataReader.Read = True

            ' Column 0 is the label and column 1 is the COUNT(*) result as Int32. The third value
            ' is always 0 here.
            Dim nameValueSet As New WC_NameValueValue(data.DataReader.GetString(0), data.DataReader.GetInt32(1), 0)
            lstValues.Add(nameValueSet)

        Loop


        Return lstValues

    End Function


End Class
