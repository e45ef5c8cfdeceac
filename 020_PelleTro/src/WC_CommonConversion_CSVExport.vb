' Exports the tables of the destination SQL Server database as CSV files and packs them into one
' zip archive, as a utility conversion step. The host calls InitializeSettings to register an
' output folder and an optional table list, then InitializeConnectionStrings and
' InitializeConversion, and finally RunConversion. RunConversion reads both settings back and
' hands them to SaveDBDataAsCVSCompressedFile. That method writes one CSV per table into a WC_Data
' subfolder, quoting values through GetCSVSafeString, and then zips the folder.
Imports BelreNo
Imports myobj = PelleTro.WC_CommonConversion_CSVExport
Imports System.Text
Imports System.Data.SqlClient
Imports WelviNo
Imports Ionic.Zip
Public Class WC_CommonConversion_CSVExport
    Inherits WC_ConversionBase
    Implements IWC_Conversion

#Region "Member Variables"
    Private mobj_DestinationConnectionObject As New SqlClient.SqlConnection
    Private mobj_DestinationDataAdapter As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Holds lower-cased, trimmed table names; the export loop skips any table whose normalized
    ''' name is found here.
    ''' </summary>
    Private mstr_tablesToIgnore As New List(Of String)
    ''' <summary>
    ''' Key used both to register this setting and to read it back in RunConversion; the two must
    ''' stay identical.
    ''' </summary>
    Private mstr_OutputFolderPathSettingName As String = "OutputFolderPath"
    Private mstr_TableNamesToIncludeSettingName As String = "TableNamesToInclude"
#End Region

#Region "Constructors and Destructors"
    ''' <summary>
    ''' Marks this conversion as a utility of the CSV export type; only the display name and
    ''' description shown to users are set here.
    ''' </summary>
    Public Sub New()
        Me.Name = "Full Data Base CSV Export"
        Me.Description = "Export all data to CSV Export"
        Me.ConversionType = WC_ConversionBase.ConversionTypeEnum.CSVExport
        Me.IsUtility = True
    End Sub
#End Region

#Region "Settings"
    Public Overridable Sub InitializeSettings() Implements IWC_Conversion.InitializeSettings
        AddMessage("Initializing Settings " & Me.DisplayName)
        CreateCustomerSetting()

        Dim myConSet As New WC_ConversionSetting(mstr_OutputFolderPathSettingName)
        myConSet.Description = "Please select an output folder."
        myConSet.DataType = GetType(String)
        ' GetTempPath ends with a separator, so one character is dropped; the export appends
        ' "\WC_Data" itself, e.g. "C:\Temp\" becomes "C:\Temp" and then "C:\Temp\WC_Data".
        myConSet.Value = Left(System.IO.Path.GetTempPath(), System.IO.Path.GetTempPath().Length - 1)
        myConSet.ValueIsFolderLookUp = True

        Dim myConSet2 As New WC_ConversionSetting(mstr_TableNamesToIncludeSettingName)
        myConSet2.Description = "Please add any comma seperated table names to include (leave blank to include all)."
        myConSet2.DataType = GetType(String)
        ' An empty value means no filter, so every table returned by the catalog query is
        ' exported.
        myConSet2.Value = ""
        ConversionSettings.Add(myConSet)
        ConversionSettings.Add(myConSet2)
    End Sub
#End Region

#Region "Initialize Connections"
    Public Overridable Sub InitializeConnectionStrings() Implements IWC_Conversion.InitializeConnectionStrings
        AddMessage("Intializing Connection Strings " & Me.Name)
        InitializeFromCustomerSettingValue(True)
    End Sub
#End Region

#Region "Initialize Dynamic Settings"
    Public Overridable Sub InitializeDynamicSettings() Implements IWC_Conversion.InitializeDynamicSettings

    End Sub
#End Region

#Region "Initialize Classes"
    Public Overridable Sub InitializeConversion() Implements IWC_Conversion.InitializeConversion
        AddMessage("Intializing Conversion " & Me.Name)
        Me.ConversionGateway = New Belbenix_Conversion(Me.DestinationConnectionString)
    End Sub
#End Region

