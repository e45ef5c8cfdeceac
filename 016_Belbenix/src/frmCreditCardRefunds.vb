' Declares part of a designer-generated credit card refunds form: grid columns and cells for
' voided, transaction response and ARB values, a bound dataset, a refund mode and four ID lists.
Imports Xceed.Grid
Imports Xceed.Editors
Imports WC_Web
Imports Newtonsoft.Json
Imports System.Web.Services.Protocols
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCreditCardRefunds
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each column is paired with a data cell in the row template and a header cell in the column
    ''' manager row; WithEvents lets handlers attach through Handles clauses.
    ''' </summary>
    Friend WithEvents colVoided As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1Voided As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Voided As Xceed.Grid.ColumnManagerCell
    Friend WithEvents colBelbenixTransactionResponse As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1BelbenixTransactionResponse As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1BelbenixTransactionResponse As Xceed.Grid.ColumnManagerCell
    Friend WithEvents DsCCPayments21 As dsCCPayments2
    Friend WithEvents colARB As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1ARB As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1ARB As Xceed.Grid.ColumnManagerCell

    Private mobj_CreditCardRefundMode As CreditCardRefundModeEnum

    ''' <summary>
    ''' These ArrayLists hold untyped objects and are not created here, so each stays Nothing until
    ''' assigned.
    ''' </summary>
    Private mary_WebInputResponseIDs As ArrayList
    Private mary_ReturnIDs As ArrayList
    Private mary_ReturnNotRefundedIDs As ArrayList
    Private mary_EventSignUpHTIDs As ArrayList

End Class
