' Keeps a metadata catalogue of Crystal Reports files in a typed dataset and persists it as an XML
' cache under the Reports folder of the startup path. GetReportsMetaDataSet either reads that XML
' or rebuilds the catalogue. A rebuild scans the .rpt files in Reports and Reports\Custom, opens
' each one through WC_ReportViewModel to copy its summary information, parameter names and source
' tables, and then rewrites the XML. UpdateLocalReportsMetaXMLRow edits one cached row, and
' SaveReportSummaryInformation writes summary fields back into a report file.
' AddToolTipsToReportsMenuItems walks a menu tree and sets each item's tooltip from the Comments
' of the row whose Title matches the item text. All of these methods share the single dataset held
' by the instance.
Option Strict On
Option Explicit On
Option Compare Binary

Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.IO
Imports System.Data
Imports System.Xml
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.Globalization
Imports ElsaRo
Imports BelreNo

Partial Public Class IG_ReportMeta


#Region "Class Variables"

    ''' <summary>
    ''' Every method fills and reads this one dataset. It is cleared before each reload, so the
    ''' ReportMetaDataset property and GetReportsMetaDataSet return the same instance.
    ''' </summary>
    Private mobj_ReportMetaDataSet As dsReportMeta
    ''' <summary>
    ''' The path of the XML cache is computed once per instance from the application's startup
    ''' folder.
    ''' </summary>
    Private mstr_ReportsMetaXMLFilePath As String = Application.StartupPath & "\Reports\ReportsMeta.xml"

#End Region

#Region "Class Events"

    ''' <summary>
    ''' Raised with the file name just before each report file is opened. This happens during a
    ''' rebuild, and also when UpdateLocalReportsMetaXMLRow adds a missing row.
    ''' </summary>
    Public Event BuildingMetaDataForReport(ReportName As String)

#End Region

#Region "Class Constructor"

    ''' <summary>
    ''' Errors here are shown in a message box instead of being thrown. The en-US culture is applied
    ''' to the whole calling thread, not just this object.
    ''' </summary>
    Public Sub New()
        Try
            System.Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
            mobj_ReportMetaDataSet = New dsReportMeta
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

#End Region

