' Toolbar handlers bring a filter or view panel to the front and keep the toolbar buttons' checked
' states in step with what is shown. Filter buttons pass a number to subNastavitTlacitkaFiltru,
' and view buttons rearrange SplitContainerListPlusDetail or PanelOrder before calling the list or
' view helpers. subGenerateHTML exports the order items: it removes any old output file, builds
' markup from DGpolozky via GridViewToHtmlTable and writes it out.
Imports System.IO

Partial Public Class FormOrderGenerator
    Inherits System.Windows.Forms.Form

    Private Sub TlSEASON_Click(sender As Object, e As EventArgs) Handles tlSEASON.Click
        PanelSeason.BringToFront()
        ' The number picks which filter button ends up checked: 2 is season, 3 model, 4 offer, 5
        ' sale.
        subNastavitTlacitkaFiltru(2)
    End Sub
    Private Sub TlMODEL_Click(sender As Object, e As EventArgs) Handles tlMODEL.Click
        PanelStyle.BringToFront()
        subNastavitTlacitkaFiltru(3)
    End Sub
    Private Sub TlOFFER_Click(sender As Object, e As EventArgs) Handles tlOFFER.Click
        PanelPromo.BringToFront()
        subNastavitTlacitkaFiltru(4)
    End Sub
    Private Sub TlSALE_Click(sender As Object, e As EventArgs) Handles tlSALE.Click
        PanelSale.BringToFront()
        subNastavitTlacitkaFiltru(5)
    End Sub

    Private Sub Tl6_Click(sender As Object, e As EventArgs) Handles tl6.Click
        ' While tl9 is checked, the detail panel is collapsed so only the list shows; otherwise
        ' both halves are visible.
        If tl9.Checked = True Then
            SplitContainerListPlusDetail.Panel2Collapsed = True
        Else
            SplitContainerListPlusDetail.Panel2Collapsed = False
        End If
        SplitContainerListPlusDetail.Dock = DockStyle.Fill
        SplitContainerListPlusDetail.BringToFront()
        subNastavitTlacitkaSeznamu(6)
    End Sub

    Private Sub Tl7_Click(sender As Object, e As EventArgs) Handles tl7.Click
        ' This mirrors Tl6: with tl9 checked, the list half collapses and only the detail grid
        ' remains.
        If tl9.Checked = True Then
            SplitContainerListPlusDetail.Panel1Collapsed = True
        Else
            SplitContainerListPlusDetail.Panel1Collapsed = False
        End If
        SplitContainerListPlusDetail.Dock = DockStyle.Fill
        SplitContainerListPlusDetail.BringToFront()
        subNastavitTlacitkaSeznamu(7)
        ' If DGDetail has no rows or fewer than six columns, DGDetail(5, 0) throws; the error is
        ' ignored so the view switch still completes. Otherwise the cursor lands in column 5 of
        ' the first row.
        On Error Resume Next
        DGDetail.Focus()
        DGDetail.CurrentCell = DGDetail(5, 0)
    End Sub

    Private Sub Tl8_Click(sender As Object, e As EventArgs) Handles tl8.Click
        PanelOrder.Dock = DockStyle.Fill
        PanelOrder.BringToFront()
        subNastavitTlacitkaSeznamu(8)
    End Sub

    Private Sub Tl9_Click(sender As Object, e As EventArgs) Handles tl9.Click
        subNastavitTlacitkaZobrazeni(9)

        ' After switching to single-panel mode, clicking tl6 applies it at once, showing the list
        ' alone.
        tl6.PerformClick()

    End Sub


    Private Sub Tl10_Click(sender As Object, e As EventArgs) Handles tl10.Click

        SplitContainerListPlusDetail.Dock = DockStyle.Fill
        SplitContainerListPlusDetail.Panel1Collapsed = False
        SplitContainerListPlusDetail.Panel2Collapsed = False
        ' Divides the two panels evenly, for example a width of 1000 puts the splitter at 500.
        SplitContainerListPlusDetail.SplitterDistance = CInt(SplitContainerListPlusDetail.Width / 2)
        SplitContainerListPlusDetail.BringToFront()

        subNastavitTlacitkaZobrazeni(10)
    End Sub

    Private Sub tlPartnerDetail_Click(sender As Object, e As EventArgs) Handles tlPartnerDetail.Click

        Try
            Me.Cursor = Cursors.WaitCursor

            ' The partner key travels to the dialog in its Tag and also appears in the window
            ' title.
            FormNovyZakaznik.Tag = LabelKlicOdb.Text

            FormNovyZakaznik.Text = "Partner details (" & FormNovyZakaznik.Tag & ")"

            FormNovyZakaznik.ButtonVytvoritZakaznika.Text = "PARTNER DETAILS"
            ' Both action buttons are hidden so the dialog only presents the partner's details.
            FormNovyZakaznik.ButtonVytvoritZakaznika.Visible = False
            FormNovyZakaznik.ButtonDelete.Visible = False

            FormNovyZakaznik.ShowDialog()


        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "ButtonDetail_Click")
        Finally
            ' Runs even when the dialog throws, so the wait cursor never stays on.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' All five filter buttons are cleared first, so at most one stays checked; a number outside
    ''' 1–5 leaves none checked.
    ''' </summary>
    Private Sub subNastavitTlacitkaFiltru(CisloTlacitka As Byte)
        On Error Resume Next

        tlCATEGORY.Checked = False
        tlSEASON.Checked = False
        tlMODEL.Checked = False
        tlOFFER.Checked = False
        tlSALE.Checked = False

        Select Case CisloTlacitka
            Case 1
                tlCATEGORY.Checked = True
            Case 2
                tlSEASON.Checked = True
            Case 3
                tlMODEL.Checked = True
            Case 4
                tlOFFER.Checked = True
            Case 5
                tlSALE.Checked = True
        End Select

    End Sub


    ''' <summary>
    ''' Only 9 or 10 checks a view button. Choosing 10 also checks tl6 and tl7 and unchecks tl8,
    ''' since the split view shows list and detail together. DoEvents lets the new states repaint
    ''' before the caller continues.
    ''' </summary>
    Private Sub subNastavitTlacitkaZobrazeni(CisloTlacitka As Byte)
        On Error Resume Next

        tl9.Checked = False
        tl10.Checked = False

        Select Case CisloTlacitka
            Case 9
                tl9.Checked = True

            Case 10
                tl10.Checked = True
                tl6.Checked = True
                tl7.Checked = True
                tl8.Checked = False

        End Select

        Application.DoEvents()
    End Sub

    Private Sub TlOrderHistory_Click(sender As Object, e As EventArgs) Handles tlOrderHistory.Click
        On Error Resume Next
        ' Opens the HISTORY folder under KorenovaSlozka through the shell, and any failure is
        ' silently skipped.
        Process.Start("file:///" & KorenovaSlozka & "/HISTORY")
    End Sub


    Private Sub subGenerateHTML(strOutputFile As String)


        Try

            '   -- generate html

            If File.Exists(strOutputFile) Then
                ' The old file is removed before generating, so an empty result leaves no file at
                ' all.
                File.Delete(strOutputFile)
                Application.DoEvents()
            End If


            Dim html As String = GridViewToHtmlTable(DGpolozky)
            If html = "" Then
                Exit Sub
            End If


            ' False means overwrite rather than append.
            My.Computer.FileSystem.WriteAllText(strOutputFile, html, False)
            Application.DoEvents()



        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "subGenerateHTML")
        End Try
    End Sub


    ''' <summary>
    ''' Columns and rows are read from DGpolozky. A row whose column 1 holds "=" is treated as the
    ''' totals row, and every other row becomes an item row with an image cell.
    ''' </summary>
    Private Function GridViewToHtmlTable(ListViewSeznam As DataGridView) As String

        Dim RadekSumar As String

        ' -- sestavit Text pro File
        Dim TextHTML As String

        TextHTML = "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf

        TextHTML &= "<head>" & vbCrLf
        TextHTML &= "<meta content = 'text/html; charset=utf-8' http-equiv='Content-Type' />" & vbCrLf
        TextHTML &= "<title>SELTALIO</title>" & vbCrLf

        TextHTML &= "<style type = 'text/css' >" & vbCrLf

        TextHTML &= ".zahlavi {color: white ; background-color: green ; font-weight: normal; height: 50px}" & vbCrLf
        TextHTML &= ".tabulka {font-family: Tahoma;font-size: 12pt;color: #333333;text-align: left;width: 100%;}" & vbCrLf
        TextHTML &= ".obrazek {Color:  #808080;text-align: left;width: 80px;height: 135px;margin-bottom: 10px;}" & vbCrLf

        TextHTML &= ".bunka {border-bottom-style: dotted;border-bottom-width: 1px;border-bottom-color: #CCCCCC;padding-top: 10px;padding-bottom: 10px; padding-left: 20px}" & vbCrLf


        TextHTML &= "</style>" & vbCrLf
        TextHTML &= "</head>" & vbCrLf

        TextHTML &= "<body>" & vbCrLf

        TextHTML &= "<table Class='tabulka'>" & vbCrLf

        ' -- generate HEADER

        TextHTML &= "<tr>" & vbCrLf

        ' Produces one header cell per grid column, in display order.
        For Each column As DataGridViewColumn In DGpolozky.Columns

            TextHTML += "<th class=""zahlavi"">" & column.HeaderText & "</th>"

        Next

        TextHTML &= "</tr>" & vbCrLf


        ' -- ITEMS

        Dim Zalistime As String

        For Each row As DataGridViewRow In DGpolozky.Rows


            ' For the totals row, seven empty cells pad the line so the label and column 7's value
            ' line up near the end. When LabelSleva is visible, its Tag supplies the discount, for
            ' example 10 gives "TOTAL (10%OFF) :".
            If row.Cells(1).Value = "=" Then

                TextHTML &= "<tr class=""zahlavi"">" & vbCrLf
                RadekSumar += "<td><td><td><td><td><td><td Class='bunka'>" & If(LabelSleva.Visible, "TOTAL (" & LabelSleva.Tag & "%OFF) :", "TOTAL:") & "<td Class='bunka'>" & row.Cells(7).Value & "<td>"
                TextHTML &= RadekSumar
                TextHTML &= "</tr>" & vbCrLf

            Else

                ' row.Tag holds a local image path. The ICO folder prefix under KorenovaSlozka is
                ' swapped for a web prefix so the image points online. A row with no Tag throws
                ' here, and subGenerateHTML's Catch reports it.
                Zalistime = row.Tag.ToString.Replace(KorenovaSlozka & "\ICO\", "http://media.dorberia.com/ico/mid-")


                TextHTML &= "<tr>" & vbCrLf

                RadekSumar &= "<td Class='bunka'>"
                ' The image links to itself; only the img source gets the extra query string.
                RadekSumar &= "<a href='" & Zalistime & "' target='_blank'><img src='" & Zalistime & "?bg=w'/></a>"
                RadekSumar += "<td Class='bunka'>" & row.Cells(1).Value
                RadekSumar += "<td Class='bunka'>" & row.Cells(2).Value
                RadekSumar += "<td Class='bunka'>" & row.Cells(3).Value
                RadekSumar += "<td Class='bunka'>" & row.Cells(4).Value
                RadekSumar += "<td Class='bunka'>" & row.Cells(5).Value
                RadekSumar += "<td Class='bunka'>" & row.Cells(6).Value
                RadekSumar += "<td Class='bunka'>" & row.Cells(7).Value

                ' The last cell of each item row repeats the partner key.
                RadekSumar &= "<td Class='bunka'>" & LabelKlicOdb.Text


                TextHTML &= RadekSumar
                TextHTML &= "</tr>" & vbCrLf
                ' Cleared after each item so the next row, including the totals row, starts from
                ' an empty string.
                RadekSumar = ""

            End If
        Next


        TextHTML &= "</table>" & vbCrLf

        TextHTML &= "</body>" & vbCrLf

        ' The generation time is added below the table in day/month/year 24-hour form.
        TextHTML &= "<span Class=""tabulka""><br /><br /><br />Generated on: " & (Date.Now.ToString("dd/MM/yyyy HH:mm:ss")) & "</span>" & vbCrLf

        TextHTML &= "</html>"

        Return TextHTML

    End Function

End Class
