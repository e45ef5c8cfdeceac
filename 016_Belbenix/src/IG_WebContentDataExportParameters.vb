''' <summary>
''' Manages the export parameter rows stored per content item in WebContentDataExportParameters, and
''' keeps no state between calls. Clearing by ContentID and then adding each parameter replaces a
''' content item's whole set, while the ID-based delete removes one row. Every method opens its own
''' IG_Data, runs one statement, disposes it and passes errors to the caller.
''' </summary>
Public Class IG_WebContentDataExportParameters
    
    Public Sub New()
        ' Changes the culture of the whole calling thread, not only this object.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    Public Sub ClearCurrentDataExportParameters(ByVal ContentID As Integer)
        Dim igData As IG_Data
        Try

            igData = New IG_Data("")
            ' Deletes every parameter row of the content item, not a single row.
            igData.ExecuteDeleteCommand("Delete From WebContentDataExportParameters " & _
                                        "Where ContentID = " & ContentID.ToString, Nothing, Nothing)


            igData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub AddWebContentDataExportParameter(ByVal ContentID As Integer, _
                                                ByVal ParameterName As String, _
                                                ByVal ParameterDescr As String, _
                                                ByVal DataType As String, _
                                                ByVal PicklistItems As String, _
                                                ByVal PickListSQL As String)
        Dim igData As IG_Data
        Try

            igData = New IG_Data("")

            ' Each text argument is wrapped in quotes with its embedded quotes doubled, so It's
            ' becomes 'It''s'. Because Replace is called on each string, passing Nothing for any
            ' of them throws before the insert runs.
            igData.ExecuteInsertCommand("INSERT INTO WebContentDataExportParameters(ContentID, ParameterName, ParameterDescr, DataType, PickListItems, PickListSQL)" & _
                                        "VALUES(" & ContentID.ToString & ", '" & ParameterName.Replace("'", "''") & "', '" & ParameterDescr.Replace("'", "''") & "', '" & DataType.Replace("'", "''") & "', '" & PicklistItems.Replace("'", "''") & "', '" & PickListSQL.Replace("'", "''") & "')", Nothing, Nothing)


            igData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub DeletedWebContentDataExportParameter(ByVal ID As Integer)
        Dim igData As IG_Data
        Try

            igData = New IG_Data("")
            ' Matches on the row's own ID, so only one parameter is removed and the content item's
            ' other rows stay.
            igData.ExecuteDeleteCommand("Delete From WebContentDataExportParameters " & _
                                        "Where ID = " & ID.ToString, Nothing, Nothing)


            igData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
