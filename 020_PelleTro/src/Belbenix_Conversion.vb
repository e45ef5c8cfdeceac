' Declares the SQL commands, SQL data adapters and typed datasets that this partial component
' class holds as fields, grouped by web menu, event sponsors, web content type, affiliation, event
' sign-ups and event attendees. Because they are declared WithEvents, methods elsewhere in the
' class can handle their events through Handles clauses.
#Region " Imports "

Imports System.Data.SqlClient
Imports WelviNo.DataStructure
Imports System.Drawing
Imports Excel = Microsoft.Office.Interop.Excel ' add reference to Microsoft Excel 15.0 Object Library 
Imports System.Windows
Imports System.Windows.Forms
Imports Belbenix_Ext.modODBCShim
Imports Belbenix_Ext.modExcelShim


#End Region

Partial Public Class Belbenix_Conversion
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The typed datasets come from the PelleTro namespace. Friend access lets any code in the same
    ''' assembly read or replace these fields.
    ''' </summary>
    Friend WithEvents SqlSelectCommand45 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daWebMenu As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents DsWebMenu1 As PelleTro.dsWebMenu
    Friend WithEvents SqlSelectCommand46 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daEventSponsors As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents DsEventSponsors1 As PelleTro.dsEventSponsors
    Friend WithEvents SqlSelectCommand47 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daWebContentType As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents DsWebContentType1 As PelleTro.DsWebContentType
    Friend WithEvents DsAffiliation1 As PelleTro.dsAffiliation1
    Friend WithEvents daEventSignUpsHT As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand5 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsEventSignUpsHT1 As PelleTro.dsEventSignUpsHT
    Friend WithEvents SqlSelectCommand48 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daEventAttendeesHT As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents DsEventAttendeesHT1 As PelleTro.dsEventAttendeesHT

#End Region
End Class
