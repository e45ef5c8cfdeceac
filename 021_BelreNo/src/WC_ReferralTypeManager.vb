''' <summary>
''' Reads every row of the ReferralType table into a list of WC_ReferralType objects.
''' GetReferralTypeList runs an unfiltered query and passes each row to the shared
''' MapDataReaderToObject, which copies only the columns present. It then records the mapped values
''' on the object before adding it to the list.
''' </summary>
Public Class WC_ReferralTypeManager

#Region " Get All "

    ''' <summary>
    ''' Returns an empty list when the table has no rows; a query failure is rethrown after Finally
    ''' disposes the WC_Data instance.
    ''' </summary>
    Public Function GetReferralTypeList() As List(Of WelviNo.WC_ReferralType)
        Dim List As List(Of WelviNo.WC_ReferralType) = New List(Of WelviNo.WC_ReferralType)
        Dim db As New WC_Data("")
        Try
            Dim SQLselectCommand As String = "Select * From ReferralType"
            db.OpenDataReader(SQLselectCommand, CommandType.Text, Nothing)
            While db.DataReader.Read
                Dim ObjectFromDB As New WelviNo.WC_ReferralType
                MapDataReaderToObject(db.DataReader(), ObjectFromDB)
                ObjectFromDB.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                List.Add(ObjectFromDB)
            End While
            db.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try
        Return List
    End Function

#End Region

#Region " Helper Functions "

    ''' <summary>
    ''' Copies each of the four columns only if the reader has it, so a narrower query leaves the
    ''' missing properties unchanged.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WelviNo.WC_ReferralType)
        If WC_Data.DataReaderHasColumn("ReferralType", DataReader) = True Then obj.ReferralType = WC_Data.GetDataReaderItemValue("ReferralType", DataReader)
        If WC_Data.DataReaderHasColumn("ReferralTypeDescr", DataReader) = True Then obj.ReferralTypeDescr = WC_Data.GetDataReaderItemValue("ReferralTypeDescr", DataReader)
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then obj.DateCreated = WC_Data.GetDataReaderItemValue("DateCreated", DataReader)
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then obj.DateChanged = WC_Data.GetDataReaderItemValue("DateChanged", DataReader)
    End Sub

#End Region

End Class
