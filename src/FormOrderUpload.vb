' Declares the designer-side part of a Windows form, holding its state fields, its WithEvents
' controls and a constructor that builds those controls.
Imports Microsoft.SharePoint.Client
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.ComponentModel
Imports System.Runtime.InteropServices.ComTypes
Imports System.Windows.Forms.ComponentModel.Com2Interop
Imports ClosedXML.Excel


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormOrderUpload
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the 26 uppercase letters A to Z in order, so a zero-based position picks one letter,
    ''' e.g. position 2 gives "C".
    ''' </summary>
    Const ABECEDA As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"

    Dim strTableName As String
    Dim strTypCisla As String
    Dim strZdrojCeny As String

    ''' <summary>
    ''' Starts as False, the Boolean default, until code elsewhere in the class sets it.
    ''' </summary>
    Dim bolExistujiNeplatnePolozky As Boolean

    ''' <summary>
    ''' Stays Nothing until a collection of SharePoint list items is assigned to it.
    ''' </summary>
    Private PolozkySeznamu As Microsoft.SharePoint.Client.ListItemCollection

    ''' <summary>
    ''' Created together with the form, so one sorter instance serves the form for its whole life.
    ''' </summary>
    Dim lvwColumnSorter As New ListViewColumnSorter()

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in other parts of this class attach to these controls'
    ''' events.
    ''' </summary>
    Friend WithEvents PanelAmazon As Panel
    Friend WithEvents LabelAmazonSoubor As Label
    Friend WithEvents LabelVydejkaSoubor As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents ButtonOtevritGridVExcelu As Button
    Friend WithEvents LabelKomise As ToolStripStatusLabel
    Friend WithEvents DGdokumentyNEKOMISE As DataGridView
    Friend WithEvents DGdokumentyKOMISE As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents CheckBoxOdeslatKomisi As CheckBox
    Friend WithEvents CheckBoxOdeslatFakturaci As CheckBox
    Friend WithEvents CheckBoxRozkladKomiseFakturace As CheckBox

    ''' <summary>
    ''' Calling InitializeComponent creates the controls declared above; without it every WithEvents
    ''' field stays Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
