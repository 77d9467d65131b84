Imports System.Security.Permissions
Imports Microsoft.SharePoint.Client
Imports ClosedXML.Excel
Imports ClosedXML
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormOfferGenerator
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Col_RRP_basic As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents colSal As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents Column_Commission As DataGridViewTextBoxColumn
    Friend WithEvents cMATERIAL_DESC As DataGridViewTextBoxColumn
    Friend WithEvents cMATERIAL_CODE As DataGridViewTextBoxColumn

    ''' <summary>
    ''' In the SharePoint Client Object Model this collection holds no data until it has been loaded
    ''' and the client context has run ExecuteQuery; enumerating it before then throws.
    ''' </summary>
    Dim PolozkySeznamu As ListItemCollection

    ''' <summary>
    ''' A field read through the item's indexer must have been part of the load; reading a field
    ''' that was not retrieved throws instead of returning Nothing.
    ''' </summary>
    Dim Polozka As ListItem

    Dim VybranyList As List

    Dim RadekDataGridu As String()

    ''' <summary>
    ''' Starts at 0, which is also the index of the first grid row, so 0 alone does not show that a
    ''' row was picked.
    ''' </summary>
    Dim IndexRadku As Integer

    ''' <summary>
    ''' False until set, so a new form counts as not saved.
    ''' </summary>
    Dim bolUlozeno As Boolean

    ''' <summary>
    ''' False until set, so no rows are assumed before any have been written.
    ''' </summary>
    Dim bolXLSXsouborObsahujeRadky As Boolean

    ''' <summary>
    ''' Nothing until assigned; VB's = and String.IsNullOrEmpty treat Nothing like "", but calling
    ''' .Length or another member on it throws.
    ''' </summary>
    Dim strJmenoRozpracovaneObjednavky As String

    ''' <summary>
    ''' Image is IDisposable, so replacing this reference without disposing the previous image keeps
    ''' its GDI+ resources until finalization.
    ''' </summary>
    Dim Obrazek As System.Drawing.Image

    'vyuziva nastaveni SelectionStrategy v backgroundWorker1 kdy DefaultTable v StatusStripOffer plati pro vsechny hodnoty 
    'kromě toho pokud je ve StatusStripOffer hodnota All_Vse, tak BackgroundWorker1 celý objem načte
    'D00000091 11.4.22

    'D00000100 20.4.2022 zapojeni PromoAkci nahrazuje dotazování podle DatumOD a DatumDO 
    Dim PromoCOMMISSION As String
    Dim PromoBASIC As String
    Dim PromoPREORDER As String

End Class
