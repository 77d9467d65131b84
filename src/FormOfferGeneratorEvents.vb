' Filters the full catalogue grid into the selection grid, turns selected catalogue rows into
' offer rows with their sizes taken from a downloaded stock workbook, and writes the offer grid
' out as an HTML page. Load runs the optional dealer dialog and then subNacistINI, and Shown calls
' subNacistSeznam before revealing the split containers. The toolbar handlers switch the filter
' panels and choose which of the two grids the split container shows. The green back colour set by
' the cart button is the only thing GridViewToHtmlTable uses to pick rows, so the two must agree
' on it.
Imports System.IO
Imports ClosedXML.Excel
Imports SeltaLio.ModuleGlobal

Partial Public Class FormOfferGenerator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds DGSeznamVyber from DGSeznamKomplet, keeping a row only when all five tests pass. A
    ''' test passes outright when its status-label value equals All_Vse. Category is a prefix match
    ''' on cell 12, season a substring match on cell 8, and offer, style and sale are equality tests
    ''' on cells 9, 1 and 10. For example, with category "A" and every other filter All_Vse, a row
    ''' whose cell 12 is "AB" is copied and one with "BA" is not.
    ''' </summary>
    Private Sub subFiltruj()

        Try
            Me.Cursor = Cursors.WaitCursor

            Dim strCategory As String = ToolStripStatusLabelCategory.Text
            Dim strSeason As String = ToolStripStatusLabelSeason.Text
            Dim strOffer As String = ToolStripStatusLabelOffer.Text
            Dim strStyle As String = ToolStripStatusLabelStyle.Text
            Dim strSale As String = ToolStripStatusLabelSale.Text

            Dim A As Boolean
            Dim B As Boolean
            Dim C As Boolean
            Dim D As Boolean
            Dim E As Boolean

            ProgressBar.Value = 0
            ' The loop adds one per row, so Value ends at Rows.Count, which stays below Maximum
            ' (Rows.Count + 1) and can never overflow the bar.
            ProgressBar.Maximum = DGSeznamKomplet.Rows.Count + 1

            ' The grid is hidden while it is rebuilt and is shown again in Finally, even when the
            ' loop throws part way.
            DGSeznamVyber.Visible = False
            DGSeznamVyber.Rows.Clear()

            Dim Updaterow As DataGridViewRow = New DataGridViewRow

            For Each RaF As DataGridViewRow In DGSeznamKomplet.Rows

                ' nejdriv otestujeme kategorii
                If strCategory = All_Vse Then
                    A = True
                Else
                    A = IIf(RaF.Cells(12).Value.StartsWith(strCategory), True, False)
                End If

                ' pak otestujeme sezonu
                If strSeason = All_Vse Then
                    B = True
                Else
                    B = IIf(RaF.Cells(8).Value.Contains(strSeason), True, False)
                End If

                ' pak otestujeme NABIDKU
                If strOffer = All_Vse Then
                    C = True
                Else
                    ' When LabelKomise is visible, COMMISSION and BASIC@STANDARD both need cell 9
                    ' to be "BASIC@STANDARD" and are told apart by the boolean in cell 13: True
                    ' means commission and False means plain basic. Any other offer compares cell
                    ' 9 directly.
                    If LabelKomise.Visible Then
                        If strOffer = "COMMISSION" Then
                            C = If(RaF.Cells(9).Value = "BASIC@STANDARD" And RaF.Cells(13).Value = True, True, False)
                        ElseIf strOffer = "BASIC@STANDARD" Then
                            C = If(RaF.Cells(9).Value = "BASIC@STANDARD" And RaF.Cells(13).Value = False, True, False)
                        Else
                            C = IIf(RaF.Cells(9).Value = strOffer, True, False)
                        End If
                    Else

                        C = IIf(RaF.Cells(9).Value = strOffer, True, False)
                    End If

                End If

                ' pak otestujeme STYL
                If strStyle = All_Vse Then
                    D = True
                Else
                    D = IIf(RaF.Cells(1).Value = strStyle, True, False)
                End If

                ' pak SALE
                If strSale = All_Vse Then
                    E = True
                Else
                    E = IIf(RaF.Cells(10).Value = strSale, True, False)
                End If

                ' All five flags are reset for every row above, so no value carries over from the
                ' previous row.
                If A = True And B = True And C = True And D = True And E = True Then
                    ' The loop copies every cell value into the clone by column index, so the
                    ' added row carries the catalogue row's data.
                    Updaterow = CType(RaF.Clone, DataGridViewRow)
                    For Each oCell As DataGridViewCell In RaF.Cells
                        Updaterow.Cells(oCell.ColumnIndex).Value = oCell.Value
                    Next
                    ' For a commission offer, the row picture is redrawn onto a new 50×70 bitmap
                    ' with the LabelKomise image drawn at y = 55, so the badge overlays the bottom
                    ' 15 pixels. Obrazek gets a new bitmap for each matching row.
                    If ToolStripStatusLabelOffer.Tag = "COMMISSION" Then
                        Obrazek = New Bitmap(50, 70)
                        Using objGraphics As Graphics = Graphics.FromImage(Obrazek)
                            objGraphics.DrawImage(Updaterow.Cells(0).Value, 0, 0)
                            objGraphics.DrawImage(LabelKomise.Image, 0, 55)
                        End Using
                        Updaterow.Cells(0).Value = Obrazek
                    End If
                    DGSeznamVyber.Rows.Add(Updaterow)
                End If

                With ProgressBar
                    .Value += 1
                    LabelInfo.Text = "filtering ..."
                    ' DoEvents lets the progress bar repaint during a long loop, but it also lets
                    ' other queued UI events run mid-filter.
                    Application.DoEvents()
                End With

            Next

            ' With 12 matching rows in English mode this gives "12 Items", and for a commission
            ' offer "COMMISSION: 12 Items", using the PromoCOMMISSION value set in Load.
            LabelFilter.Text = CStr(DGSeznamVyber.Rows.Count) & If(PrelozitDoCZ, " položek", " Items")
            If ToolStripStatusLabelOffer.Tag = "COMMISSION" Then
                LabelFilter.Text = PromoCOMMISSION & ": " & LabelFilter.Text
            End If

            ' Each filter label carries the current value, and only the labels whose filter is not
            ' All_Vse are shown.
            ToolStripStatusLabelFilter1.Text = If(PrelozitDoCZ, "KATEGORIE: ", "CATEGORY: ") & strCategory
            ToolStripStatusLabelFilter1.Visible = IIf(strCategory = All_Vse, False, True)
            ToolStripStatusLabelFilter2.Text = If(PrelozitDoCZ, "SEZÓNA: ", "SEASON: ") & strSeason
            ToolStripStatusLabelFilter2.Visible = IIf(strSeason = All_Vse, False, True)
            ToolStripStatusLabelFilter3.Text = If(PrelozitDoCZ, "-", "-") & ToolStripStatusLabelOffer.Text
            ToolStripStatusLabelFilter3.Visible = IIf(strOffer = All_Vse, False, True)
            ToolStripStatusLabelFilter4.Text = If(PrelozitDoCZ, "STYL: ", "STYLE: ") & strStyle
            ToolStripStatusLabelFilter4.Visible = IIf(strStyle = All_Vse, False, True)
            ToolStripStatusLabelFilter5.Text = If(PrelozitDoCZ, "SLEVA: ", "SALE: ") & strSale
            ToolStripStatusLabelFilter5.Visible = IIf(strSale = All_Vse, False, True)

            ' Clicking tl6 after filtering switches the view to the selection list.
            tl6.PerformClick()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subFiltruj")
        Finally
            Me.Cursor = Cursors.Default
            DGSeznamVyber.Visible = True
            ProgressBar.Value = 0
            LabelInfo.Text = ""
            Application.DoEvents()
        End Try

    End Sub

    ''' <summary>
    ''' The three promo names are set before anything else because subFiltruj and other code compare
    ''' against them. If FormDealer leaves Tag as "UKONCIT", the form is disposed and subNacistINI
    ''' never runs.
    ''' </summary>
    Private Sub FormOfferGenerator_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PromoBASIC = "BASIC"
        PromoCOMMISSION = "COMMISSION"
        PromoPREORDER = "PREORDER"
        ' A Dealer.ini file switches on dealer mode, except in the demo version; the dealer picks
        ' the partner first, and FormDealer sets Tag to "UKONCIT" when none was picked.
        If System.IO.File.Exists(KorenovaSlozka & "\Dealer.ini") And Not DEMOVERZE Then
            bolDealerVerze = True
            ' The INI subfolder is created before FormDealer is shown and before subNacistINI is
            ' called.
            If Not Directory.Exists(KorenovaSlozka & "\INI") Then Directory.CreateDirectory(KorenovaSlozka & "\INI")
            FormDealer.ShowDialog()
            If Me.Tag = "UKONCIT" Then
                Me.Dispose()
                Exit Sub
            End If
        End If
        subNacistINI()
    End Sub

    ''' <summary>
    ''' Shown fires after Load, so the list is loaded once the window exists. The split containers
    ''' stay hidden until that load has returned.
    ''' </summary>
    Private Sub FormOfferGenerator_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        subNacistSeznam()
        SplitContainerHlavni.Visible = True
        SplitContainerListPlusDetail.Visible = True
    End Sub

    ''' <summary>
    ''' Closing disposes this form and brings FormUvod back.
    ''' </summary>
    Private Sub FormOfferGenerator_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        MyBase.Dispose()
        FormUvod.Show()
    End Sub

    ''' <summary>
    ''' Each selected catalogue row becomes a green offer row: picture (its ICO file in Tag), style,
    ''' model name (material description in Tag), category, the sizes in the Tag of cell 4, the
    ''' buying, promo and retail prices and the material codes in the Tag of cell 9, with the item in
    ''' Tag. One row per size follows from the stock report that Order Upload checks against: the
    ''' report's rows whose ITEM begins with the item, as EAN, ITEM, size and pieces.
    ''' </summary>
    Private Sub ButtonAddToCart_Click(sender As Object, e As EventArgs) Handles ButtonAddToCart.Click
        Try
            Cursor = Cursors.WaitCursor
            ' The stock workbook is downloaded again on every click into STOCK.xlsx beside the
            ' executable, replacing the previous copy.
            SouborStockStatus = Application.StartupPath & "\STOCK.xlsx"
            subDownloadSoubor("/sites/INTERNAL/objednavky/_STOCK_STATUS_/STOCKREPORT_NORMAL.xlsx", SouborStockStatus)
            ' The used rows of the first worksheet are read once, before the loop, so every
            ' selected row filters the same in-memory list.
            Dim RadkySkladu = New XLWorkbook(SouborStockStatus).Worksheet(1).RowsUsed().ToList()
            For Each r As DataGridViewRow In DGSeznamVyber.SelectedRows
                ' Column 4 of the stock row is prefix-matched against the item in cell 3. For
                ' example, item "X1" matches "X1-38" and "X1-40", while "AX1" does not match.
                Dim Velikosti = RadkySkladu.Where(Function(v) v.Cell(4).GetString().StartsWith(CStr(r.Cells(3).Value))).ToList()
                With DGpolozky.Rows(DGpolozky.Rows.Add(r.Cells(0).Value, r.Cells(1).Value, r.Cells(2).Value, r.Cells(12).Value, Nothing, Nothing, r.Cells(5).Value, r.Cells(6).Value, r.Cells(7).Value))
                    .Cells(0).Tag = fceStahnoutObrazek(r.Cells(3).Value, "ico", strSlozkaObrazku)
                    .Cells(2).Tag = r.Cells(14).Value
                    .Cells(4).Tag = String.Join(", ", Velikosti.Select(Function(v) v.Cell(3).GetString()))
                    .Cells(9).Tag = r.Cells(15).Value
                    .Tag = r.Cells(3).Value
                    ' The green colour marks header rows. GridViewToHtmlTable exports only green
                    ' rows, so the size rows added below, which keep the default colour, never
                    ' reach the HTML.
                    .DefaultCellStyle.BackColor = Color.Green
                End With
                ' The size rows are appended straight after their header row, so each item's sizes
                ' follow it in grid order.
                For Each v In Velikosti
                    DGpolozky.Rows.Add(Nothing, v.Cell(6).GetString(), v.Cell(4).GetString(), Nothing, v.Cell(3).GetString(), v.Cell(5).GetString())
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ButtonAddToCart_Click")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Each filter button brings its own panel to the front and leaves only its own button checked,
    ''' through subNastavitTlacitkaFiltru.
    ''' </summary>
    Private Sub TlCATEGORY_Click(sender As Object, e As EventArgs) Handles tlCATEGORY.Click
        Me.PanelCategory.BringToFront()
        Call subNastavitTlacitkaFiltru(1)
    End Sub

    Private Sub TlSEASON_Click(sender As Object, e As EventArgs) Handles tlSEASON.Click
        Me.PanelSeason.BringToFront()
        Call subNastavitTlacitkaFiltru(2)
    End Sub

    Private Sub TlMODEL_Click(sender As Object, e As EventArgs) Handles tlMODEL.Click
        Me.PanelStyle.BringToFront()
        Call subNastavitTlacitkaFiltru(3)
    End Sub

    Private Sub TlOFFER_Click(sender As Object, e As EventArgs) Handles tlOFFER.Click
        Me.PanelPromo.BringToFront()
        Call subNastavitTlacitkaFiltru(4)
    End Sub

    Private Sub TlSALE_Click(sender As Object, e As EventArgs) Handles tlSALE.Click
        Me.PanelSale.BringToFront()
        Call subNastavitTlacitkaFiltru(5)
    End Sub

    ''' <summary>
    ''' tl6 (list) and tl8 (offer grid) exclude each other. While tl10 split mode is checked, both
    ''' panes stay open and only the checked state and the focus change.
    ''' </summary>
    Private Sub Tl6_Click(sender As Object, e As EventArgs) Handles tl6.Click
        tl6.Checked = True
        tl8.Checked = False
        If tl10.Checked = False Then
            SplitContainerListPlusDetail.Panel1Collapsed = False
            SplitContainerListPlusDetail.Panel2Collapsed = True
        End If
        DGSeznamVyber.Focus()
        Application.DoEvents()
    End Sub

    Private Sub Tl8_Click(sender As Object, e As EventArgs) Handles tl8.Click
        tl8.Checked = True
        tl6.Checked = False
        If tl10.Checked = False Then
            SplitContainerListPlusDetail.Panel1Collapsed = True
            SplitContainerListPlusDetail.Panel2Collapsed = False
        End If
        DGpolozky.Focus()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' tl9 is single-pane mode showing the list pane. Clicking tl6 afterwards syncs its checked
    ''' state and focus.
    ''' </summary>
    Private Sub Tl9_Click(sender As Object, e As EventArgs) Handles tl9.Click
        tl9.Checked = True
        tl10.Checked = False
        SplitContainerListPlusDetail.Panel1Collapsed = False
        SplitContainerListPlusDetail.Panel2Collapsed = True
        tl6.PerformClick()
    End Sub

    Private Sub Tl10_Click(sender As Object, e As EventArgs) Handles tl10.Click
        tl10.Checked = True
        tl9.Checked = False
        SplitContainerListPlusDetail.Panel1Collapsed = False
        SplitContainerListPlusDetail.Panel2Collapsed = False
        ' Splits the width evenly, so a 1000-pixel container gets a splitter at 500.
        SplitContainerListPlusDetail.SplitterDistance = CInt(SplitContainerListPlusDetail.Width / 2)
        tl6.PerformClick()
    End Sub

    ''' <summary>
    ''' Opens FormNovyZakaznik as a view of the partner whose key is in LabelKlicOdb. The key
    ''' travels in the form's Tag, and the create and delete buttons are hidden for this use.
    ''' </summary>
    Private Sub tlPartnerDetail_Click(sender As Object, e As EventArgs) Handles tlPartnerDetail.Click

        Try
            Me.Cursor = Cursors.WaitCursor

            FormNovyZakaznik.Tag = LabelKlicOdb.Text
            FormNovyZakaznik.Text = "Partner details (" & FormNovyZakaznik.Tag & ")"
            FormNovyZakaznik.ButtonVytvoritZakaznika.Text = "PARTNER DETAILS"
            FormNovyZakaznik.ButtonVytvoritZakaznika.Visible = False
            FormNovyZakaznik.ButtonDelete.Visible = False

            FormNovyZakaznik.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ButtonDetail_Click")
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' All five buttons are unchecked first and then the one numbered 1 to 5 is checked. Any other
    ''' number leaves them all unchecked, and On Error Resume Next lets the remaining lines run if
    ''' one fails.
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

    Private Sub TlOfferHistory_Click(sender As Object, e As EventArgs) Handles tlOfferHistory.Click
        On Error Resume Next
        ' Opens the OFFERS subfolder of KorenovaSlozka through the shell as a file URL; any error
        ' is ignored.
        Process.Start("file:///" & KorenovaSlozka & "/OFFERS")
    End Sub

    ''' <summary>
    ''' Any existing output file is deleted before the HTML is built. An empty result therefore
    ''' leaves no file at all, and a non-empty one is written with append set to False.
    ''' </summary>
    Private Sub subGenerateHTML(strOutputFile As String)

        Try

            If File.Exists(strOutputFile) Then
                File.Delete(strOutputFile)
                Application.DoEvents()
            End If

            Dim Html As String = GridViewToHtmlTable(DGpolozky)

            If Html = "" Then
                Exit Sub
            End If
            My.Computer.FileSystem.WriteAllText(strOutputFile, Html, False)
            Application.DoEvents()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subGenerateHTML")
        End Try

    End Sub

    ''' <summary>
    ''' Builds a whole HTML page: a style block, a heading line with the date, stock, order type,
    ''' note and the discount label when it is visible, then a six-column table. Its rows come only
    ''' from the green header rows of DGpolozky. Image comes from the Tag of cell 0, style from cell
    ''' 1, item from the row Tag, RRP from cell 8, sizes from the Tag of cell 4 and category from
    ''' cell 3.
    ''' </summary>
    Private Function GridViewToHtmlTable(ListViewSeznam As DataGridView) As String

        Dim text As String

        ' Create the HTML string
        Dim html As String = "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbNewLine
        ' Add the header
        html &= "<head>" & vbNewLine
        html &= "<meta content = 'text/html; charset=utf-8' http-equiv='Content-Type' />" & vbNewLine
        html &= "<title>SELTALIO</title>" & vbNewLine
        html &= "<style type = 'text/css' >" & vbNewLine
        html &= ".zahlavi {Color: white;" &
            vbTab & "background-Color: green;" &
            vbTab & "Font-weight: bold;" &
            vbTab & "height: 50px;" &
            vbTab & "Font-Size: small;}" &
            ".tabulka {    Font - Size: small;" &
            vbTab & "color: #333333;" &
            vbTab & "width: 100%;" &
            vbTab & "Font-family:  'Segoe UI', Tahoma, Geneva, Verdana, sans-serif;}" & vbNewLine
        html &= ".tabulka {" &
            vbTab & "font-size: small;" &
            vbTab & "color: #333333;" &
            vbTab & "width: 100%;}" & vbNewLine
        html &= ".obrazek {Color:   #808080;" &
            "text-align: Left;" &
            "width: 80px;" &
            "height: 135px;" &
            "margin-bottom: 10px;}" & vbNewLine

        html &= ".bunka {Padding - Top:   5px;" &
            vbTab & "Font-Size: small;" &
            vbTab & "Text-align: left;" &
            vbTab & "Font-family:  'Segoe UI', Tahoma, Geneva, Verdana, sans-serif;}" & vbNewLine

        html &= ".bunka-mena {Padding - Top:   5px;" &
            vbTab & "Font-Size: large;" &
            vbTab & "Text-align: right;" &
            vbTab & "Font-family:  'Segoe UI', Tahoma, Geneva, Verdana, sans-serif;font-weight: bold;}" & vbNewLine

        html &= ".bunka-popis {    Font-Size: x-small;" &
            "    Font-family:  'Segoe UI', Tahoma, Geneva, Verdana, sans-serif;}" & vbNewLine

        html &= "</style>" & vbNewLine
        html &= "</head>" & vbNewLine

        html &= "<body>" & vbNewLine

        html &= "<span Class='tabulka'><img src='https://static.example/media/offer-logo.png' width='290'/><br>"
        html &= "Offer Number: <strong>1</strong>" &
            "&nbsp;&nbsp;&nbsp;&nbsp; Date: <strong>" & Now.ToShortDateString() & "</strong>" &
            "&nbsp;&nbsp;&nbsp;&nbsp; Stock: <strong>" & DropDownButtonSklad.Text & "</strong>"
        ' Type prints ORDER when the order-type dropdown text is "0" and PREORDER for any other
        ' text.
        html &= "" &
            "&nbsp;&nbsp;&nbsp;&nbsp; Type: <strong>" & If(DropDownButtonTypObjednavky.Text = "0", "ORDER", "PREORDER") & "</strong>" &
            "&nbsp;&nbsp;&nbsp;&nbsp; Note: <strong>" & TextBoxOptionalNote.Text & "</strong>" &
            "&nbsp;&nbsp;&nbsp;&nbsp; <strong>" & If(LabelSleva.Visible, LabelSleva.Text, "") & "</strong></span><br /><br />"
        html &= "<table>" & vbNewLine

        'header
        html &= "<tr>" & vbNewLine
        html = html & "<th class=""zahlavi"">IMAGE</th>"
        html = html & "<th class=""zahlavi"">STYLE</th>"
        html = html & "<th class=""zahlavi"">ITEM</th>"
        html = html & "<th class=""zahlavi"">RRP</th>"
        html = html & "<th class=""zahlavi"">SIZES</th>"
        html = html & "<th class=""zahlavi"">CATEGORY</th>"
        html &= "</tr>" & vbNewLine

        Dim i2 As String

        For Each Radek As DataGridViewRow In DGpolozky.Rows
            If Radek.DefaultCellStyle.BackColor = Color.Green Then

                ' The cell 0 Tag holds the local icon path from fceStahnoutObrazek. Replacing the
                ' local ICO folder prefix with the web prefix turns it into an image address for
                ' the page.
                i2 = Radek.Cells(0).Tag.ToString.Replace(KorenovaSlozka & "\ICO\", "http://media.shop.example/ico/mid-")
                html &= "<tr>" & vbNewLine

                text &= "<td Class='bunka'>"
                ' The link target replaces every "ico" in the icon address with "large", so the
                ' thumbnail opens the larger picture.
                text &= "<a href='" & i2.Replace("ico", "large") & "' target='_blank'><img src='" & i2 & "'></a>"
                text += "<td Class='bunka'>" & Radek.Cells(1).Value
                text += "<td Class='bunka'>" & Radek.Tag & "&nbsp;&nbsp;&nbsp;"
                text += "<td Class='bunka-mena'>&nbsp;&nbsp;" & Radek.Cells(8).Value & "&nbsp;&nbsp;&nbsp;"
                text += "<td Class='bunka'>" & Radek.Cells(4).Tag & "&nbsp;&nbsp;&nbsp;"
                text += "<td Class='bunka'>" & Radek.Cells(3).Value & "&nbsp;&nbsp;&nbsp;"
                html &= text

                html &= "</tr>" & vbNewLine
                ' text is cleared after each row so the next row's cells are not appended after
                ' this row's.
                text = ""

            End If
        Next

        html &= "</table>" & vbNewLine
        html &= "</body>" & vbNewLine
        ' The footer stamps the time of generation in day/month/year hour:minute:second format,
        ' separate from the short date in the heading.
        html &= "<span Class=""tabulka""><br /><br /><br />Generated on: " & DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss") & "</span>" & vbNewLine
        html &= "</html>"

        Return html
    End Function

    ''' <summary>
    ''' Works the same way as subGenerateHTML, deleting the old file first and skipping the write on
    ''' an empty result, but it takes its page from GridViewToHtmlTable2.
    ''' </summary>
    Private Sub subGenerateHTML2(strOutputFile As String)

        Try

            If File.Exists(strOutputFile) Then
                File.Delete(strOutputFile)
                Application.DoEvents()
            End If

            Dim Html As String = GridViewToHtmlTable2(DGpolozky)

            If Html = "" Then
                Exit Sub
            End If
            My.Computer.FileSystem.WriteAllText(strOutputFile, Html, False)
            Application.DoEvents()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subGenerateHTML")
        End Try

    End Sub

End Class
