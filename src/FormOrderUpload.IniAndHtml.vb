' Loads and saves the form's settings in a positional text file (SeltaLio.ini in the root folder),
' lists the spreadsheets in a chosen folder, and exports the document grid to an Excel workbook or
' an HTML page. subNacistINI and subUlozitINI read and write the same lines in the same fixed
' order, so adding or moving a line means changing both. Control tags hold the raw stored values
' between a load and the next save, and in dealer mode the file is also copied to and from a
' dealer-specific path. The Excel and HTML exports read DGdokumenty directly and overwrite their
' target files each time.
Imports System.IO
Imports ClosedXML.Excel

Partial Public Class FormOrderUpload
    Inherits Form

    'Požadováno Návrhářem formulářů systému Windows.

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the components
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    '///////////////////////////////////////////////////////////////////////////////////////// 
    Private Sub subNacistINI()
        Try
            Cursor = Cursors.WaitCursor

            ' In dealer mode the dealer's file is copied over the local one first, so the read
            ' below sees the dealer's settings.
            If bolDealerVerze Then
                If File.Exists(strDealerINI) Then FileCopy(strDealerINI, KorenovaSlozka & "\SeltaLio.ini")
                Application.DoEvents()
            End If

            Dim strPrvniRadek As String
            Using objReader As New StreamReader(KorenovaSlozka & "\SeltaLio.ini")
                Dim strVyberSkladu As String

                ' Lines are read strictly in order without checking keys, so the file must keep
                ' the same line order that subUlozitINI writes.
                strPrvniRadek = Trim(objReader.ReadLine)

                ' The raw first line, prefix included, is kept in the Tag so subUlozitINI can
                ' write it back unchanged.
                LabelOdberatel.Tag = strPrvniRadek
                strPrvniRadek = strPrvniRadek.Replace("odberatel:", "")
                ' A comma form carries name, login and password, e.g. "odberatel:ABC,u,p" gives
                ' label ABC, login u and password p. In dealer mode the label shows the dealer
                ' name instead.
                If strPrvniRadek.Contains(",") Then
                    Dim strOddelovac() As String = Split(strPrvniRadek, ",")
                    LabelOdberatel.Text = IIf(bolDealerVerze, strDealerJmeno, strOddelovac(0))
                    FormUvod.TextBoxName.Text = strOddelovac(1)
                    FormUvod.TextBoxPassword.Text = strOddelovac(2)
                Else
                    LabelOdberatel.Text = strPrvniRadek
                End If

                ' These five lines are read unconditionally; if the file ends early, calling
                ' Replace on Nothing throws and reading stops in the Catch.
                LabelKlicOdb.Text = Trim(objReader.ReadLine.Replace("klic_odb:", ""))
                LabelKodCeny.Text = Trim(objReader.ReadLine.Replace("kod_ceny:", ""))

                DropDownButtonSklad.Tag = Trim(objReader.ReadLine.Replace("cis_skladu:", ""))
                DropDownButtonTypObjednavky.Tag = Trim(objReader.ReadLine.Replace("typ_obj:", ""))
                CheckBoxCena.Tag = Trim(objReader.ReadLine.Replace("cena_xls:", ""))
                ' The Tag holds a string, and VB converts it for the comparison with 1, so "1"
                ' shows the price checkbox; other values leave its visibility unchanged.
                If CheckBoxCena.Tag = 1 Then CheckBoxCena.Visible = True

                ' A single value is shown directly. A comma list fills the dropdown, and the first
                ' entry becomes the text while the text is still "...", e.g. "1,2,5" shows "1" and
                ' adds three items.
                If InStr(DropDownButtonSklad.Tag, ",") = 0 Then
                    DropDownButtonSklad.Text = DropDownButtonSklad.Tag
                Else
                    Dim strOddelovac() As String = Split(DropDownButtonSklad.Tag, ",")
                    For Each strVyberSkladu In strOddelovac
                        If DropDownButtonSklad.Text = "..." Then DropDownButtonSklad.Text = strVyberSkladu
                        DropDownButtonSklad.DropDownItems.Add(strVyberSkladu)
                    Next
                    ' The full list is then passed on with the "STOCK" marker and the form name.
                    subVyberSkladNeboTypObjednavky(strOddelovac, "STOCK", Name)
                End If

                ' Order types follow the same single-value or comma-list rule as the warehouses
                ' above.
                If InStr(DropDownButtonTypObjednavky.Tag, ",") = 0 Then
                    DropDownButtonTypObjednavky.Text = DropDownButtonTypObjednavky.Tag
                Else
                    Dim strOddelovac() As String = Split(DropDownButtonTypObjednavky.Tag, ",")
                    For Each strVyberSkladu In strOddelovac
                        If DropDownButtonTypObjednavky.Text = "..." Then DropDownButtonTypObjednavky.Text = strVyberSkladu
                        DropDownButtonTypObjednavky.DropDownItems.Add(strVyberSkladu)
                    Next
                    subVyberSkladNeboTypObjednavky(strOddelovac, "ORDER", Name)
                End If

                ' If the folder line is missing or empty, the default is the ORDERS subfolder of
                ' the root folder.
                strPrvniRadek = objReader.ReadLine
                If strPrvniRadek Is Nothing Or strPrvniRadek = "" Then
                    Soubory.Tag = KorenovaSlozka & "\ORDERS"
                Else
                    Soubory.Tag = Trim(strPrvniRadek.Replace("slozka:", ""))
                End If

                ' Only these two modelid values change the form; any other value leaves the radio
                ' buttons and panels as they are.
                strPrvniRadek = objReader.ReadLine
                If strPrvniRadek IsNot Nothing Then
                    If strPrvniRadek = "modelid:ITEM" Then RadioButtonITEM.Checked = True
                    If strPrvniRadek = "modelid:AMAZON" Then
                        Text = "AMAZON SHIPPING - SeltaLio"
                        PanelKonfigurace.Visible = False
                        PanelAmazon.Visible = True
                        TabControl1.TabPages.Item(0).Text = "Výběr souborů výdejky a AMAZON Shipment"
                        TabControl1.TabPages.Item(1).Text = "Zpracování výdejky do souboru AMAZON Shipment"
                        StatusStrip2.Visible = False
                    End If
                End If

                ' The last three lines are optional, and each read is guarded against the end of
                ' the file.
                strPrvniRadek = objReader.ReadLine
                If strPrvniRadek IsNot Nothing Then ComboBoxEAN.Text = strPrvniRadek.Replace("ean:", "")

                strPrvniRadek = objReader.ReadLine
                If strPrvniRadek IsNot Nothing Then ComboBoxPIECES.Text = strPrvniRadek.Replace("pieces:", "")

                strPrvniRadek = objReader.ReadLine
                If strPrvniRadek IsNot Nothing Then ComboBoxPRICE.Text = strPrvniRadek.Replace("price:", "")
            End Using

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subNacistINI")
        Finally
            ' The cursor is reset whether or not reading failed.
            Cursor = Cursors.Default
        End Try
    End Sub
    '///////////////////////////////////////////////////////////////////////////////////////// 
    Private Sub subUlozitINI()
        Try
            Cursor = Cursors.WaitCursor

            ' In dealer mode the dealer's own values replace the displayed ones before writing, so
            ' the file always carries them.
            If bolDealerVerze Then
                LabelOdberatel.Tag = strDealerPrvniRadek
                LabelKlicOdb.Text = strDealerKlicPartnera
                LabelKodCeny.Text = strDealerKodCeny
            End If

            Dim strModelID As String
            ' False overwrites the file. The lines mirror the read order in subNacistINI.
            Using objWriter As New StreamWriter(KorenovaSlozka & "\SeltaLio.ini", False)
                objWriter.WriteLine(LabelOdberatel.Tag)
                objWriter.WriteLine("klic_odb:" & LabelKlicOdb.Text)
                objWriter.WriteLine("kod_ceny:" & LabelKodCeny.Text)
                objWriter.WriteLine("cis_skladu:" & DropDownButtonSklad.Tag)
                objWriter.WriteLine("typ_obj:" & DropDownButtonTypObjednavky.Tag)
                objWriter.WriteLine("cena_xls:" & CheckBoxCena.Tag)
                objWriter.WriteLine("slozka:" & Soubory.Tag)

                ' Panel visibility decides the stored mode, and it is the same panel that loading
                ' makes visible.
                If PanelAmazon.Visible Then
                    strModelID = "modelid:AMAZON"
                Else
                    strModelID = If(RadioButtonEAN.Checked, "modelid:EAN", "modelid:ITEM")
                End If
                objWriter.WriteLine(strModelID)
                objWriter.WriteLine("ean:" & ComboBoxEAN.Text)
                objWriter.WriteLine("pieces:" & ComboBoxPIECES.Text)
                objWriter.WriteLine("price:" & ComboBoxPRICE.Text)
            End Using

            If bolDealerVerze Then
                ' The saved file is copied back to the dealer path, so the next dealer-mode load
                ' starts from it.
                If strDealerINI IsNot Nothing Then FileCopy(KorenovaSlozka & "\SeltaLio.ini", strDealerINI)
                Application.DoEvents()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subUlozitINI")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    '///////////////////////////////////////////////////////////////////////////////////////// 
    Private Sub subInfo(intMax As Integer, intHodnota As Integer, strPopis As String)
        ' Errors are ignored here, for example a value outside the progress bar range, so a bad
        ' update never interrupts the caller.
        On Error Resume Next
        ' An empty description clears the label; otherwise " ..." is appended, e.g. "Loading"
        ' becomes "Loading ...".
        LabelInfo.Text = IIf(strPopis = "", "", strPopis & " ...")
        ' Maximum is set before Value so that the new value is checked against the new range.
        ProgressBar.Maximum = intMax
        ProgressBar.Value = intHodnota
    End Sub
    '///////////////////////////////////////////////////////////////////////////////////////// 
    Private Sub subZobrazitObsahSlozky(strCesta As String)
        Try
            Dim DIslozka As New DirectoryInfo(strCesta)
            Dim FIfiles As FileInfo()

            LabelvybranaSlozka.Text = strCesta
            ' Storing the path in the Tag lets subUlozitINI persist the last folder shown.
            Soubory.Tag = strCesta
            Soubory.Items.Clear()
            FIfiles = DIslozka.GetFiles()

            For Each xCesta In FIfiles
                ' The extension check is case-insensitive. Each item is keyed by the folder path,
                ' shows the file name with image index 4, and has the creation time as a sub-item.
                If LCase(xCesta.Extension) = ".xlsx" Or LCase(xCesta.Extension) = ".xls" Then
                    Soubory.Items.Add(strCesta, xCesta.Name, 4).SubItems.Add(xCesta.CreationTime.ToString)
                End If
            Next


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subZobrazitObsahSlozky")
        End Try
    End Sub
    '///////////////////////////////////////////////////////////////////////////////////////// 
    Private Sub ButtonDetail_Click(sender As Object, e As EventArgs) Handles ButtonDetail.Click
        Try
            Cursor = Cursors.WaitCursor
            ' The partner key is passed through the form's Tag, and the create and delete buttons
            ' are hidden so the dialog only shows details.
            FormNovyZakaznik.Tag = LabelKlicOdb.Text
            FormNovyZakaznik.Text = "Partner details (" & FormNovyZakaznik.Tag & ")"
            FormNovyZakaznik.ButtonVytvoritZakaznika.Text = "PARTNER DETAILS"
            FormNovyZakaznik.ButtonVytvoritZakaznika.Visible = False
            FormNovyZakaznik.ButtonDelete.Visible = False
            FormNovyZakaznik.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ButtonDetail_Click")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    '///////////////////////////////////////////////////////////////////////////////////////// 
    Private Sub ButtonOtevritGridVExcelu_Click(sender As Object, e As EventArgs) Handles ButtonOtevritGridVExcelu.Click
        Try
            If DGdokumenty.Rows.Count = 0 Then Exit Sub
            Cursor = Cursors.WaitCursor
            ' A fixed temporary file is reused and deleted first, so each export replaces the
            ' previous one.
            Dim cesta As String = KorenovaSlozka & "\ORDER_TMP.xlsx"
            If File.Exists(cesta) Then File.Delete(cesta)
            Dim dt As New DataTable
            For Each column As DataGridViewColumn In DGdokumenty.Columns
                ' DataTable column names come from the header texts, so the headers must be
                ' distinct for Add to succeed.
                dt.Columns.Add(column.HeaderText)
            Next
            For Each row As DataGridViewRow In DGdokumenty.Rows
                dt.Rows.Add()
                For Each cell As DataGridViewCell In row.Cells
                    ' Every cell value is stored as text, so the sheet gets text cells, not
                    ' numbers.
                    dt.Rows(dt.Rows.Count - 1)(cell.ColumnIndex) = cell.Value.ToString
                Next
            Next

            Using DocumentWorkBook As New XLWorkbook()
                ' ClosedXML writes the table with a header row into a new sheet named "order".
                DocumentWorkBook.Worksheets.Add(dt, "order")
                Dim DocumentWorkSheet As IXLWorksheet = DocumentWorkBook.Worksheet(1)
                Dim DocumentRange As IXLRange = DocumentWorkSheet.RangeUsed
                DocumentRange.Style.Alignment.WrapText = False
                DocumentWorkSheet.Columns().AdjustToContents()
                DocumentWorkBook.SaveAs(cesta)
            End Using

            ' The file URI is opened with the system's default handler for .xlsx.
            Process.Start("file:///" & cesta)


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ButtonOtevritGridVExcelu_Click")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    '///////////////////////////////////////////////////////////////////////////////////////// 
    Private Sub subGenerateHTML(strOutputFile As String)
        Try

            ' The old file is removed first, so if no table is produced no stale page remains.
            If File.Exists(strOutputFile) Then
                File.Delete(strOutputFile)
                Application.DoEvents()
            End If
            Dim strTable As String = GridViewToHtmlTable(DGdokumenty)
            ' In VB, Nothing compares equal to "", so a conversion that ended in its Catch also
            ' stops here.
            If strTable = "" Then Exit Sub
            ' False means the text replaces any existing content.
            My.Computer.FileSystem.WriteAllText(strOutputFile, strTable, False)
            Application.DoEvents()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subGenerateHTML")
        End Try
    End Sub
    '///////////////////////////////////////////////////////////////////////////////////////// 
    Private Function GridViewToHtmlTable(ByVal DG As DataGridView) As String
        Try
            Dim strRGB As String

            Dim strHTMLtable As String = "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbNewLine
            strHTMLtable += "<head>" & vbNewLine
            strHTMLtable += "<meta content = 'text/html; charset=utf-8' http-equiv='Content-Type' />" & vbNewLine
            strHTMLtable += "<title>SELTALIO</title>" & vbNewLine
            strHTMLtable += "<style type = 'text/css' >" & vbNewLine
            strHTMLtable += ".tabulka {font-family: Tahoma;font-size: 10pt;color: #333333;text-align: left;width: 100%;}" & vbNewLine
            strHTMLtable += ".obrazek {Color:  #808080;text-align: left;width: 80px;height: 135px;margin-bottom: 10px;}" & vbNewLine
            strHTMLtable += ".bunka {border-bottom-style: dotted;border-bottom-width: 1px;border-bottom-color: #CCCCCC;padding-top: 10px;padding-bottom: 10px; padding-left: 20px}" & vbNewLine
            strHTMLtable += "</style>" & vbNewLine
            strHTMLtable += "</head>" & vbNewLine
            strHTMLtable += "<body>" & vbNewLine

            strHTMLtable += "<table Class='tabulka'>" & vbNewLine
            ' One table row is built per grid row, and every cell is included, with no separate
            ' header element.
            For Each row As DataGridViewRow In DG.Rows
                strHTMLtable += "<tr>" & vbNewLine
                Dim rowColor = row.DefaultCellStyle.BackColor
                ' Row colours map Khaki to yellow and Red to red; otherwise the first row is grey
                ' only when the checkbox marks it as a header.
                Select Case rowColor
                    Case Color.Khaki
                        strRGB = " bgcolor = 'yellow'"
                    Case Color.Red
                        strRGB = " bgcolor = 'red'"
                    Case Else
                        If CheckBoxPrvniRadekZahlavi.Checked And row.Index = 0 Then strRGB = " bgcolor = 'silver'" Else strRGB = ""
                End Select

                For i = 0 To DG.Columns.Count - 1
                    ' The row colour is repeated on each cell through the bgcolor attribute.
                    strHTMLtable += "<td Class='bunka'" & strRGB & ">" + row.Cells(i).Value.ToString + "</td>"
                Next
                strHTMLtable += "</tr>" & vbNewLine
            Next

            strHTMLtable += "</table>" & vbNewLine
            strHTMLtable += "</body>" & vbNewLine
            ' The timestamp, formatted day/month/year with 24-hour time, is appended after the
            ' closing body tag.
            strHTMLtable += "<span Class=""tabulka""><br /><br /><br /><em>Generated on: " & DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss") & "</em></span>" & vbNewLine
            strHTMLtable += "</html>"

            Return strHTMLtable

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "GridViewToHtmlTable")
        End Try

    End Function

End Class
