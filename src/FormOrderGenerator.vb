' Partial declaration of a Windows Forms order form that holds the designer's components
' container, the DataGridView columns, status-bar labels and payment-method controls, plus
' form-level state for the rest of the class: SharePoint client list objects, a string row buffer,
' a row index, two Boolean flags, a name string, an image and three promo strings. The imports
' make the SharePoint client object model, ZIP compression and ClosedXML workbook types available
' here.
Imports Microsoft.SharePoint.Client
Imports System.IO.Compression
Imports ClosedXML.Excel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormOrderGenerator
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these WithEvents lets methods of this partial class attach to the columns' events
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents colPromoName As DataGridViewTextBoxColumn
    Friend WithEvents colSale As DataGridViewTextBoxColumn
    Friend WithEvents colDescription As DataGridViewTextBoxColumn
    Friend WithEvents colCategory As DataGridViewTextBoxColumn
    Friend WithEvents Commission As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewImageColumn1 As DataGridViewImageColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents colCurrency As DataGridViewTextBoxColumn
    Friend WithEvents Col_Buy_Basic As DataGridViewTextBoxColumn
    Friend WithEvents Col_Buy_Promo As DataGridViewTextBoxColumn
    Friend WithEvents Col_RRP_basic As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents colSal As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents Column_Commission As DataGridViewTextBoxColumn
    Friend WithEvents LabelVIP As ToolStripStatusLabel
    Friend WithEvents LabelSleva As ToolStripStatusLabel
    Friend WithEvents PanelNote As Panel
    Friend WithEvents PanelPaymentMethod As Panel
    Friend WithEvents RadioButtonCashOnDelivery As RadioButton
    Friend WithEvents LabelPaymentMethod As Label
    Friend WithEvents RadioButtonBankTransfer As RadioButton
    Friend WithEvents tl10 As ToolStripButton
    Friend WithEvents colIm As DataGridViewImageColumn
    Friend WithEvents EAN As DataGridViewTextBoxColumn
    Friend WithEvents colSKU As DataGridViewTextBoxColumn
    Friend WithEvents cPName As DataGridViewTextBoxColumn
    Friend WithEvents colSiz As DataGridViewTextBoxColumn
    Friend WithEvents Counts As DataGridViewTextBoxColumn
    Friend WithEvents Price As DataGridViewTextBoxColumn
    Friend WithEvents PriceTotal As DataGridViewTextBoxColumn
    Friend WithEvents KlicOdb As DataGridViewTextBoxColumn

    ''' <summary>
    ''' These SharePoint client objects carry no data until a ClientContext has loaded them and run
    ''' ExecuteQuery.
    ''' </summary>
    Dim PolozkySeznamu As ListItemCollection
    Dim Polozka As ListItem

    ''' <summary>
    ''' Without type arguments, List here can only bind to the SharePoint client List type, since
    ''' the generic List(Of T) needs one.
    ''' </summary>
    Dim VybranyList As List
    Dim RadekDataGridu() As String

    ''' <summary>
    ''' Starts at 0, which is also the first valid grid row index.
    ''' </summary>
    Dim IndexRadku As Integer


    ''' <summary>
    ''' Both flags start False until code sets them.
    ''' </summary>
    Dim bolUlozeno As Boolean
    Dim bolXLSXsouborObsahujeRadky As Boolean
    Dim strJmenoRozpracovaneObjednavky As String
    Dim Obrazek As Image


    Dim PromoCOMMISSION As String
    Dim PromoBASIC As String
    Dim PromoPREORDER As String

End Class