#Region "Run Conversion"
    Public Overridable Sub RunConversion() Implements IWC_Conversion.RunConversion
        AddMessage("Running CSV Export")

        Dim OutputFolderPath As String = Me.GetConversionSetting(Me.mstr_OutputFolderPathSettingName).Value.ToString()
        Dim TableNamesString As String = Me.GetConversionSetting(Me.mstr_TableNamesToIncludeSettingName).Value.ToString()
        Dim tableNames As List(Of String) = Nothing

        ' A blank or whitespace-only setting leaves tableNames as Nothing, which makes the export
        ' discover the table names itself.
        If TableNamesString.Trim() <> "" Then
            tableNames = WC_ListHelper.ConvertCommaSeperatedStringToList(TableNamesString, False)
        End If

        ' The returned zip path is not used here; progress is reported only through messages.
        Me.SaveDBDataAsCVSCompressedFile(OutputFolderPath, Me.DestinationServerName, Me.DestinationDatabaseName, Me.DestinationUsername, Me.DestinationPassword, tableNames)
        AddMessage("Export Complete")
    End Sub
#End Region

#Region "Helper Functions"
    ''' <summary>
    ''' Each call builds an adapter on a fresh connection to the destination database, with a
    ''' 360-second command timeout.
    ''' </summary>
    Public Overridable Function GetDestDataAdapter() As SqlClient.SqlDataAdapter
        Dim retVal As New SqlClient.SqlDataAdapter
        retVal.SelectCommand = New SqlClient.SqlCommand
        retVal.SelectCommand.Connection = New SqlClient.SqlConnection(Me.DestinationConnectionString)
        retVal.SelectCommand.CommandTimeout = 360
        Return retVal
    End Function
    ''' <summary>
    ''' Returns the full path of the created zip file. The work runs in order: reset the folder,
    ''' resolve table names, write each CSV, then compress the folder.
    ''' </summary>
    Public Function SaveDBDataAsCVSCompressedFile(ByVal folderPath As String, ByVal serverName As String, ByVal catalogName As String, ByVal username As String, ByVal password As String, Optional tableNamesToInclude As List(Of String) = Nothing) As String
        Dim tableNames As New List(Of String)
        Dim connectString As String = Me.DestinationConnectionString
        Dim objData As New WC_Data(connectString)
        folderPath += System.Convert.ToString("\WC_Data")

        ' The folder is removed recursively so that CSV files from an earlier run cannot end up in
        ' the new archive.
        If System.IO.Directory.Exists(folderPath) Then
            System.IO.Directory.Delete(folderPath, True)
        End If

        System.IO.Directory.CreateDirectory(folderPath)

        ' An empty list passed in behaves like Nothing, because the Count check below then falls
        ' back to discovering every table.
        If tableNamesToInclude IsNot Nothing Then
            tableNames = tableNamesToInclude
        End If

        If tableNames.Count = 0 Then
            AddMessage("Loading Table Names")
            ' Selects user tables (xtype 'U') minus the named tables and prefixes. In LIKE, [_]
            ' matches a literal underscore, so 'wc[_]%' excludes "wc_Log" but keeps "wcLog".
            Dim sql As String = "select sysobjects.name as [Table] from sysobjects where sysobjects.xtype in ('U') AND sysobjects.name <> 'sysconstraints' AND sysobjects.name <> 'syssegments' AND sysobjects.name <> 'Dues' AND sysobjects.name <> 'DBUpdates' AND sysobjects.name <> 'Address' AND sysobjects.name <> 'ProfileOrg' AND sysobjects.name <> 'UsersLoggedIn' AND sysobjects.name <> 'ProfileUserCodes' "
            sql += "AND sysobjects.name not like 'evrator%' AND sysobjects.name not like 'referral%' AND sysobjects.name not like 'audit%' AND sysobjects.name not like 'wc[_]%' AND sysobjects.name not like 'z%' AND sysobjects.name not like '% - %' AND sysobjects.name not like '[_]%' AND sysobjects.name not like 'be[_]%' AND sysobjects.name not like 'CapWiz[_]%' AND sysobjects.name not like 'COM[_]%' AND sysobjects.name not like 'Community[_]%' AND sysobjects.name not like 'bc[_]%' AND sysobjects.name not like 'pe[_]%' AND sysobjects.name not like 'eCom[_]%' AND sysobjects.name not like 'qrtz[_]%' "
            sql += "Order by sysobjects.xtype, sysobjects.name asc"
            AddMessage(sql)
            objData.OpenDataReader(sql, CommandType.Text, Nothing)

            While objData.DataReader.Read()
                tableNames.Add(objData.DataReader.GetString(0))
            End While

            objData.DataReader.Close()
        End If

        For Each tableName As String In tableNames
            If mstr_tablesToIgnore.Contains(tableName.ToLower().Trim()) Then
                AddMessage("Skipping table " & tableName)
                Continue For
            End If

            ' Any closing bracket in the name is doubled so it stays inside the bracketed
            ' identifier, e.g. a]b becomes [a]]b].
            Dim sql As String = System.Convert.ToString("Select * From ") & "[" & tableName.Replace("]", "]]") & "]"
            Dim csvFile As String = System.Convert.ToString(folderPath & System.Convert.ToString("\")) & tableName & ".csv"
            If System.IO.File.Exists(csvFile) Then
                System.IO.File.Delete(csvFile)
            End If

            ' Creates or empties the file; the header and every row are appended to it afterwards.
            System.IO.File.WriteAllText(csvFile, "")
            objData.OpenDataReader(sql, CommandType.Text, Nothing)
            AddMessage("Exporting table " & tableName)

            'Perform column names first
            Dim sb As New StringBuilder("")

            ' The schema table has one row per result column, and only its ColumnName field is
            ' written as a header.
            Dim schemaTable As DataTable = objData.DataReader.GetSchemaTable()
            Dim columnCount As Integer = 0
            Dim maxColumns As Integer = schemaTable.Rows.Count

            For Each row As DataRow In schemaTable.Rows
                For Each colum As DataColumn In schemaTable.Columns
                    If colum.ColumnName.ToLower().Trim() = "columnname" Then
                        Dim stuff As String = row(colum).ToString
                        stuff = GetCSVSafeString(stuff)
                        sb.Append(stuff)
                    End If
                Next

                ' Puts a comma between headers and a newline after the last one; with 3 columns,
                ' positions 0 and 1 get commas and position 2 gets the newline.
                If columnCount < maxColumns - 1 Then
                    sb.Append(",")
                Else
                    sb.Append(Environment.NewLine)
                End If

                columnCount += 1
            Next

            IO.File.AppendAllText(csvFile, sb.ToString)

            'Process the rest of the rows
            While objData.DataReader.Read()
                Dim fieldCount As Integer = objData.DataReader.FieldCount
                Dim content As New StringBuilder("")
                Dim sbCount As Integer = 0
                ' GetValues fills one slot per column; a database NULL arrives as DBNull, whose
                ' ToString gives an empty string, so it is written as an empty field.
                Dim values(fieldCount - 1) As Object
                objData.DataReader.GetValues(values)

                For Each item As Object In values
                    Dim itemStr As String = ""

                    If item IsNot Nothing Then
                        itemStr = item.ToString
                    End If

                    itemStr = GetCSVSafeString(itemStr)
                    content.Append(itemStr)

                    ' No comma follows the last field; the row terminator is appended separately
                    ' below.
                    If sbCount < fieldCount - 1 Then
                        content.Append(",")
                    End If

                    sbCount += 1
                Next

                IO.File.AppendAllText(csvFile, content.ToString)
                IO.File.AppendAllText(csvFile, Environment.NewLine)
            End While

            ' The reader must be closed before the next table, because the same WC_Data object
            ' opens a new reader on each loop pass.
            objData.DataReader.Close()
        Next

        objData.Dispose()

        AddMessage("Compressing Files")
        ' The archive is placed beside the folder, e.g. "C:\Temp\WC_Data" produces
        ' "C:\Temp\WC_Data.zip", and any older archive there is replaced.
        Dim zipFile As String = folderPath & System.Convert.ToString(".zip")

        If System.IO.File.Exists(zipFile) Then
            System.IO.File.Delete(zipFile)
        End If

        Using zip As New ZipFile()
            zip.AddDirectory(folderPath)
            zip.Comment = "This zip was created at " & DateTime.Now.ToString("G")
            zip.Save(zipFile)
        End Using

        Return zipFile
    End Function

    ''' <summary>
    ''' Quotes a field only when it contains a comma, a double quote, CR or LF, and doubles each
    ''' inner quote. For example, say "hi", becomes "say ""hi"","; any other text is returned
    ''' unchanged.
    ''' </summary>
    Public Function GetCSVSafeString(ByVal str As String) As String

        Dim returnString As String = ""

        If str.Contains(",") OrElse str.Contains("""") OrElse str.Contains(vbCr) OrElse str.Contains(vbLf) Then
            Dim s As New StringBuilder()

            s.Append("""")

            For Each c As Char In str
                s.Append(c)

                If c = """"c Then s.Append("""")
            Next

            s.Append("""")

            returnString = s.ToString()

        Else

            returnString = str

        End If

        Return returnString

    End Function
#End Region

End Class
