' Holds the form's constructor, designer-style disposal, one shared SharePoint CamlQuery, and
' fixed text labels for an "all" choice, season values and yes/no discount values.
Imports Microsoft.SharePoint.Client
Imports System.Data.SqlClient
Imports ClosedXML.Excel
Imports System.IO.Compression

Partial Public Class FormOrderGenerator
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Poznámka: Následující procedura je požadována Návrhářem Windows Form
    'Může být upravena prostřednictvím Návrháře Windows Form.  
    'Neupravovat pomocí editoru zdrojového kódu.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base disposal still runs if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

#Region " --- globals quick forms --- "
    ''' <summary>
    ''' Form-level field, so one query object persists across calls.
    ''' </summary>
    Dim CQdotaz As New CamlQuery

    Dim All_Vse As String = "[all]"

    Dim SezonaNeuvedena As String = "[out of season]"
    ''' <summary>
    ''' The trailing space is part of the stored value, unlike the bracketed labels.
    ''' </summary>
    Dim SezonaLeto As String = "Summer "
    Dim SezonaZima As String = "Winter "

    Dim SlevaANO As String = "Yes"
    Dim SlevaNE As String = "No"


#End Region

End Class
