' Loads the first worksheet of an Excel workbook, whose path is kept in the tooltip of
' ToolStripStatusLabelExcelObjednavka, into the DGdokumenty grid, and later writes piece counts
' from that grid back into the same file. subNacistExcelDoListView resets the three grids and
' picks one of three layouts: an offer sheet, an Amazon sheet when PanelAmazon is visible, or a
' plain letter-per-column order. ButtonAmazon_Click works on the rows already in the grid. It
' finds each row's first cell in the sheet, adds its pieces through fcePocetKusu into a factory
' column from L to Z, and saves the workbook over the original.
Imports System.ComponentModel
Imports ClosedXML.Excel

Partial Public Class FormOrderUpload
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reset to zero by subNacistExcelDoListView each time a workbook is loaded.
    ''' </summary>
    Private intPocetKOMISE%
    Private intPocetFAKTURACE%

    ''' <summary>
    ''' Rows whose first cell is 13 characters long, the length of the values under the EAN header,
    ''' are looked up in the sheet. Each row is coloured and tagged with its match, and its quantity
    ''' is added to the matched sheet row.
    ''' </summary>
    Private Sub ButtonAmazon_Click(sender As Object, e As EventArgs) Handles ButtonAmazon.Click
        Try

            LabelAmazonSoubor.Text = ToolStripStatusLabelExcelObjednavka.ToolTipText

            ' Switches to the second tab before the long work, and DoEvents lets that change
            ' paint.
            TabControl1.SelectTab(1)

            Application.DoEvents()

            ' DataGridView.Sort throws for a column marked NotSortable, so the mode is set first
            ' to allow the programmatic sort.
            DGdokumenty.Columns.Item(0).SortMode = DataGridViewColumnSortMode.Programmatic
            DGdokumenty.Sort(DGdokumenty.Columns.Item(0), ListSortDirection.Ascending)

            ' Opens the same file that the tooltip names, and workbook.Save later overwrites it.
            Dim workbook As New XLWorkbook(LabelAmazonSoubor.Text)
            Dim worksheet As IXLWorksheet = workbook.Worksheet(1)

            With worksheet
                Dim RangeUsed As IXLRange

                RangeUsed = .RangeUsed

                Dim FoundCells As IXLCells
                Dim intPosledniSloupec% = RangeUsed.Columns.Count
                Dim intPosledniRadek% = RangeUsed.Rows.Count
                Dim intAktualniRadek%, intPocetKusu%, strFactory$

                For Each dr As DataGridViewRow In DGdokumenty.Rows

                    If Len(dr.Cells(0).Value) = 13 Then

                        ' Searches the whole sheet, ignoring case. Rows with no hit or with
                        ' several hits are left untouched and get no Tag.
                        FoundCells = .Search(dr.Cells(0).Value, Globalization.CompareOptions.IgnoreCase)

                        If FoundCells.Count = 1 Then

                            intAktualniRadek = FoundCells(0).Address.RowNumber
                            ' Stores the matched address, for example column B row 17 gives "B17".
                            dr.Tag = FoundCells(0).Address.ColumnLetter & intAktualniRadek
                            dr.Cells(0).Tag = FoundCells(0).Value
                            dr.Cells(5).Value = FoundCells(0).Value & " ks: " & .Cell(intAktualniRadek, "I").Value
                            dr.DefaultCellStyle.BackColor = If(.Cell(intAktualniRadek, "I").Value = dr.Cells(3).Value, Color.LightGreen, Color.LightYellow)

                            strFactory = dr.Cells(4).Value
                            intPocetKusu = dr.Cells(3).Value

                            ' The factory number picks a column 11 places past the alphabet start:
                            ' "1" gives L and "15" gives Z. For example, factory "3" with 4 pieces
                            ' and "10" in column N writes "14" there. Any other factory value
                            ' writes nothing.
                            Select Case strFactory
                                Case "1" : .Cell(intAktualniRadek, "L").Value = fcePocetKusu(.Cell(intAktualniRadek, "L").Value.ToString, intPocetKusu)
                                Case "2" : .Cell(intAktualniRadek, "M").Value = fcePocetKusu(.Cell(intAktualniRadek, "M").Value.ToString, intPocetKusu)
                                Case "3" : .Cell(intAktualniRadek, "N").Value = fcePocetKusu(.Cell(intAktualniRadek, "N").Value.ToString, intPocetKusu)
                                Case "4" : .Cell(intAktualniRadek, "O").Value = fcePocetKusu(.Cell(intAktualniRadek, "O").Value.ToString, intPocetKusu)
                                Case "5" : .Cell(intAktualniRadek, "P").Value = fcePocetKusu(.Cell(intAktualniRadek, "P").Value.ToString, intPocetKusu)
                                Case "6" : .Cell(intAktualniRadek, "Q").Value = fcePocetKusu(.Cell(intAktualniRadek, "Q").Value.ToString, intPocetKusu)
                                Case "7" : .Cell(intAktualniRadek, "R").Value = fcePocetKusu(.Cell(intAktualniRadek, "R").Value.ToString, intPocetKusu)
                                Case "8" : .Cell(intAktualniRadek, "S").Value = fcePocetKusu(.Cell(intAktualniRadek, "S").Value.ToString, intPocetKusu)
                                Case "9" : .Cell(intAktualniRadek, "T").Value = fcePocetKusu(.Cell(intAktualniRadek, "T").Value.ToString, intPocetKusu)
                                Case "10" : .Cell(intAktualniRadek, "U").Value = fcePocetKusu(.Cell(intAktualniRadek, "U").Value.ToString, intPocetKusu)
                                Case "11" : .Cell(intAktualniRadek, "V").Value = fcePocetKusu(.Cell(intAktualniRadek, "V").Value.ToString, intPocetKusu)
                                Case "12" : .Cell(intAktualniRadek, "W").Value = fcePocetKusu(.Cell(intAktualniRadek, "W").Value.ToString, intPocetKusu)
                                Case "13" : .Cell(intAktualniRadek, "X").Value = fcePocetKusu(.Cell(intAktualniRadek, "X").Value.ToString, intPocetKusu)
                                Case "14" : .Cell(intAktualniRadek, "Y").Value = fcePocetKusu(.Cell(intAktualniRadek, "Y").Value.ToString, intPocetKusu)
                                Case "15" : .Cell(intAktualniRadek, "Z").Value = fcePocetKusu(.Cell(intAktualniRadek, "Z").Value.ToString, intPocetKusu)
                            End Select
                        End If
                    End If
                Next
            End With

            ' Reached only when every row succeeded, so an exception from any row leaves the file
            ' on disk unchanged.
            workbook.Save()

            Application.DoEvents()

            If MsgBox("AMAZON Shipment uložen." & vbCrLf & "Otevřít soubor ?" & vbCrLf & ToolStripStatusLabelExcelObjednavka.ToolTipText, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "SELTALIO") = MsgBoxResult.Yes Then
                ' Passing the path as a file URL lets the shell open it with whatever program is
                ' registered for it.
                Process.Start("file:///" & ToolStripStatusLabelExcelObjednavka.ToolTipText)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, NameOf(ButtonAmazon_Click))
        End Try
    End Sub

    ''' <summary>
    ''' Adds PocetKusu to the number already in the cell and returns the sum as text. A cell that
    ''' holds no number throws to the caller, which then saves nothing.
    ''' </summary>
    Private Function fcePocetKusu$(ByVal ObsahBunky$, PocetKusu$)
        Try
            ' An empty cell counts as zero, so the first quantity written into a blank column is
            ' just the piece count: "" plus 5 gives "5". A sum too large for Integer makes CInt
            ' throw an overflow.
            ObsahBunky = If(ObsahBunky = "", "0", ObsahBunky)
            fcePocetKusu = (CInt(ObsahBunky) + CInt(PocetKusu)).ToString
        Catch ex As Exception
            Throw
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Clears the grids and UI state, then fills DGdokumenty from the first worksheet.
    ''' ButtonCreateOrderFile.Tag records which layout was loaded.
    ''' </summary>
    Private Sub subNacistExcelDoListView()
        Try
            Cursor = Cursors.WaitCursor

            LabelVydejkaSoubor.Text = ToolStripStatusLabelExcelObjednavka.ToolTipText

            RadioButtonCashOnDelivery.Checked = False
            RadioButtonBankTransfer.Checked = False

            LabelPocetPolozek.Text = ""

            DGdokumenty.Columns.Clear()
            DGdokumenty.Rows.Clear()
            ' DGdokumentyKOMISE and DGdokumentyNEKOMISE are emptied and hidden, with their send
            ' checkboxes cleared, so nothing from a previous file stays behind.
            DGdokumenty.Visible = True

            DGdokumentyKOMISE.Columns.Clear()
            DGdokumentyKOMISE.Rows.Clear()
            DGdokumentyKOMISE.Visible = False
            CheckBoxOdeslatKomisi.Checked = False
            CheckBoxOdeslatKomisi.Visible = False

            DGdokumentyNEKOMISE.Columns.Clear()
            DGdokumentyNEKOMISE.Rows.Clear()
            DGdokumentyNEKOMISE.Visible = False
            CheckBoxOdeslatFakturaci.Checked = False
            CheckBoxOdeslatFakturaci.Visible = False

            intPocetKOMISE = 0
            intPocetFAKTURACE = 0

            Application.DoEvents()

            Dim workbook As New XLWorkbook(ToolStripStatusLabelExcelObjednavka.ToolTipText)
            Dim worksheet As IXLWorksheet = workbook.Worksheet(1)
            Dim RangeUsed As IXLRange
            Dim r As IXLRange

            Dim strPismeno$

            With worksheet

                RangeUsed = .RangeUsed

                Dim intPosledniSloupec% = RangeUsed.Columns.Count
                Dim intPosledniRadek% = RangeUsed.Rows.Count

                ' Exit Sub inside Try still runs Finally, so the grid is shown again and the
                ' cursor restored.
                If intPosledniSloupec = 1 Then MsgBox(If(ModuleGlobal.PrelozitDoCZ, "Zdrojový soubor obsahuje pouze 1 sloupec - nelze pokračovat.",
                                                         "Source file contains only 1 column - cannot continue."), MsgBoxStyle.Critical, "SELTALIO") : Exit Sub

                ' The grid stays hidden while rows are added, and Finally makes it visible again.
                DGdokumenty.Visible = False

                Application.DoEvents()

                ' The offer layout is recognised by exactly 23 used columns with "." in row 1,
                ' column 20. The fixed settings that follow tell later steps that EAN is in column
                ' B and pieces in column D.
                If intPosledniSloupec = 23 And .Cell(1, 20).Value = "." Then

                    ButtonCreateOrderFile.Tag = "offer"
                    DropDownButtonSklad.Text = "001"
                    RadioButtonITEM.Checked = True

                    ComboBoxEAN.Text = "B"
                    ComboBoxPIECES.Text = "D"

                    For i As Integer = 1 To 6
                        Dim strNadpis = Mid(ABECEDA, i, 1)
                        DGdokumenty.Columns.Add(strNadpis, strNadpis)
                        DGdokumentyKOMISE.Columns.Add(strNadpis, If(i = 1, "KOMISE | ", "") & strNadpis)
                        DGdokumentyNEKOMISE.Columns.Add(strNadpis, If(i = 1, "FAKTURACE | ", "") & strNadpis)
                    Next

                    ' The headings go in as the first data row, so the row count shown later
                    ' includes it.
                    Dim NadpisSloupcu() As String = {"STYL", "ITEM", "VELIKOST", "KS", "KATEGORIE", "POPIS"}

                    DGdokumenty.Rows.Add(NadpisSloupcu)

                    ' Sheet rows come in pairs: row i-1 holds size labels across columns 9 to
                    ' three before the last (9 to 20 here), and row i holds the quantities under
                    ' them. The bounds come from the used range's size, so they line up with sheet
                    ' rows and columns only when that range starts at A1.
                    For i As Integer = 3 To intPosledniRadek Step 2
                        For j As Integer = 9 To (intPosledniSloupec - 3)
                            Dim strModel = Trim(.Cell(i - 1, j).Value.ToString)

                            ' Cuts the label one character before "[", so "M [38]" becomes "M".
                            If strModel.Contains("[") Then strModel = strModel.Substring(0, strModel.IndexOf("[") - 1)

                            If strModel <> "" And .Cell(i, j).Value.ToString <> "0" And Trim(.Cell(i, j).Value.ToString) <> "" Then

                                Dim DRverze As String = .Cell(i, 2).Value
                                ' The item code is the row's column C joined with the suffix in
                                ' row 1 above that size column.
                                Dim DRItem As String = .Cell(i, 3).Value & .Cell(1, j).Value
                                Dim DRszCis As String = .Cell(i, j).Value
                                Dim DRPOCKS As String = .Cell(i, 4).Value
                                Dim DRpopis As String = .Cell(i - 1, 2).Value
                                Dim NovaRadka() As String = {DRverze, DRItem, strModel, DRszCis, DRPOCKS, DRpopis}

                                DGdokumenty.Rows.Add(NovaRadka)

                                ' Overwritten on every added row, so the note from the last row
                                ' added stays.
                                TextBoxPoznamka.Text = .Cell(i, 21).Value
                            End If
                        Next
                    Next

                Else

                    If PanelAmazon.Visible Then

                        With DGdokumenty.Columns
                            .Add("colA1", "EAN")
                            .Add("colA2", "POLOŽKA")
                            .Add("colA3", "DOKLAD")
                            .Add("colA4", "KUSŮ")
                            .Add("colA5", "KRABICE")
                            .Add("colA6", "AMAZON data")
                        End With

                        ' Row 1 is treated as a header and skipped, so sheet row i lands in grid
                        ' row i-2. Each sheet cell goes into the next grid column, which needs at
                        ' most six used columns or the cell index runs past the six columns added
                        ' above.
                        For i As Integer = 2 To intPosledniRadek
                            ' ModuleGlobal.i is the running column index within the current row,
                            ' so it starts again at 0 for each row.
                            ModuleGlobal.i = 0

                            ' RangeUsed.Cell is relative to the used range, so this copies the
                            ' range's own rows wherever the range begins.
                            r = worksheet.Range(RangeUsed.Cell(i, 1), RangeUsed.Cell(i, intPosledniSloupec))

                            DGdokumenty.Rows.Add()

                            For Each c As IXLCell In r.Cells
                                DGdokumenty.Rows(i - 2).Cells(ModuleGlobal.i).Value = c.RichText.Text
                                ModuleGlobal.i += 1
                            Next

                        Next
                    Else

                        ButtonCreateOrderFile.Tag = "order"

                        ' Each column is titled with the matching letter of ABECEDA. The two split
                        ' grids get the same columns, with a KOMISE or FAKTURACE prefix on the
                        ' first one.
                        For i As Integer = 1 To intPosledniSloupec
                            strPismeno = Mid(ABECEDA, i, 1)
                            DGdokumenty.Columns.Add(strPismeno, strPismeno)
                            DGdokumentyKOMISE.Columns.Add(strPismeno, If(i = 1, "KOMISE | ", "") & strPismeno)
                            DGdokumentyNEKOMISE.Columns.Add(strPismeno, If(i = 1, "FAKTURACE | ", "") & strPismeno)
                        Next

                        ' Every row, including the first, is copied as data, and subInfo reports
                        ' progress against the total.
                        For i As Integer = 1 To intPosledniRadek
                            ModuleGlobal.i = 0

                            r = worksheet.Range(RangeUsed.Cell(i, 1), RangeUsed.Cell(i, intPosledniSloupec))

                            subInfo(intPosledniRadek, i, If(ModuleGlobal.PrelozitDoCZ, "nahrávání objednávky", "loading ORDER"))

                            DGdokumenty.Rows.Add()

                            For Each c As IXLCell In r.Cells
                                DGdokumenty.Rows(i - 1).Cells(ModuleGlobal.i).Value = c.RichText.Text
                                ModuleGlobal.i += 1
                            Next
                        Next
                    End If
                End If

                LabelPocetPolozek.Text = If(ModuleGlobal.PrelozitDoCZ, "Řádek: ", "Rows: ") & DGdokumenty.Rows.Count.ToString

                ' A new load requires creating the order file again before it can be uploaded.
                ButtonCreateOrderFile.Enabled = True
                ButtonUploadOrderFile.Enabled = False

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, NameOf(subNacistExcelDoListView))
        Finally

            ' Clears the progress display whether the load finished, failed or stopped early.
            subInfo(0, 0, "")

            DGdokumenty.Visible = True

            Application.DoEvents()
            Cursor = Cursors.Default
        End Try
    End Sub

End Class
