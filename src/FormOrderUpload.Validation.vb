' Loads order rows from a workbook into the DGdokumenty grid, checks each row against a downloaded
' stock report, and writes the results to new order workbooks made from a template.
' subNacistJenNenuloveRadkyDoListView fills the grid. fceKontrola then appends status text to each
' pieces cell: " - OK", " - available N" or " / INVALID". It may also copy rows into the
' DGdokumentyKOMISE and DGdokumentyNEKOMISE grids. subVytvoritXLSX must run after the check,
' because it chooses and trims rows by parsing that appended text. Language, invalid-item and
' commission counters live in form-level fields shared by these routines.
Imports ClosedXML.Excel
Imports System.IO
Imports System.Reflection
Imports System.Globalization

Partial Public Class FormOrderUpload
    Inherits System.Windows.Forms.Form

#Region "Procedury a funkce"
    ''' <summary>
    ''' strTypCisla chooses the template ("EAN" or "ITEM"). strTypVystupu chooses both the source
    ''' grid and the row filter: "VALIDkomise" and "VALIDnekomise" read the split grids, while
    ''' "VALID", "INVALID" and any other value read DGdokumenty.
    ''' </summary>
    Private Sub subVytvoritXLSX(strSoubor As String, strTypCisla As String, strTypVystupu As String)
        Try
            Cursor = Cursors.WaitCursor
            Dim strPismeno1 As String
            Dim intPismeno1 As Integer
            Dim intPismeno2 As Integer
            Dim intPismeno3 As Integer
            Dim intX As Integer, intY As Integer, intZ As Integer
            Dim DG As DataGridView

            Dim strCisloPol As String 'aktuální číslo položky
            Dim strMnozstvi As String 'aktuální množství položky
            Dim X As Integer

            Dim strSloupecEAN As String = ComboBoxEAN.Text
            Dim strSloupecPIECES As String = ComboBoxPIECES.Text
            Dim strSloupecPRICE As String = ComboBoxPRICE.Text

            Dim strPomocnyRetezec As String
            strPomocnyRetezec = ""

            ' For these two price codes the note column gets a prefix naming which half of a split
            ' order the file holds. The half is judged only by the output file name's suffix.
            If (LabelKodCeny.Text = "VOC" Or LabelKodCeny.Text = "SVC") Then
                'rozdelit na dve objednavky v pripade "voc" a "svc"
                If strSoubor.EndsWith("-KOMISE.xlsx") Then strPomocnyRetezec = ">KOMISE< "
                If strSoubor.EndsWith("-FAKTURACE.xlsx") Then strPomocnyRetezec = ">FAKTURACE< "
            End If

            Select Case strTypVystupu
                Case "VALIDnekomise"
                    DG = DGdokumentyNEKOMISE
                Case "VALIDkomise"
                    DG = DGdokumentyKOMISE
                Case Else
                    DG = DGdokumenty
            End Select

            ' With any other strTypCisla no template is copied, so after this delete the workbook
            ' open below fails and the Catch shows the message.
            If File.Exists(strSoubor) Then
                File.Delete(strSoubor)
                Application.DoEvents()
            End If
            Select Case strTypCisla
                Case "EAN"
                    FileCopy(Application.StartupPath & "\ORDER_TEMPLATE_EAN.xlsx", strSoubor)
                Case "ITEM"
                    FileCopy(Application.StartupPath & "\ORDER_TEMPLATE_MAT.xlsx", strSoubor)
            End Select

            ' Turns the column letters chosen in the combo boxes into zero-based cell indices. For
            ' example, if the EAN combo shows the third letter of ABECEDA, intPismeno1 becomes 2.
            ' A letter that is not matched leaves its index at 0, the first column.
            For intX = 1 To DG.Columns.Count
                strPismeno1 = Mid(ABECEDA, intX, 1)
                If strPismeno1 = ComboBoxEAN.Text Then intPismeno1 = intX - 1
                If strPismeno1 = ComboBoxPIECES.Text Then intPismeno2 = intX - 1
                If strPismeno1 = ComboBoxPRICE.Text Then intPismeno3 = intX - 1
            Next

            ' This first pass only warns about empty keys, and only for "VALID" output; the export
            ' still continues. With the header checkbox set, row 0 is skipped in both passes.
            intZ = IIf(CheckBoxPrvniRadekZahlavi.Checked, 1, 0)
            For X = intZ To DG.Rows.Count - 1
                strCisloPol = DG.Rows(X).Cells(intPismeno1).Value
                If strCisloPol = "" And strTypVystupu = "VALID" Then MsgBox(If(PrelozitDoCZ, "Hodnota pro pole ", "Value for field ") & strTypCisla & If(PrelozitDoCZ, " chybí na řádku ", " is missing on row number ") & X & vbCrLf & vbCrLf & If(PrelozitDoCZ, "Neodesílejte tuto objednávku.", "Do not upload this order."), vbInformation, If(PrelozitDoCZ, "Chybí důležitá data", "Missing important data"))
            Next

            Dim workbook = New XLWorkbook(strSoubor)
            Dim worksheet = workbook.Worksheets(0)
            ' intY is incremented before each write, so data starts on sheet row 2, below the
            ' template's first row.
            intY = 1
            intZ = IIf(CheckBoxPrvniRadekZahlavi.Checked, 1, 0)
            For X = intZ To DG.Rows.Count - 1
                strCisloPol = DG.Rows(X).Cells(intPismeno1).Value
                strMnozstvi = DG.Rows(X).Cells(intPismeno2).Value
                Select Case strTypVystupu
                    Case "VALID", "VALIDkomise", "VALIDnekomise"
                        ' A row is written if its pieces cell is not marked INVALID and contains
                        ' "OK" or does not contain "available 0". So a partial-stock row such as
                        ' "10 - available 4" is still included; INVALID rows go only to the
                        ' invalid-items file.
                        If Not strMnozstvi.Contains("INVALID") And (strMnozstvi.Contains("OK") Or Not strMnozstvi.Contains("available 0")) Then
                            intY += 1
                            ' Worked examples: "10 - OK" gives "10". For "10 - available 4", " -
                            ' available" is found at index 2, and index 2 + 13 = 15 points at "4",
                            ' so the available quantity replaces the ordered one.
                            If strMnozstvi.IndexOf(" - OK") = -1 Then
                                strMnozstvi = strMnozstvi.Substring(strMnozstvi.IndexOf(" - available") + 13)
                            Else
                                strMnozstvi = strMnozstvi.Substring(0, strMnozstvi.IndexOf(" - OK"))
                            End If
                            worksheet.Cell("A" & intY.ToString).Value = strCisloPol
                            worksheet.Cell("A" & intY.ToString).Style.NumberFormat.Format = "000"
                            worksheet.Cell("B" & intY.ToString).Value = strMnozstvi
                            ' The price is written only when CheckBoxCena is ticked; otherwise 0
                            ' is written.
                            worksheet.Cell("C" & intY.ToString).Value = IIf(CheckBoxCena.Checked, DG.Rows(X).Cells(intPismeno3).Value, 0)
                            worksheet.Cell("D" & intY.ToString).Value = LabelKlicOdb.Text
                            worksheet.Cell("E" & intY.ToString).Value = strPomocnyRetezec & TextBoxPoznamka.Text
                        End If
                    ' Invalid rows keep their whole status text in column B, and their note has no
                    ' KOMISE/FAKTURACE prefix.
                    Case "INVALID"
                        If strMnozstvi.Contains("INVALID") Then
                            intY += 1
                            worksheet.Cell("A" & intY.ToString).Value = strCisloPol
                            worksheet.Cell("A" & intY.ToString).Style.NumberFormat.Format = "000"
                            worksheet.Cell("B" & intY.ToString).Value = strMnozstvi
                            worksheet.Cell("C" & intY.ToString).Value = IIf(CheckBoxCena.Checked, DG.Rows(X).Cells(intPismeno3).Value, 0)
                            worksheet.Cell("D" & intY.ToString).Value = LabelKlicOdb.Text
                            worksheet.Cell("E" & intY.ToString).Value = TextBoxPoznamka.Text
                        End If
                End Select
            Next
            workbook.Save()
            ' A used-row count of 1 means only the template's first row remains, so no item was
            ' written. The file has already been saved, so it stays on disk even when empty.
            If workbook.Worksheets(0).Rows.Count = 1 Then
                workbook = Nothing
                MsgBox("Vytvořený soubor:" & vbCrLf & strSoubor & vbCrLf & "neobsahuje žádné validní položky" & vbCrLf & "(pravděpodobně jsou položky nedostupné)")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subVytvoritXLSX")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Removes rows whose pieces cell, looked up by the column name shown in ComboBoxPIECES, is
    ''' empty or "0". The loop walks backwards so that removing a row does not shift rows not yet
    ''' visited. An exception, for example from a cell with no value, ends the loop early; Finally
    ''' still makes the grid visible again.
    ''' </summary>
    Private Sub subOdstranitNuloveRadky()
        Try
            Cursor = Cursors.WaitCursor
            Dim intLastRow = DGdokumenty.RowCount - 1
            Dim strPomocna As String

            With DGdokumenty
                .Visible = False
                For i = intLastRow To 0 Step -1
                    strPomocna = .Rows(i).Cells.Item(ComboBoxPIECES.Text).Value.ToString
                    If strPomocna = "" Or strPomocna = "0" Then .Rows.Remove(.Rows(i))
                Next
            End With
            LabelPocetPolozek.Text = "Rows: " & DGdokumenty.Rows.Count.ToString
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subOdstranitNuloveRadky")
        Finally
            DGdokumenty.Visible = True
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds DGdokumenty from the workbook whose path is held in the status label's tooltip.
    ''' Each row of the sheet's used range is copied cell by cell into a new grid row, up to the
    ''' grid's column count. Rows are skipped when the key cell's text is at most 9 characters or
    ''' the pieces value is empty or "0". The grid is hidden while filling, and a progress bar
    ''' tracks rows.
    ''' </summary>
    Private Sub subNacistJenNenuloveRadkyDoListView()
        Dim range As IXLRange
        Dim extRange As IXLRange
        Dim intRowsNumber As Integer
        Dim strPomocna As String

        Try
            Cursor = Cursors.WaitCursor
            DGdokumenty.Rows.Clear()
            LabelPocetPolozek.Text = ""
            Application.DoEvents()

            Dim workbook = New XLWorkbook(ToolStripStatusLabelExcelObjednavka.ToolTipText)
            Dim worksheet = workbook.Worksheet(1)
            range = worksheet.RangeUsed()
            intRowsNumber = range.Rows.Count

            DGdokumenty.Visible = False
            ProgressBar.Maximum = intRowsNumber
            Application.DoEvents()

            For X = 1 To intRowsNumber
                ProgressBar.Value = X
                Application.DoEvents()

                ' i is the target grid column, reset for each source row.
                i = 0
                ' Columns are counted from the used range's first column, so if the used data
                ' starts at sheet column B, grid column 0 receives B. The letters from the combo
                ' boxes below are also relative to this row range.
                extRange = worksheet.Range(range.Cell(X, 1), range.Cell(X, DGdokumenty.Columns.Count))

                If CheckBoxPrvniRadekZahlavi.Checked And X = 1 Then
                    'řádek záhlaví se načítá bez kontroly
                Else
                    ' For example, a key of 8 characters is dropped, as is an empty key.
                    If Len(extRange.Cell(1, ComboBoxEAN.Text).RichText.Text) <= 9 Then Continue For
                    strPomocna = extRange.Cell(1, ComboBoxPIECES.Text).Value.ToString
                    If strPomocna = "" Or strPomocna = "0" Then Continue For
                End If

                DGdokumenty.Rows.Add()
                For Each xlCell As IXLCell In extRange.Cells
                    DGdokumenty.Rows(DGdokumenty.Rows.Count - 1).Cells(i).Value = xlCell.Value
                    i = i + 1
                Next
            Next
            LabelPocetPolozek.Text = If(PrelozitDoCZ, "Řádek: ", "Rows: ") & DGdokumenty.Rows.Count.ToString
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subNacistJenNenuloveRadkyDoListView")
        Finally
            DGdokumenty.Visible = True
            Application.DoEvents()
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when every row has been checked. On an exception it returns False and disables
    ''' the create and upload buttons. The stock report downloaded is the VIP one when LabelVIP is
    ''' visible, and the normal one otherwise.
    ''' </summary>
    Private Function fceKontrola(strTypCisla As String) As Boolean
        Try
            bolExistujiNeplatnePolozky = False

            LabelInfo.Text = If(PrelozitDoCZ, "stažení stavu skladu ...", "downloading Stock status ...")
            Application.DoEvents()
            SouborStockStatus = Application.StartupPath & "\STOCK.xlsx"

            If LabelVIP.Visible Then
                subDownloadSoubor("/sites/INTERNAL/objednavky/_STOCK_STATUS_/STOCKREPORT_VIP.xlsx", SouborStockStatus)
            Else
                subDownloadSoubor("/sites/INTERNAL/objednavky/_STOCK_STATUS_/STOCKREPORT_NORMAL.xlsx", SouborStockStatus)
            End If
            Cursor = Cursors.WaitCursor


            Dim workbook As New XLWorkbook(SouborStockStatus)
            Dim ws1 As IXLWorksheet = workbook.Worksheet(1)
            Dim booKomise As Byte = 0
            Dim bolPridanaPoznamka As Boolean = False

            Dim intRAIL_EAN As Integer
            Dim strRAIL_EAN As String

            Dim intMnozstvi As Integer
            Dim results As IXLCells

            ' Starting at 1 keeps a header in row 0 out of the check.
            Dim intStartRow As Integer = IIf(CheckBoxPrvniRadekZahlavi.Checked, 1, 0)

            For intCounter = intStartRow To DGdokumenty.Rows.Count - 1
                With DGdokumenty.Rows(intCounter)
                    strRAIL_EAN = Trim(.Cells.Item(ComboBoxEAN.Text).Value)
                    ' A row without a key has no search result of its own.
                    If strRAIL_EAN = "" Then results = Nothing : GoTo NeplatnaPolozka
                    ' The pieces text is converted implicitly to Integer, so non-numeric text
                    ' raises an exception that ends the whole check through the Catch.
                    intMnozstvi = Trim(.Cells.Item(ComboBoxPIECES.Text).Value)
                    subInfo(DGdokumenty.Rows.Count, intCounter, If(PrelozitDoCZ, "kontrola položek ", "checking item ") & strRAIL_EAN)
                    ' The search matches cells anywhere in the sheet, ignoring case. Only the
                    ' first hit is then verified: the value in its row's column 6 (EAN mode) or
                    ' column 4 (item mode) must equal the key exactly, or the row falls through to
                    ' NeplatnaPolozka.
                    results = ws1.Search(strRAIL_EAN, System.Globalization.CompareOptions.OrdinalIgnoreCase)

                    ' With the availability check off, no lookup result is used for marking, and a
                    ' zero quantity is not flagged here either.
                    If Not CheckBoxCheckAvailability.Checked Then GoTo BezKontrolyDostupnosti
                    ' A zero or negative quantity skips the lookup and is marked " / INVALID" at
                    ' KontrolaMnozstvi.
                    If intMnozstvi <= 0 Then GoTo KontrolaMnozstvi
                    If results.Count > 0 Then
                        Dim intnumber As Integer
                        If RadioButtonEAN.Checked Then
                            intnumber = 6
                        Else
                            intnumber = 4
                        End If
                        If strRAIL_EAN = ws1.Cell(results(0).Address.RowNumber, intnumber).Value.ToString Then
                            ' Only warehouse 001 compares against stock in column E. With an order
                            ' of 3 and stock of 4, the cell becomes "3 - OK". With an order of 10
                            ' and stock of 4, it becomes "10 - available 4", and the export writes
                            ' 4. With stock of 0, "10 - available 0" is left out of the valid
                            ' export.
                            If DropDownButtonSklad.Text = "001" Then
                                intRAIL_EAN = ws1.Cell("E" & results(0).Address.RowNumber).Value
                                If intMnozstvi <= intRAIL_EAN Then
                                    .Cells.Item(ComboBoxPIECES.Text).Value = CStr(.Cells(ComboBoxPIECES.Text).Value) & " - OK"
                                    .DefaultCellStyle.BackColor = Color.LightGreen
                                Else
                                    .Cells.Item(ComboBoxPIECES.Text).Value = CStr(.Cells(ComboBoxPIECES.Text).Value) & " - available " & intRAIL_EAN
                                    .DefaultCellStyle.BackColor = Color.Khaki
                                    bolPridanaPoznamka = True
                                End If
                            Else
                                ' For any warehouse other than 001 a verified item is always
                                ' marked OK, whatever its quantity.
                                .Cells.Item(ComboBoxPIECES.Text).Value = CStr(.Cells(ComboBoxPIECES.Text).Value) & " - OK" 'pokud se jedná o jiný sklad, než je hlavní, nikde toto množství nekontroluju 
                                .DefaultCellStyle.BackColor = Color.LightCyan
                            End If
                            ' Jumping past NeplatnaPolozka keeps a found item from being marked
                            ' invalid; KontrolaMnozstvi does nothing here because the quantity is
                            ' positive.
                            GoTo KontrolaMnozstvi
                        End If
                    End If

' Reached for an empty key, for no search hit, or when the first hit's row holds a different
' number. The text appended here is what makes subVytvoritXLSX route the row to the invalid file.
NeplatnaPolozka:
                    bolExistujiNeplatnePolozky = True
                    .Cells.Item(ComboBoxPIECES.Text).Value = CStr(.Cells.Item(ComboBoxPIECES.Text).Value) & " / INVALID " & strTypCisla
                    .DefaultCellStyle.BackColor = Color.Red

KontrolaMnozstvi:
                    If intMnozstvi <= 0 Then
                        bolExistujiNeplatnePolozky = True
                        .Cells.Item(ComboBoxPIECES.Text).Value = CStr(.Cells.Item(ComboBoxPIECES.Text).Value) & " / INVALID"
                        .DefaultCellStyle.BackColor = Color.Red
                    End If

BezKontrolyDostupnosti:
                    ' Runs for every row when the availability check is off. A row already marked
                    ' INVALID is not also given " - OK".
                    If Not CheckBoxCheckAvailability.Checked And Not CStr(.Cells(ComboBoxPIECES.Text).Value).Contains("INVALID") Then
                        .Cells.Item(ComboBoxPIECES.Text).Value = CStr(.Cells(ComboBoxPIECES.Text).Value) & " - OK"
                        .DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                    End If

                    DGdokumenty.FirstDisplayedScrollingRowIndex = intCounter
                    ' Splitting happens when the commission label is visible and either the order
                    ' type text converts to 0 or the split checkbox is ticked. Copies are taken
                    ' after marking, so the split grids carry the same status text that
                    ' subVytvoritXLSX parses.
                    If (LabelKomise.Visible And ((DropDownButtonTypObjednavky.Text) = 0)) Or (LabelKomise.Visible And CheckBoxRozkladKomiseFakturace.Checked) Then
                        DGdokumentyKOMISE.Height = DGdokumenty.Height / 2 - 50
                        DGdokumentyNEKOMISE.Height = DGdokumenty.Height / 2 - 50
                        ' The header in row 0 is copied into both split grids when the first data
                        ' row (index 1) is handled.
                        If CheckBoxPrvniRadekZahlavi.Checked And intCounter = 1 Then 'pokud se jedná o nadpis, nikdy ho nepřidávat do nekomisního zboží - bude v obou
                            DGdokumentyKOMISE.Rows.Add(KopieRadkuDatagridu(DGdokumenty.Rows(0)))
                            DGdokumentyNEKOMISE.Rows.Add(KopieRadkuDatagridu(DGdokumenty.Rows(0)))
                        End If

                        ' Column G of the matched stock row decides the grid: a value of 1 sends
                        ' the row to the commission grid and makes it bold; any other value, or no
                        ' match, sends it to the non-commission grid.
                        If results Is Nothing OrElse results(0) Is Nothing Then
                            booKomise = 0
                        Else
                            booKomise = ws1.Cell("G" & results(0).Address.RowNumber).Value
                        End If

                        If booKomise = 1 Then
                            DGdokumentyKOMISE.Rows.Add(KopieRadkuDatagridu(DGdokumenty.Rows(intCounter)))
                            intPocetKOMISE += 1
                            .DefaultCellStyle.Font = New Font(DGdokumenty.Font, FontStyle.Bold)
                        Else
                            DGdokumentyNEKOMISE.Rows.Add(KopieRadkuDatagridu(DGdokumenty.Rows(intCounter)))
                            intPocetFAKTURACE += 1
                            .DefaultCellStyle.Font = New Font(DGdokumenty.Font, FontStyle.Regular)
                        End If
                        DGdokumenty.Visible = False
                        DGdokumentyKOMISE.Visible = True
                        CheckBoxOdeslatKomisi.Visible = True
                        DGdokumentyNEKOMISE.Visible = True
                        CheckBoxOdeslatFakturaci.Visible = True
                    End If
                End With
            Next


            ' Shown when at least one row was reduced to its available stock.
            If bolPridanaPoznamka = True Then
                MsgBox("Do objednávky budou zahrnuty POUZE DOSTUPNÉ položky", MsgBoxStyle.Information, "SELTALIO")
            End If
            ' This reminder appears on every completed check for any warehouse other than 001.
            If DropDownButtonSklad.Text <> "001" Then MsgBox(If(PrelozitDoCZ, "Kontrola dostupnosti je možná pouze pro hlavní sklad 001", "Pieces availability check is performed only for the Main Stock 001"), MsgBoxStyle.Information, "SELTALIO")
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "fceKontrola")
            ButtonCreateOrderFile.Enabled = False
            ButtonUploadOrderFile.Enabled = False
            Return False
        Finally
            Cursor = Cursors.Default
        End Try
    End Function

    'kopirovani radku v Datagrid View 
    Private Function KopieRadkuDatagridu(KopirovanyRadek As DataGridViewRow) As DataGridViewRow
        ' Clone copies the row's structure and style but not its cell values, so the values are
        ' copied by position. This gives a detached row that can be added to a different grid. On
        ' an exception it returns Nothing after showing the message.
        Try
            Dim X As Integer = 0
            Dim newRowClone As DataGridViewRow = CType(KopirovanyRadek.Clone(), DataGridViewRow)
            For Each oCell As DataGridViewCell In KopirovanyRadek.Cells
                newRowClone.Cells(X).Value = oCell.Value
                X = X + 1
            Next
            Return newRowClone
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "KopieRadkuDatagridu")
            Return Nothing
        End Try
    End Function

#End Region
End Class