#Region "Class Methods"

    Public Sub Dispose()
    End Sub

    Public ReadOnly Property ReportsMetaXMLFilePath() As String
        Get
            Return mstr_ReportsMetaXMLFilePath
        End Get
    End Property

    Public ReadOnly Property ReportMetaDataset() As dsReportMeta
        Get
            Return mobj_ReportMetaDataSet
        End Get
    End Property

    ''' <summary>
    ''' Returns the cached metadata. It rebuilds from the report files when ForceGetOfLatestMetaData
    ''' is True or when the XML cache is missing, and otherwise reads the XML back. Clearing first
    ''' matters because both ReadXml and the rebuild add rows to whatever the dataset already holds.
    ''' </summary>
    Public Function GetReportsMetaDataSet(ForceGetOfLatestMetaData As Boolean) As dsReportMeta
        Try
            mobj_ReportMetaDataSet.Clear()

            Dim Refresh As Boolean = False

            If ForceGetOfLatestMetaData = True Then
                Refresh = True
            End If

            Dim fi As New FileInfo(mstr_ReportsMetaXMLFilePath)

            If fi.Exists = False Then
                Refresh = True
            End If

            If Refresh = True Then
                FillStandardReportsMetaFromReportFiles()
            Else
                mobj_ReportMetaDataSet.ReadXml(mstr_ReportsMetaXMLFilePath)
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return mobj_ReportMetaDataSet

    End Function

    ''' <summary>
    ''' Scans the top-level .rpt files of Reports and then those of Reports\Custom, marking each row
    ''' with whether it came from Custom. The extension test uppercases the extension, so .rpt and
    ''' .RPT both match. A missing Custom folder makes GetFiles throw, and that exception is
    ''' rethrown before the XML is overwritten.
    ''' </summary>
    Public Sub FillStandardReportsMetaFromReportFiles()

        Try
            Dim ReportsPath As String = Application.StartupPath & "\Reports"

            Dim doReports As New DirectoryInfo(ReportsPath)
            Dim diReport As FileInfo

            Dim CustomReportPath As String = Application.StartupPath & "\Reports\Custom"
            Dim doCustomReports As New DirectoryInfo(CustomReportPath)
            Dim diCustomReport As FileInfo

            For Each diReport In doReports.GetFiles
                If diReport.Extension.ToUpper.Trim = ".RPT" Then
                    AddReportMetaDataRow(diReport, False)
                End If
            Next

            'Get Meta for Custom Reports
            For Each diCustomReport In doCustomReports.GetFiles
                If diCustomReport.Extension.ToUpper.Trim = ".RPT" Then
                    AddReportMetaDataRow(diCustomReport, True)
                End If
            Next

            mobj_ReportMetaDataSet.WriteXml(mstr_ReportsMetaXMLFilePath)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Opens the report file and adds one ReportMeta row for it: its summary information (title, author,
    ''' subject, keywords, comments), parameter names, record selection formula and source tables.
    ''' </summary>
    Public Sub AddReportMetaDataRow(ReportFile As FileInfo, IsCustom As Boolean)
        RaiseEvent BuildingMetaDataForReport(ReportFile.Name)

        ' The report is opened through WC_ReportViewModel and closed at the end, once its details
        ' have been copied into the row.
        Dim rptVM As WC_ReportViewModel = New WC_ReportViewModel(ReportFile.FullName)
        rptVM.LoadReport()
        Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = rptVM.Report

        Dim Parameters As New List(Of String)
        For Each Parameter As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition In rpt.DataDefinition.ParameterFields
            Parameters.Add(Parameter.ParameterFieldName)
        Next
        Dim SourceTables As New List(Of String)
        For Each SourceTable As CrystalDecisions.CrystalReports.Engine.Table In rpt.Database.Tables
            SourceTables.Add(SourceTable.Name)
        Next

        Dim Row As dsReportMeta.ReportMetaRow = mobj_ReportMetaDataSet.ReportMeta.NewReportMetaRow()
        Row.FileName = ReportFile.Name
        Row.FilePath = ReportFile.FullName
        Row.Title = rpt.SummaryInfo.ReportTitle
        Row.Author = rpt.SummaryInfo.ReportAuthor
        Row.Comments = rpt.SummaryInfo.ReportComments
        Row.Keywords = rpt.SummaryInfo.KeywordsInReport
        Row.Subject = rpt.SummaryInfo.ReportSubject
        ' Parameter names and table names are each stored as one comma-separated string: for
        ' example, StartDate and EndDate become "StartDate, EndDate".
        Row.Parameters = String.Join(", ", Parameters)
        Row.RecordSelectionFormula = rpt.RecordSelectionFormula
        ' These columns are not read from the report and are always written blank.
        Row.GroupSelectionFormula = ""
        Row.Formulas = ""
        Row.SQL = ""
        Row.GroupBy = ""
        Row.SortBy = ""
        Row.SourceDataTables = String.Join(", ", SourceTables)
        Row.Custom = IsCustom
        ' Here DateChanged is the file's last write time, whereas UpdateLocalReportsMetaXMLRow
        ' stamps the current time.
        Row.DateChanged = ReportFile.LastWriteTime
        mobj_ReportMetaDataSet.ReportMeta.AddReportMetaRow(Row)

        rpt.Close()
    End Sub

    ''' <summary>
    ''' Writes the five summary fields from the row back into the .rpt at ReportPath and overwrites
    ''' that file; the XML cache is not touched. DBNull column values become empty strings through
    ''' ToString.
    ''' </summary>
    Public Sub SaveReportSummaryInformation(ReportPath As String, CurrentDataRow As dsReportMeta.ReportMetaRow)
        Try
            Dim rptVM As WC_ReportViewModel = New WC_ReportViewModel(ReportPath)

            rptVM.LoadReport()

            rptVM.Report.SummaryInfo.ReportAuthor = CurrentDataRow.Item("Author").ToString()
            rptVM.Report.SummaryInfo.ReportComments = CurrentDataRow.Item("Comments").ToString()
            rptVM.Report.SummaryInfo.ReportSubject = CurrentDataRow.Item("Subject").ToString()
            rptVM.Report.SummaryInfo.ReportTitle = CurrentDataRow.Item("Title").ToString()
            rptVM.Report.SummaryInfo.KeywordsInReport = CurrentDataRow.Item("Keywords").ToString()

            rptVM.Report.SaveAs(ReportPath, False)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the XML cache, updates every row whose file name matches FilePath's name (ignoring
    ''' case and surrounding spaces), and writes the cache back. Nothing happens unless both the
    ''' cache file and the report file exist.
    ''' </summary>
    Public Sub UpdateLocalReportsMetaXMLRow(FilePath As String, Comments As String, _
        Keywords As String, Title As String, Author As String, Subject As String, IsCustom As Boolean)
        Try
            Dim fi As New FileInfo(mstr_ReportsMetaXMLFilePath)
            Dim fiFile As New FileInfo(FilePath)
            Dim Updated As Boolean = False

            If fi.Exists = True And fiFile.Exists = True Then
                mobj_ReportMetaDataSet.Clear()
                mobj_ReportMetaDataSet.ReadXml(mstr_ReportsMetaXMLFilePath)
                If mobj_ReportMetaDataSet.Tables.Count > 0 Then
                    For Each Row As dsReportMeta.ReportMetaRow In mobj_ReportMetaDataSet.Tables(0).Rows
                        If Row.FileName.ToUpper.Trim = fiFile.Name.ToUpper.Trim Then
                            Row.BeginEdit()
                            Row.Comments = Comments
                            Row.FileName = fiFile.Name
                            Row.FilePath = fiFile.FullName
                            Row.Keywords = Keywords
                            Row.Custom = IsCustom
                            Row.Author = Author
                            Row.Title = Title
                            Row.Subject = Subject
                            Row.DateChanged = DateTime.Now
                            Row.EndEdit()
                            Updated = True
                        End If
                    Next
                End If
                If Updated = False Then
                    ' When no row matches, the report is opened and added with its own summary
                    ' information. In that case the Title, Author and other values passed in are
                    ' not used.
                    AddReportMetaDataRow(fiFile, IsCustom)
                End If
                mobj_ReportMetaDataSet.WriteXml(mstr_ReportsMetaXMLFilePath)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Runs only when the XML cache exists, so it never triggers a rebuild. The top item itself
    ''' gets no tooltip, only its ToolStripMenuItem descendants do, and separators and other item
    ''' types are skipped.
    ''' </summary>
    Public Sub AddToolTipsToReportsMenuItems(ReportsMainToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem)
        Try
            Dim fi As New FileInfo(mstr_ReportsMetaXMLFilePath)
            If fi.Exists = True Then
                Dim ds As dsReportMeta
                ' Passing False makes this read the existing XML instead of rescanning the report
                ' files.
                ds = GetReportsMetaDataSet(False)
                Dim i As Integer = 0
                Do Until i > ReportsMainToolStripMenuItem.DropDownItems.Count - 1
                    If TypeOf ReportsMainToolStripMenuItem.DropDownItems.Item(i) Is ToolStripMenuItem Then
                        LoopThruMenuDropDownItems(CType(ReportsMainToolStripMenuItem.DropDownItems.Item(i), ToolStripMenuItem), ds)
                    End If
                    i += 1
                Loop
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub LoopThruMenuDropDownItems(Item As ToolStripMenuItem, ds As dsReportMeta)
        Try
            ' Matches rows whose trimmed Title equals the trimmed menu text. If several rows
            ' match, the last one's Comments becomes the tooltip.
            Dim filter As String = "Trim(Title) = '" & Item.Text.Trim & "'"
            For Each dr As DataRow In ds.Tables(0).Select(filter)
                ' Turning off AutoToolTip makes the item show ToolTipText instead of its own text.
                Item.AutoToolTip = False
                Item.ToolTipText = dr.Item("Comments").ToString
            Next

            Dim i As Integer = 0
            ' Recurses depth-first into submenus, so every nested level gets the same lookup.
            Do Until i > Item.DropDownItems.Count - 1
                If TypeOf Item.DropDownItems.Item(i) Is ToolStripMenuItem Then
                    LoopThruMenuDropDownItems(CType(Item.DropDownItems.Item(i), ToolStripMenuItem), ds)
                End If
                i += 1
            Loop
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Function GetAllReportMenuTitles() As ArrayList
        Dim ary As New ArrayList
        Try
        Catch ex As Exception
            Throw ex
        End Try
        Return ary
    End Function

    Private Sub LoopThruMenuDropDownItemsToGetReportMenuTitle(Item As ToolStripMenuItem, ary As ArrayList)
        Try
            ary.Add(Item.Text)

            Dim i As Integer = 0
            Do Until i > Item.DropDownItems.Count - 1
                If TypeOf Item.DropDownItems.Item(i) Is ToolStripMenuItem Then
                    LoopThruMenuDropDownItemsToGetReportMenuTitle(CType(Item.DropDownItems.Item(i), ToolStripMenuItem), ary)
                End If
                i += 1
            Loop
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region " To release object "
    ''' <summary>
    '''   Releases the COM object repeatedly until its
    '''   reference count reaches zero.
    ''' </summary>
    Public Sub ReleaseCOMObject(ByVal comObject As Object)
        ' Marshal.ReleaseComObject throws ArgumentException when the object passed is not a COM
        ' object.
        Do
        Loop While Marshal.ReleaseComObject(comObject) <> 0

    End Sub
#End Region

End Class
