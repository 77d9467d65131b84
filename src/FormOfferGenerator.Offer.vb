' Builds a customer offer from the item grid DGpolozky: a copy of an Excel template is filled with
' ClosedXML and saved, then two HTML files are made next to it, and the grid is cleared. The
' upload button creates the file path, calls the workbook function and goes on to the HTML subs
' only when that function returns True. The customer, price code and warehouse labels in the file
' name are filled by subNacistINI from SeltaLio.ini. Other handlers remove grid rows and highlight
' entries of the style tree as the user types.
Imports System.IO.Compression
Imports ClosedXML.Excel
Imports System.IO
Partial Public Class FormOfferGenerator
    Inherits System.Windows.Forms.Form

    Private Sub ButtonOdstranitPolozku_Click(sender As Object, e As EventArgs) Handles ButtonOdstranitPolozku.Click
        Try
            ' Answering No leaves the grid unchanged; Yes removes each row in the current
            ' selection.
            If MsgBox(If(PrelozitDoCZ, "Odstranit vybrané řádky ?", "Remove selected row(s) ?"), MsgBoxStyle.YesNo + MsgBoxStyle.Question, "SELTALIO") = MsgBoxResult.No Then Exit Sub
            Cursor = Cursors.WaitCursor
            For Each row As DataGridViewRow In DGpolozky.SelectedRows
                DGpolozky.Rows.Remove(row)
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ButtonOdstranitPolozku_Click")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Builds and saves the offer files for the rows now in DGpolozky and then empties the grid.
    ''' </summary>
    Private Sub ButtonOfferUpload_Click(sender As Object, e As EventArgs) Handles ButtonOfferUpload.Click
        Try
            Cursor = Cursors.WaitCursor
            ' All offer files go to the OFFERS folder under KorenovaSlozka, which is created on
            ' the first use.
            If Not Directory.Exists(KorenovaSlozka & "\OFFERS") Then Directory.CreateDirectory(KorenovaSlozka & "\OFFERS")
            LabelInfo.Text = If(PrelozitDoCZ, "generování nabídky ...", "generating offer ....")
            Application.DoEvents()
            ' The name is the timestamp in the pattern yyyy-MM-dd_HH-mm followed by customer,
            ' price code, warehouse and order type, each joined by "@", and it ends in
            ' "@OFFER.XLSX".
            strVystupniSoubor = KorenovaSlozka & "\OFFERS\" & DateTime.Now.ToString("yyyy-MM-dd_HH-mm@") & LabelOdberatel.Text & "@" & LabelKodCeny.Text & "@" & DropDownButtonSklad.Text & "@" & DropDownButtonTypObjednavky.Text & "@OFFER.XLSX"
            ' A workbook that could not be written ends here, and the offer rows stay.
            If Not fceVytvoritXLSX_Offer(strVystupniSoubor) Then Exit Sub
            ' For a path ending in "@OFFER.XLSX" this gives "@OFFER.HTML"; the next line gives
            ' "@OFFER2.HTML".
            subGenerateHTML(strVystupniSoubor.Replace("XLSX", "HTML"))
            subGenerateHTML2(strVystupniSoubor.Replace(".XLSX", "2.HTML"))
            tl8.Text = "OFFER"
            tl8.ForeColor = Color.Gray
            ' The grid is cleared only after all three files are written, so a failure in the HTML
            ' step leaves the rows in place.
            DGpolozky.Rows.Clear()
            Application.DoEvents()
            If MsgBox((If(PrelozitDoCZ, "Nabídka byla uložena.", "Offer saved succesfully.") & vbCrLf & If(PrelozitDoCZ, "Otevřít soubor nabídky ?", "Open OFFER file ?")), MsgBoxStyle.YesNo + MsgBoxStyle.Question, "SELTALIO") = MsgBoxResult.Yes Then
                Process.Start("file:///" & strVystupniSoubor) 'MS Excel 
                Process.Start("file:///" & strVystupniSoubor.Replace("XLSX", "HTML"))  'prohlizec HTML (OFFER)
                Process.Start("file:///" & strVystupniSoubor.Replace(".XLSX", "2.HTML"))  'prohlizec HTML (PROFORMA)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ButtonOfferUpload_Click")
        Finally
            ' Finally also runs after the Exit Sub above, so the optional note and the info label
            ' are cleared even when no workbook was written.
            LabelInfo.Text = ""
            TextBoxOptionalNote.Text = ""
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Copies OFFER_TEMPLATE.xlsx from the startup folder to strSoubor and writes the grid into its
    ''' first sheet. Returns True after Save; on any exception it shows the message and returns the
    ''' Boolean default False.
    ''' </summary>
    Private Function fceVytvoritXLSX_Offer(strSoubor As String) As Boolean
        Dim bunkaA As IXLCell
        Try
            Cursor = Cursors.WaitCursor
            ' An earlier file at the same path is removed, so the workbook is built from the
            ' template alone.
            If File.Exists(strSoubor) Then
                File.Delete(strSoubor)
                Application.DoEvents()
            End If
            FileCopy(Application.StartupPath & "\OFFER_TEMPLATE.xlsx", strSoubor)
            Using workbook = New XLWorkbook(strSoubor)
                Dim cislo_radku, cislo_radku_obrazky As Integer
                Dim workSheet = workbook.Worksheets(0)
                Dim radek As DataGridViewRow
                Dim Text_OptionalNote As String = TextBoxOptionalNote.Text
                ' Each green row opens a group of two sheet rows. The size rows that follow it
                ' write into that group, so a size row must come after its green row.
                For Each radek In DGpolozky.Rows
                    If radek.DefaultCellStyle.BackColor = Color.Green Then
                        ' Starting from 0, the first green row gives heading row 2 and picture row
                        ' 3, and the second gives rows 4 and 5. Sizes go into the heading row and
                        ' their zero quantities into the picture row.
                        cislo_radku = cislo_radku + 2
                        workSheet.Range("B" & CStr(cislo_radku) & ":H" & CStr(cislo_radku)).Merge()
                        workSheet.Cell("B" & CStr(cislo_radku)).Value = radek.Cells(2).Value 'cislo kolekce
                        workSheet.Cell("B" & CStr(cislo_radku)).Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Left
                        workSheet.Row(cislo_radku).Style.Fill.BackgroundColor = XLColor.Lime
                        cislo_radku_obrazky = cislo_radku + 1
                        ' The picture path comes from the Tag of the first cell. It is loaded into
                        ' the shared Obrazek field.
                        Obrazek = Image.FromFile(IO.Path.GetFullPath(radek.Cells(0).Tag))
                        workSheet.Row(cislo_radku_obrazky).Height = 40 'nastaveni vysky radku
                        ' The picture name joins the picture row number and the style, so pictures
                        ' in different groups get different names.
                        workSheet.AddPicture(Obrazek, cislo_radku_obrazky.ToString & radek.Cells(1).Value).MoveTo(workSheet.Cell("A" & CStr(cislo_radku_obrazky)))
                        workSheet.Cell("B" & CStr(cislo_radku_obrazky)).Value = radek.Cells(1).Value 'styl
                        workSheet.Cell("C" & CStr(cislo_radku_obrazky)).Value = radek.Tag 'rozmer
                        workSheet.Cell("D" & CStr(cislo_radku_obrazky)).Value = radek.Cells(3).Value 'potisk
                        workSheet.Cell("E" & CStr(cislo_radku_obrazky)).Value = tl8.Tag 'sklad
                        ' Commas in the price, discount and RRP become dots, so a grid value
                        ' "12,50" is written as "12.50".
                        workSheet.Cell("F" & CStr(cislo_radku_obrazky)).Value = Replace(radek.Cells(6).Value, ",", ".") 'price
                        workSheet.Cell("G" & CStr(cislo_radku_obrazky)).Value = Replace(radek.Cells(7).Value, ",", ".") 'zlava
                        workSheet.Cell("H" & CStr(cislo_radku_obrazky)).Value = Replace(radek.Cells(8).Value, ",", ".") 'RRP
                        'Text_OptionalNote
                        workSheet.Cell("U" & CStr(cislo_radku_obrazky)).Value = Text_OptionalNote
                        'SOUCTOVE SLOUPCE
                        bunkaA = workSheet.Cell("V" & CStr(cislo_radku_obrazky))
                        bunkaA.FormulaA1 = "=SUM(I" & CStr(cislo_radku_obrazky) & ":T" & CStr(cislo_radku_obrazky) & ")"

                        'net value
                        bunkaA = workSheet.Cell("W" & CStr(cislo_radku_obrazky))
                        bunkaA.FormulaA1 = ("=V" & CStr(cislo_radku_obrazky) & "*G" & CStr(cislo_radku_obrazky) & "")

                    Else  ' velikosti s pocty
                        ' The leading apostrophe is part of the label. The value in brackets from
                        ' column 5 is added only when the order type text is "0".
                        Dim jmeno_velikost As String = "'" & radek.Cells(4).Value.ToString & If(DropDownButtonTypObjednavky.Text = "0", " [" & radek.Cells(5).Value & "]", "")
                        Dim posledni_novy_string As String = radek.Cells(2).Value.ToString  'chybejici sloupec ... 4XL,5XL,S-XL,NS
                        Select Case posledni_novy_string.Last.ToString
                            Case "0"
                                workSheet.Cell("I" & CStr(cislo_radku)).Value = jmeno_velikost   'velikost XS
                                workSheet.Cell("I" & CStr(cislo_radku_obrazky)).Value = 0
                            Case "1"
                                workSheet.Cell("J" & CStr(cislo_radku)).Value = jmeno_velikost   'velikost S
                                workSheet.Cell("J" & CStr(cislo_radku_obrazky)).Value = 0
                            Case "2"
                                workSheet.Cell("K" & CStr(cislo_radku)).Value = jmeno_velikost   'velikost M
                                workSheet.Cell("K" & CStr(cislo_radku_obrazky)).Value = 0
                            Case "3"
                                workSheet.Cell("L" & CStr(cislo_radku)).Value = jmeno_velikost   'velikost L
                                workSheet.Cell("L" & CStr(cislo_radku_obrazky)).Value = 0
                            Case "4"
                                workSheet.Cell("M" & CStr(cislo_radku)).Value = jmeno_velikost   'velikost XL
                                workSheet.Cell("M" & CStr(cislo_radku_obrazky)).Value = 0
                            Case "5"
                                workSheet.Cell("N" & CStr(cislo_radku)).Value = jmeno_velikost   'velikost XXL
                                workSheet.Cell("N" & CStr(cislo_radku_obrazky)).Value = 0
                            Case "6"
                                workSheet.Cell("O" & CStr(cislo_radku)).Value = jmeno_velikost   'velikost XXXL
                                workSheet.Cell("O" & CStr(cislo_radku_obrazky)).Value = 0
                            Case "7"
                                workSheet.Cell("P" & CStr(cislo_radku)).Value = jmeno_velikost   'velikost XXXXL
                                workSheet.Cell("P" & CStr(cislo_radku_obrazky)).Value = 0
                            Case "8"
                                workSheet.Cell("Q" & CStr(cislo_radku)).Value = jmeno_velikost   '1XL
                                workSheet.Cell("Q" & CStr(cislo_radku_obrazky)).Value = 0
                            Case "9"
                                workSheet.Cell("R" & CStr(cislo_radku)).Value = jmeno_velikost   '2XL
                                workSheet.Cell("R" & CStr(cislo_radku_obrazky)).Value = 0
                            Case "A"
                                workSheet.Cell("S" & CStr(cislo_radku)).Value = jmeno_velikost   '5XL
                                workSheet.Cell("S" & CStr(cislo_radku_obrazky)).Value = 0
                            Case "."
                                workSheet.Cell("T" & CStr(cislo_radku)).Value = jmeno_velikost    'velikost S-XL
                                workSheet.Cell("T" & CStr(cislo_radku_obrazky)).Value = 0
                        End Select
                    End If
                Next radek
                ' The totals go in the row below the last picture row. With two groups, row 6 gets
                ' SUM(V3:V5) and SUM(W3:W5), and the empty V and W cells of heading row 4 add
                ' nothing.
                bunkaA = workSheet.Cell("V" & CStr(cislo_radku_obrazky + 1))
                bunkaA.FormulaA1 = "=SUM(V3:V" & CStr(cislo_radku_obrazky) & ")"
                bunkaA = workSheet.Cell("W" & CStr(cislo_radku_obrazky + 1))
                bunkaA.FormulaA1 = "=SUM(W3:W" & CStr(cislo_radku_obrazky) & ")"
                ' Font and vertical centring are set on the whole sheet once all values are in.
                workSheet.Style.Font.FontSize = 10
                workSheet.Style.Font.FontName = "Arial"
                workSheet.Style.Alignment.Vertical = XLAlignmentVerticalValues.Center   'zmeny centrovat vsechny texty ve workSheet

                workbook.Save()
            End Using
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "fceVytvoritXLSX_Offer")
        Finally
            Cursor = Cursors.Default
        End Try
    End Function
    ''' <summary>
    ''' Highlights the top-level style nodes whose text starts with the upper-cased search text and
    ''' filters through subFiltruj.
    ''' </summary>
    Private Sub TextBoxStyle_TextChanged(sender As Object, e As EventArgs) Handles TextBoxStyle.TextChanged
        Dim search As String
        Dim node As TreeNode
        Try
            search = UCase(TextBoxStyle.Text)
            ' Each keystroke first collapses the tree and resets all top-level node colours. An
            ' empty search then stops, leaving "?" in the status label and calling no filter.
            TreeViewStyle.CollapseAll()
            For Each node In TreeViewStyle.Nodes
                node.BackColor = Color.WhiteSmoke
                ToolStripStatusLabelStyle.Text = "?"
            Next
            'mark all startswith "search" with green, expand those
            If search = "" Then Exit Sub
            ToolStripStatusLabelStyle.Text = search
            subFiltruj()
            For Each node In TreeViewStyle.Nodes
                ' Only the top-level nodes are searched. Every node matching the prefix turns
                ' light green and is scrolled into view.
                If node.Text.StartsWith(search) Then
                    node.BackColor = Color.LightGreen
                    node.EnsureVisible()

                    ' An exact match is expanded and filtered again under its own text, and the
                    ' search stops there, so later prefix matches are not coloured.
                    If node.Text = search Then
                        node.Expand()
                        ToolStripStatusLabelStyle.Text = node.Text
                        subFiltruj()
                        Exit Sub
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TextBoxStyle_TextChanged")
        End Try
    End Sub
    ''' <summary>
    ''' Reads SeltaLio.ini from KorenovaSlozka as five lines in a fixed order: customer, partner
    ''' key, price code, warehouse number and order type.
    ''' </summary>
    Private Sub subNacistINI()
        Dim strRadek As String
        Try
            Cursor = Cursors.WaitCursor
            ' In the dealer version the dealer file first overwrites SeltaLio.ini when it exists.
            If bolDealerVerze Then
                If File.Exists(strDealerINI) Then
                    ' In the dealer version the dealer file replaces SeltaLio.ini before it is
                    ' read.
                    FileCopy(strDealerINI, KorenovaSlozka & "\SeltaLio.ini")
                End If
                Application.DoEvents()
            End If

            Using sr As New StreamReader(KorenovaSlozka & "\SeltaLio.ini")
                strRadek = Trim(sr.ReadLine)
                ' The Tag keeps the whole first line, still including its "odberatel:" prefix.
                LabelOdberatel.Tag = strRadek
                strRadek = strRadek.Replace("odberatel:", "") ' stejny nazev jako v customer listu ... prvni value v 000CustomerList.csv
                ' With a comma, the text before the first comma is shown, or the dealer name in
                ' the dealer version. Without a comma the line is shown as it is, even in the
                ' dealer version.
                If strRadek.Contains(",") Then  'Zabrana...
                    Dim strOdberatel As String() = Split(strRadek, ",")
                    LabelOdberatel.Text = IIf(bolDealerVerze, strDealerJmeno, strOdberatel(0))
                Else
                    LabelOdberatel.Text = strRadek
                End If
                ' IIf evaluates both arguments, so ReadLine runs in the dealer version too and the
                ' later lines stay in step. Each of the four remaining lines must exist, because
                ' Replace is called on what ReadLine returns.
                LabelKlicOdb.Text = IIf(bolDealerVerze, strDealerKlicPartnera, Trim(sr.ReadLine.Replace("klic_odb:", "")))
                LabelKodCeny.Text = IIf(bolDealerVerze, strDealerKodCeny, Trim(sr.ReadLine.Replace("kod_ceny:", "")))
                DropDownButtonSklad.Tag = Trim(sr.ReadLine.Replace("cis_skladu:", ""))
                DropDownButtonTypObjednavky.Tag = Trim(sr.ReadLine.Replace("typ_obj:", ""))
                ' The warehouse text is always set to "001"; the number read from the file is kept
                ' only in the Tag.
                DropDownButtonSklad.Text = "001"
                FormVyber.RadioButton1.Checked = True
                subVyberSkladNeboTypObjednavky(Nothing, "ORDER", Name)
            End Using
        Catch ex As Exception
            ' A missing file or a short file ends here with a message, and any label not yet
            ' reached keeps its earlier text.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subNacistINI")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

End Class
