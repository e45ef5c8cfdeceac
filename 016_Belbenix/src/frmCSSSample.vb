''' <summary>
''' Shows a sample style sheet for overriding the web controls' CSS file (frmWebPreferences): one rule
''' for each of the twelve style classes that an overriding file must include, with the properties the
''' generated file writes, ready to copy.
''' </summary>
Public Class frmCSSSample
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Builds the sample once on load. Only these twelve names get a rule, so a new style class
    ''' must be added here.
    ''' </summary>
    Private Sub frmCSSSample_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lstr_Classes() As String = {"GeneralHeader", "GeneralBody", "GeneralHyperlink", "EventListHeader", "EventListBody", _
                                        "CalendarTitleStyle", "CalendarDayHeaderStyle", "CalendarDayStyle", "CalendarWeekendDayStyle", _
                                        "CalendarOtherMonthDayStyle", "CalendarTodayDayStyle", "CalendarSelectedDayStyle"}
        Dim sb As New System.Text.StringBuilder
        For Each lstr_Class As String In lstr_Classes
            sb.AppendLine("." & lstr_Class & " {")
            sb.AppendLine(vbTab & "color: #000000 ;")
            ' Grey is used for names ending in "Header" and for CalendarTitleStyle.
            ' CalendarDayHeaderStyle ends in "Style", so it gets white, as do all the other
            ' classes.
            sb.AppendLine(vbTab & "background: " & If(lstr_Class.EndsWith("Header") OrElse lstr_Class = "CalendarTitleStyle", "#DDDDDD", "#FFFFFF") & " ;")
            sb.AppendLine(vbTab & "font-family: Verdana, Arial, sans-serif ;")
            sb.AppendLine(vbTab & "font-style: normal ;")
            sb.AppendLine(vbTab & "font-variant: normal ;")
            ' Only GeneralHeader and EventListHeader are bold; CalendarTitleStyle shares their
            ' grey background but keeps normal weight.
            sb.AppendLine(vbTab & "font-weight: " & If(lstr_Class.EndsWith("Header"), "bold", "normal") & " ;")
            sb.AppendLine(vbTab & "font-size: 9pt ;")
            sb.AppendLine(vbTab & "text-align: left ;")
            sb.AppendLine(vbTab & "text-transform: none ;")
            ' GeneralHyperlink is the one class given an underline.
            sb.AppendLine(vbTab & "text-decoration: " & If(lstr_Class = "GeneralHyperlink", "underline", "none") & " ;")
            sb.AppendLine(vbTab & "border-width: 0px ;")
            sb.AppendLine(vbTab & "border-style: none ;")
            sb.AppendLine(vbTab & "border-color: #FFFFFF ;")
            sb.AppendLine("}")
            ' A blank line separates each rule from the next.
            sb.AppendLine()
        Next
        txtCSS.Text = sb.ToString
    End Sub

    ''' <summary>
    ''' Closing only discards the shown sample; nothing is written anywhere.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
