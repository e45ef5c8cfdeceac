' Declares the controls, dialogs and ADO.NET data components of a preferences form that inherits
' WC_WindowsForm, as one part of a partial class; the Imports let members of modULS and the
' SqlClient types be named without qualification. Tab controls and group boxes arrange many combo
' boxes and text boxes, most named for a style property such as font family, font size, font
' weight, text decoration, border style or border width, for headers, hyperlinks, body text,
' calendar parts and event lists. Four SqlDataAdapter fields sit beside three numbered sets of
' select, insert, update and delete SqlCommand fields and three typed dataset fields. A color
' dialog and a font dialog are declared alongside two ContextMenu fields. Every field starts as
' Nothing until an instance is assigned to it.
Imports Belbenix.modULS
Imports System.Data.SqlClient

Partial Public Class frmWebPreferences
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class bind to the dialog's events through Handles clauses,
    ''' and assigning a new instance to the field moves those handlers to it. Friend scope makes the
    ''' field reachable from anywhere in the same assembly, not only from this form.
    ''' </summary>
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Declared without an initializer, like ColorDialog1, so it stays Nothing until an instance is
    ''' assigned; calling ShowDialog on it before then throws a NullReferenceException.
    ''' </summary>
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtWelcomeMessage As System.Windows.Forms.TextBox
    ''' <summary>
    ''' SqlCommand1 and SqlConnection1 are standalone ADO.NET objects. A SqlCommand can execute only
    ''' once its Connection property refers to an open SqlConnection, so any use of SqlCommand1
    ''' depends on a connection being set and opened first.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' The three buttons are WithEvents so that Click handlers in this class can be attached with
    ''' Handles clauses; the declarations themselves give them no behaviour.
    ''' </summary>
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdDone As System.Windows.Forms.Button
    ''' <summary>
    ''' Five TabControl fields, numbered 1 to 5, hold the TabPage fields. A TabPage shows its child
    ''' controls only while it is the selected page of its parent TabControl.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' mnuColorLookUp and mnuFontLookUp use the older ContextMenu and MenuItem classes rather than
    ''' ContextMenuStrip. A single MenuItem field, MenuItem1 or MenuItem2, is declared right after
    ''' each one.
    ''' </summary>
    Friend WithEvents mnuColorLookUp As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFontLookUp As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage15 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage16 As System.Windows.Forms.TabPage
    Friend WithEvents ComboBox107 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox108 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox109 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents txtCSS As System.Windows.Forms.TextBox
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl4 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Header settings for the general style. Each ComboBox holds one property value. The three
    ''' color settings are free-text TextBoxes, so their type places no limit on the color text that
    ''' is entered.
    ''' </summary>
    Friend WithEvents txtGSHeaderBorderColor As System.Windows.Forms.TextBox
    Friend WithEvents ddGSHeaderBorderStyle As System.Windows.Forms.ComboBox
    Friend WithEvents ddGSHeaderTextFormation As System.Windows.Forms.ComboBox
    Friend WithEvents ddGSHeaderTextAlign As System.Windows.Forms.ComboBox
    Friend WithEvents ddGSHeaderBorderWidth As System.Windows.Forms.ComboBox
    Friend WithEvents ddGSHeaderTextDecoration As System.Windows.Forms.ComboBox
    Friend WithEvents ddGSHeaderFontWeight As System.Windows.Forms.ComboBox
    Friend WithEvents ddGSHeaderFontVariant As System.Windows.Forms.ComboBox
    Friend WithEvents ddGSHeaderFontSize As System.Windows.Forms.ComboBox
    Friend WithEvents ddGSHeaderFontStyle As System.Windows.Forms.ComboBox
    Friend WithEvents ddGSHeaderFontFamily As System.Windows.Forms.ComboBox
    Friend WithEvents txtGSHeaderForeColor As System.Windows.Forms.TextBox
    Friend WithEvents txtGSHeaderBackColor As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A SqlDataAdapter's Fill copies the rows returned by its SelectCommand into a DataSet. Its
    ''' Update sends each added, changed or deleted row back through InsertCommand, UpdateCommand or
    ''' DeleteCommand, and throws when the command needed for a row's state is Nothing.
    ''' </summary>
    Friend WithEvents daGeneralStyle As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ddGSBodyFontFamily As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox16 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox17 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox18 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox20 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox21 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox22 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox23 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox24 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox25 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox26 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox27 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox28 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    ''' <summary>
    ''' The ddECS font family combos cover six calendar parts: title, day header, day, weekend day,
    ''' other-month day and selected day. The ddELS combos cover two event-list parts, header and
    ''' body.
    ''' </summary>
    Friend WithEvents ddECSTitleFontFamily As System.Windows.Forms.ComboBox
    Friend WithEvents ddECSDayHeaderFontFamily As System.Windows.Forms.ComboBox
    Friend WithEvents ddECSDayFontFamily As System.Windows.Forms.ComboBox
    Friend WithEvents ddECSWeekendDayFontFamily As System.Windows.Forms.ComboBox
    Friend WithEvents ddECSOtherMonthDayFontFamily As System.Windows.Forms.ComboBox
    Friend WithEvents ddECSSelectedDayFontFamily As System.Windows.Forms.ComboBox
    Friend WithEvents ddELSHeaderFontFamily As System.Windows.Forms.ComboBox
    Friend WithEvents ddELSBodyFontFamily As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Each of the numbered command sets 1, 2 and 3 has a select, insert, update and delete
    ''' SqlCommand, matching the four commands a SqlDataAdapter can hold. The declarations alone do
    ''' not show which adapter uses which set.
    ''' </summary>
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand2 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' As a DataSet subclass, this typed dataset keeps rows in memory with their RowState. An
    ''' adapter's Update reads that state to choose the insert, update or delete command for each
    ''' row.
    ''' </summary>
    Friend WithEvents DsWebPreferencesEventListStyle1 As dsWebPreferencesEventListStyle
    ''' <summary>
    ''' A separate adapter from daEventCalendarStyle. Update on one adapter acts only on the DataSet
    ''' or DataTable passed to it, so saving one style area does not write the other's rows.
    ''' </summary>
    Friend WithEvents daEventListStyle As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents daEventCalendarStyle As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsWebPreferencesEventCalendarStyle1 As dsWebPreferencesEventCalendarStyle
    Friend WithEvents TabPage17 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents Label161 As System.Windows.Forms.Label
    ''' <summary>
    ''' The ten ddGSHyperlink combo boxes match the ten ddGSHeader combo boxes one for one, in the
    ''' same declaration order. The second pair is named TextTransformation in the hyperlink set and
    ''' TextFormation in the header set, so a search by name must try both.
    ''' </summary>
    Friend WithEvents ddGSHyperlinkBorderStyle As System.Windows.Forms.ComboBox
    Friend WithEvents ddGSHyperlinkTextTransformation As System.Windows.Forms.ComboBox
    Friend WithEvents ddGSHyperlinkTextAlign As System.Windows.Forms.ComboBox
    Friend WithEvents ddGSHyperlinkBorderWidth As System.Windows.Forms.ComboBox
    Friend WithEvents ddGSHyperlinkTextDecoration As System.Windows.Forms.ComboBox
    Friend WithEvents ddGSHyperlinkFontWeight As System.Windows.Forms.ComboBox
    Friend WithEvents ddGSHyperlinkFontVariant As System.Windows.Forms.ComboBox
    Friend WithEvents ddGSHyperlinkFontSize As System.Windows.Forms.ComboBox
    Friend WithEvents ddGSHyperlinkFontStyle As System.Windows.Forms.ComboBox
    Friend WithEvents ddGSHyperlinkFontFamily As System.Windows.Forms.ComboBox
    Friend WithEvents DsWebPreferencesGeneralStyle1 As dsWebPreferencesGeneralStyle
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents TabPage18 As System.Windows.Forms.TabPage
    Friend WithEvents daWebSettings As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents TabControl5 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage19 As System.Windows.Forms.TabPage
    Friend WithEvents txtHighLightBoxColor As System.Windows.Forms.TextBox
    Friend WithEvents Label162 As System.Windows.Forms.Label
    Friend WithEvents Label163 As System.Windows.Forms.Label
    Friend WithEvents txtIRReportCode As System.Windows.Forms.TextBox
    ''' <summary>
    ''' dsDirectoryFormats, declared just after, is an untyped DataSet with one table and two
    ''' columns. That is the shape a ComboBox needs to bind one column as DisplayMember and the
    ''' other as ValueMember.
    ''' </summary>
    Friend WithEvents ddDirectoryFormat As System.Windows.Forms.ComboBox
    Friend WithEvents dsDirectoryFormats As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn

    ''' <summary>
    ''' Unlike the control fields, this field is Private and not WithEvents, so no Handles clause
    ''' can bind to it and code outside the class cannot reach it. It is Nothing until assigned, so
    ''' any code that reads it must allow for that.
    ''' </summary>
    Private mobj_ColorTextBoxToPopulate As TextBox
    ''' <summary>
    ''' Because this field is separate from mobj_ColorTextBoxToPopulate, a font target and a color
    ''' target can be held at the same time without one replacing the other.
    ''' </summary>
    Private mobj_FontTextBoxToPopulate As TextBox
End Class
