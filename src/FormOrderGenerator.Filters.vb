' Builds order spreadsheets from the order grid, loads customer settings from an INI file, and
' filters the product catalogue for display. subVytvoritXLSX_EAN copies a template workbook and
' writes one sheet row per exported order line, choosing lines by their commission marker in
' column 7. The tree-view and clear-filter handlers only write the chosen values into status-strip
' labels and then call subFiltruj. subFiltruj reads those labels back as its filter state, copies
' the matching rows from DGSeznamKomplet into DGSeznamVyber, and shows the active filters. The
' status labels are therefore the shared state between the handlers and the filter.
Imports System.IO
Imports ClosedXML.Excel

Partial Public Class FormOrderGenerator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strKomise picks the lines to write: "KomiseANO" takes lines whose column 7 is "0",
    ''' "KomiseNE" takes every other line, and "Vsechno" takes all of them. Any other value writes
    ''' no rows but still saves the template copy. Errors are shown in a message box titled with the
    ''' method name, and the cursor is restored in Finally.
    ''' </summary>
    Private Sub subVytvoritXLSX_EAN(ByVal strSoubor As String, ByVal strKomise As String)
        Try
            Cursor = Cursors.WaitCursor

            Dim TextZprava As String = ""
            ' The marker text goes before the note in column E only for price codes VOC and SVC,
            ' and only when the file name ends in one of the two suffixes. Otherwise it stays
            ' empty.
            If LabelKodCeny.Text = "VOC" Or LabelKodCeny.Text = "SVC" Then
                If strSoubor.EndsWith("-KOMISE.xlsx") Then TextZprava = ">KOMISE< "
                If strSoubor.EndsWith("-FAKTURACE.xlsx") Then TextZprava = ">FAKTURACE< "
            End If

            ' Deleting an existing file first means the output always starts as a fresh copy of
            ' the template in the startup folder.
            If IO.File.Exists(strSoubor) Then
                IO.File.Delete(strSoubor)
                Application.DoEvents()
            End If

            FileCopy(Application.StartupPath & "\ORDER_TEMPLATE_EAN.xlsx", strSoubor)

            Dim r As Integer
            Dim radek As Integer

            Using xlDoc As New ClosedXML.Excel.XLWorkbook(strSoubor)
                Dim xlSheet As IXLWorksheet = xlDoc.Worksheets(0)


                'NOTE
                Dim strOptionalNote As String = TextBoxOptionalNote.Text
                ' Class-level flag that callers can read after this method returns to learn
                ' whether a filtered export got any lines. The two commission cases set it.
                bolXLSXsouborObsahujeRadky = False
                ' Sheet row 1 is left to the template. radek is raised before each write, so three
                ' exported lines land in rows 2, 3 and 4.
                radek = 1
                ' Stops one short of the last grid row. With Rows.Count = 5, r runs 0 to 3, and a
                ' grid of one row exports nothing.
                For r = 0 To DGpolozky.Rows.Count - 2

                    'KOMPLET export
                    'KOMISE-ANO export
                    'KOMISE-NE export
                    Select Case strKomise
                        Case "KomiseANO"    'jen s ANO
                            If DGpolozky.Rows(r).Cells(7).Value = "0" Then
                                radek += 1
                                bolXLSXsouborObsahujeRadky = True
                                xlSheet.Cell("A" & radek.ToString).Value = DGpolozky.Rows(r).Cells(1).Value
                                ' Format "000" pads a numeric value to three digits, so 7 shows as
                                ' 007. Text values are not affected by the format.
                                xlSheet.Cell("A" & radek.ToString).Style.NumberFormat.Format = "000"

                                xlSheet.Cell("B" & radek.ToString).Value = DGpolozky.Rows(r).Cells(5).Value
                                xlSheet.Cell("B" & radek.ToString).Style.NumberFormat.Format = "0"

                                ' Turns a decimal comma into a dot, so "12,50" is written as
                                ' "12.50".
                                xlSheet.Cell("C" & radek.ToString).Value = Replace(DGpolozky.Rows(r).Cells(6).Value, ",", ".")
                                xlSheet.Cell("C" & radek.ToString).Style.NumberFormat.Format = "#,##0.00"

                                xlSheet.Cell("D" & radek.ToString).Value = LabelKlicOdb.Text
                                xlSheet.Cell("E" & radek.ToString).Value = TextZprava & strOptionalNote

                            End If

                        Case "KomiseNE"     'bez ANO
                            If DGpolozky.Rows(r).Cells(7).Value <> "0" Then
                                radek += 1
                                bolXLSXsouborObsahujeRadky = True
                                xlSheet.Cell("A" & radek.ToString).Value = DGpolozky.Rows(r).Cells(1).Value
                                xlSheet.Cell("A" & radek.ToString).Style.NumberFormat.Format = "000"
                                xlSheet.Cell("B" & radek.ToString).Value = DGpolozky.Rows(r).Cells(5).Value
                                xlSheet.Cell("B" & radek.ToString).Style.NumberFormat.Format = "0"

                                xlSheet.Cell("C" & radek.ToString).Value = Replace(DGpolozky.Rows(r).Cells(6).Value, ",", ".")
                                xlSheet.Cell("C" & radek.ToString).Style.NumberFormat.Format = "#,##0.00"

                                xlSheet.Cell("D" & radek.ToString).Value = LabelKlicOdb.Text
                                xlSheet.Cell("E" & radek.ToString).Value = TextZprava & strOptionalNote
                            End If
                        ' Exports every line whatever its column 7 holds.
                        Case "Vsechno"      'bez ohledu na komisi
                            radek += 1

                            xlSheet.Cell("A" & radek.ToString).Value = DGpolozky.Rows(r).Cells(1).Value
                            xlSheet.Cell("A" & radek.ToString).Style.NumberFormat.Format = "000"
                            xlSheet.Cell("B" & radek.ToString).Value = DGpolozky.Rows(r).Cells(5).Value
                            xlSheet.Cell("B" & radek.ToString).Style.NumberFormat.Format = "0"

                            xlSheet.Cell("C" & radek.ToString).Value = Replace(DGpolozky.Rows(r).Cells(6).Value, ",", ".")

                            xlSheet.Cell("D" & radek.ToString).Value = LabelKlicOdb.Text
                            xlSheet.Cell("E" & radek.ToString).Value = TextZprava & strOptionalNote
                    End Select
                Next

                xlDoc.Save()
            End Using

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subVytvoritXLSX_EAN")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Reads five lines of SeltaLio.ini in fixed order: customer, customer key, price code,
    ''' warehouse number and order type. Each line is stripped of its "name:" prefix.
    ''' </summary>
    Private Sub subNacistINI()
        Try
            Cursor = Cursors.WaitCursor

            ' In the dealer version, the dealer INI, when present, is copied over SeltaLio.ini
            ' before it is read.
            If bolDealerVerze Then
                If IO.File.Exists(strDealerINI) Then
                    FileCopy(strDealerINI, KorenovaSlozka & "\SeltaLio.ini")
                End If
                Application.DoEvents()
            End If

            Dim Radka As String
            Using objReader As New IO.StreamReader(KorenovaSlozka & "\SeltaLio.ini")
                Radka = Trim(objReader.ReadLine())
                LabelOdberatel.Tag = Radka 'slouží pro načtení kódu země
                ' Only the first line's prefix is removed here. The Tag above keeps the whole
                ' line, with its prefix, for the country code.
                Radka = Radka.Replace("odberatel:", "")
                ' The company name is the text before the first comma, so "odberatel:ABC,XYZ"
                ' gives "ABC". The dealer version shows the dealer name instead.
                If Radka.Contains(",") Then
                    Dim strNazevFirmy() As String = Split(Radka, ",")
                    LabelOdberatel.Text = IIf(bolDealerVerze, strDealerJmeno, strNazevFirmy(0))
                Else
                    LabelOdberatel.Text = Radka
                End If

                ' IIf evaluates both of its arguments, so ReadLine runs even in the dealer
                ' version. That keeps the next reads on the price-code, warehouse and order-type
                ' lines.
                LabelKlicOdb.Text = IIf(bolDealerVerze, strDealerKlicPartnera, Trim(objReader.ReadLine().Replace("klic_odb:", "")))
                LabelKodCeny.Text = IIf(bolDealerVerze, strDealerKodCeny, Trim(objReader.ReadLine().Replace("kod_ceny:", "")))
                DropDownButtonSklad.Tag = Trim(objReader.ReadLine().Replace("cis_skladu:", ""))
                DropDownButtonTypObjednavky.Tag = Trim(objReader.ReadLine().Replace("typ_obj:", ""))

                ' Warehouse text and the first radio option are set before the selection routine
                ' runs with "ORDER".
                DropDownButtonSklad.Text = "001"
                FormVyber.RadioButton1.Checked = True
                subVyberSkladNeboTypObjednavky(Nothing, "ORDER", Name)

            End Using

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subNacistINI")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Returns True at the first row whose column Kde equals Co exactly and stores that row in
    ''' IndexRadku. IndexRadku is unchanged when nothing matches. An empty cell matches no value
    ''' but "".
    ''' </summary>
    Private Function fceHledatVObjednavce(ByVal Co As String, ByVal Kde As Integer, ByVal DG As DataGridView) As Boolean
        ' Uses the class field i as the counter, so any other code relying on i sees it changed.
        ' On an exception the message is shown and the function returns False.
        Try
            i = 0
            For Each dgRadka As DataGridViewRow In DG.Rows
                ' Rows are read by index i, which stays in step with the For Each enumeration.
                ' CStr turns an empty cell into "".
                If CStr(DG.Rows(i).Cells(Kde).Value) = Co Then
                    IndexRadku = i
                    Return True
                End If
                i += 1
            Next
            Return False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "fceHledatVObjednavce")
        End Try
    End Function

    Private Sub DGpolozky_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGpolozky.CellEndEdit
        ' Total = quantity * price in two decimals, for example 3 * 12.5 gives "37.50". A
        ' commission row keeps its "0", which sends it to the KOMISE file. CDec uses the current
        ' culture, and with no Try a non-numeric cell raises an unhandled error.
        If DGpolozky.Rows(e.RowIndex).Cells(7).Value <> "0" Then DGpolozky.Rows(e.RowIndex).Cells(7).Value = (CDec(DGpolozky.Rows(e.RowIndex).Cells(5).Value) * CDec(DGpolozky.Rows(e.RowIndex).Cells(6).Value)).ToString("F2")
        ' Runs after every cell edit, including edits that leave column 7 alone.
        subOdstranitRadekSouctu()
        subSecistCenu()
    End Sub

    Private Sub DGDetail_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGDetail.CellEnter

    End Sub

    ''' <summary>
    ''' Shows the detail of the selected catalogue row and then switches the list view through tl7.
    ''' </summary>
    Private Sub DGSeznamVyber_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGSeznamVyber.SelectionChanged
        Try

            ' Returns early when nothing is selected, such as while subFiltruj is clearing and
            ' refilling the grid.
            If DGSeznamVyber.SelectedRows.Count = 0 Then Exit Sub

            ' The source name is built from the language version. Columns 2, 3, 11 and 4 are
            ' trimmed before they are passed, and column 0 is passed as it is.
            subZjistitDetailStylu("B2B_" & strJazykovaVerze & "_SHAREPOINT", Trim(DGSeznamVyber.SelectedRows(0).Cells(2).Value), Trim(DGSeznamVyber.SelectedRows(0).Cells(3).Value), Trim(DGSeznamVyber.SelectedRows(0).Cells(11).Value), Trim(DGSeznamVyber.SelectedRows(0).Cells(4).Value), DGSeznamVyber.SelectedRows(0).Cells(0).Value)
            Application.DoEvents()
            ' PerformClick raises tl7's Click handler as if the user had pressed it.
            tl7.PerformClick()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "DGSeznamVyber_SelectionChanged")
        End Try
    End Sub

    ''' <summary>
    ''' With On Error Resume Next, a missing selected node skips the label update, but subFiltruj
    ''' still runs with the previous label.
    ''' </summary>
    Private Sub TreeViewCategory_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewCategory.AfterSelect
        On Error Resume Next
        ' subFiltruj matches column 12 with StartsWith. Selecting a parent path such as "A"
        ' therefore also keeps rows whose category is "A\B".
        ToolStripStatusLabelStyle.Text = All_Vse 'musí se změnit právě zvolený Style na VŠE, jinak se zobrazí nic ve Výpisu, pokud se jedná o jiný style než VŠE
        ToolStripStatusLabelCategory.Text = TreeViewCategory.SelectedNode.FullPath
        subFiltruj()
    End Sub

    Private Sub TreeViewSeason_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewSeason.AfterSelect
        On Error Resume Next
        ToolStripStatusLabelStyle.Text = All_Vse 'musí se změnit právě zvolený Style na VŠE, jinak se zobrazí nic ve Výpisu, pokud se jedná o jiný style než VŠE
        ' The node Name is matched with Contains against column 8 of the catalogue.
        ToolStripStatusLabelSeason.Text = TreeViewSeason.SelectedNode.Name
        subFiltruj()

    End Sub

    Private Sub TreeViewPromo_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewPromo.AfterSelect
        On Error Resume Next
        ToolStripStatusLabelStyle.Text = All_Vse 'musí se změnit právě zvolený Style na VŠE, jinak se zobrazí nic ve Výpisu, pokud se jedná o jiný style než VŠE
        ' The label shows the node text, and the Tag holds the node Name. subFiltruj filters on
        ' the Tag.
        ToolStripStatusLabelOffer.Text = TreeViewPromo.SelectedNode.Text
        ToolStripStatusLabelOffer.Tag = TreeViewPromo.SelectedNode.Name
        subFiltruj()

    End Sub

    Private Sub TreeViewSale_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewSale.AfterSelect
        On Error Resume Next
        ToolStripStatusLabelStyle.Text = All_Vse 'musí se změnit právě zvolený Style na VŠE, jinak se zobrazí nic ve Výpisu, pokud se jedná o jiný style než VŠE
        ToolStripStatusLabelSale.Text = TreeViewSale.SelectedNode.Name
        subFiltruj()

    End Sub

    ''' <summary>
    ''' Only a root-level style node applies a filter. A child node leaves the style label at "?"
    ''' and the text box cleared, and does not refilter.
    ''' </summary>
    Private Sub TreeViewStyle_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewStyle.AfterSelect
        On Error Resume Next
        TextBoxStyle.Text = ""
        ToolStripStatusLabelStyle.Text = "?"
        If TreeViewStyle.SelectedNode Is Nothing Or TreeViewStyle.SelectedNode.Level <> 0 Then Exit Sub
        ' A style choice resets category, season and sale to All_Vse but keeps the current offer.
        ToolStripStatusLabelCategory.Text = All_Vse
        ToolStripStatusLabelSeason.Text = All_Vse
        ToolStripStatusLabelSale.Text = All_Vse
        ToolStripStatusLabelStyle.Text = TreeViewStyle.SelectedNode.Name

        subFiltruj()

    End Sub

    Private Sub ToolStripButtonClearFilters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonClearFilters.Click
        On Error Resume Next
        ToolStripStatusLabelCategory.Text = All_Vse
        ToolStripStatusLabelSeason.Text = All_Vse
        ' The offer falls back to the first root node of the promo tree rather than to All_Vse, so
        ' its Name becomes the offer filter.
        ToolStripStatusLabelOffer.Text = TreeViewPromo.Nodes(0).Text
        ToolStripStatusLabelOffer.Tag = TreeViewPromo.Nodes(0).Name
        ToolStripStatusLabelStyle.Text = All_Vse
        ToolStripStatusLabelSale.Text = All_Vse

        subFiltruj()

    End Sub


    ''' <summary>
    ''' "Vycistit" adds an All_Vse node, with image index 3, to four trees and sets their labels. It
    ''' adds the node without removing existing nodes, and the promo tree is not touched. "Seradit"
    ''' sorts the same four trees.
    ''' </summary>
    Private Sub subNastavitVsechnyTreeView(Co As String)
        Try
            Select Case Co
                Case "Vycistit"
                    TreeViewCategory.Nodes.Add(All_Vse, All_Vse, 3, 3)
                    ToolStripStatusLabelCategory.Text = All_Vse
                    TreeViewSeason.Nodes.Add(All_Vse, All_Vse, 3, 3)
                    ToolStripStatusLabelSeason.Text = All_Vse
                    TreeViewStyle.Nodes.Add(All_Vse, All_Vse, 3, 3)
                    ToolStripStatusLabelStyle.Text = All_Vse
                    TreeViewSale.Nodes.Add(All_Vse, All_Vse, 3, 3)
                    ToolStripStatusLabelSale.Text = All_Vse

                Case "Seradit"
                    TreeViewCategory.Sort()
                    TreeViewSeason.Sort()
                    TreeViewStyle.Sort()
                    TreeViewSale.Sort()

            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subPripravitVsechnyTreeView")
        End Try

    End Sub


    ''' <summary>
    ''' Each of the five filters passes every row when its label equals All_Vse. A row is copied to
    ''' DGSeznamVyber only when all five pass.
    ''' </summary>
    Private Sub subFiltruj()
        Try
            Cursor = Cursors.WaitCursor

            Dim bolFilterCategory, bolFilterSeason, bolFilterOffer As Boolean
            Dim bolFilterStyle, bolFilterSale As Boolean

            Dim strFilterCategory As String = ToolStripStatusLabelCategory.Text
            Dim strFilterSeason As String = ToolStripStatusLabelSeason.Text
            Dim strFilterOffer As String = ToolStripStatusLabelOffer.Tag
            Dim strFilterStyle As String = ToolStripStatusLabelStyle.Text
            Dim strFilterSale As String = ToolStripStatusLabelSale.Text

            ProgressBar.Value = 0
            ' The maximum is one above the row count, so incrementing once per row never reaches
            ' the limit.
            ProgressBar.Maximum = DGSeznamKomplet.Rows.Count + 1

            ' The target grid is hidden while it is refilled. Finally makes it visible again even
            ' after an error.
            DGSeznamVyber.Visible = False

            DGSeznamVyber.Rows.Clear()

            Dim drDest As New DataGridViewRow
            For Each drSrc As DataGridViewRow In DGSeznamKomplet.Rows

                If strFilterCategory = All_Vse Then bolFilterCategory = True Else bolFilterCategory = IIf(drSrc.Cells(12).Value.StartsWith(strFilterCategory), True, False)
                If strFilterSeason = All_Vse Then bolFilterSeason = True Else bolFilterSeason = IIf(drSrc.Cells(8).Value.Contains(strFilterSeason), True, False)

                If strFilterOffer = All_Vse Then
                    bolFilterOffer = True
                Else
                    ' When the commission label is visible, "COMMISSION" and "BASIC@STANDARD"
                    ' split the BASIC@STANDARD rows by column 13, True or False. Every other offer
                    ' is an exact match on column 9.
                    If LabelKomise.Visible = True Then

                        Select Case strFilterOffer
                            Case "COMMISSION"
                                bolFilterOffer = (drSrc.Cells(9).Value = "BASIC@STANDARD" And drSrc.Cells(13).Value = True)
                            Case "BASIC@STANDARD"
                                bolFilterOffer = (drSrc.Cells(9).Value = "BASIC@STANDARD" And drSrc.Cells(13).Value = False)
                            Case Else
                                bolFilterOffer = IIf(drSrc.Cells(9).Value = strFilterOffer, True, False)

                        End Select

                    Else
                        bolFilterOffer = IIf(drSrc.Cells(9).Value = strFilterOffer, True, False)

                    End If
                End If

                If strFilterStyle = All_Vse Then bolFilterStyle = True Else bolFilterStyle = IIf(drSrc.Cells(1).Value = strFilterStyle, True, False)
                If strFilterSale = All_Vse Then bolFilterSale = True Else bolFilterSale = IIf(drSrc.Cells(10).Value = strFilterSale, True, False)

                If bolFilterCategory And bolFilterSeason And bolFilterOffer And bolFilterStyle And bolFilterSale Then
                    ' The values are then copied cell by cell into the clone before the row is
                    ' added to the other grid.
                    drDest = drSrc.Clone
                    For Each dc As DataGridViewCell In drSrc.Cells
                        drDest.Cells(dc.ColumnIndex).Value = dc.Value
                    Next
                    'TADY SE JEŠTĚ PŘIDÁ KOMIŎE PODLE DODATEČNÉ VOLBY V TOOLSTRIP V1,V2,V3

                    If ToolStripStatusLabelOffer.Tag = "COMMISSION" Then
                        ' Builds a 50 by 70 image with the row's picture at the top and the
                        ' commission badge drawn at y = 55. It replaces the picture in column 0 of
                        ' the copied row only.
                        Obrazek = New Bitmap(50, 70)
                        Using g As Graphics = Graphics.FromImage(Obrazek)
                            g.DrawImage(drDest.Cells(0).Value, 0, 0)
                            g.DrawImage(Me.LabelKomise.Image, 0, 55)
                        End Using
                        drDest.Cells(0).Value = Obrazek
                    End If

                    DGSeznamVyber.Rows.Add(drDest)
                End If
                Me.ProgressBar.Value += 1
                LabelInfo.Text = "filtering ..."
                Application.DoEvents()
            Next

            LabelFilter.Text = DGSeznamVyber.Rows.Count & If(PrelozitDoCZ, " položek", " Items")

            ' The count label becomes, for example, "<PromoCOMMISSION>: 12 Items".
            If ToolStripStatusLabelOffer.Tag = "COMMISSION" Then LabelFilter.Text = PromoCOMMISSION & ": " & LabelFilter.Text

            ToolStripStatusLabelFilter1.Text = If(PrelozitDoCZ, "KATEGORIE: ", "CATEGORY: ") & strFilterCategory
            ' Each filter's status label is shown only when that filter is not All_Vse.
            ToolStripStatusLabelFilter1.Visible = IIf(strFilterCategory = All_Vse, False, True)

            ToolStripStatusLabelFilter2.Text = If(PrelozitDoCZ, "SEZÓNA: ", "SEASON: ") & strFilterSeason
            ToolStripStatusLabelFilter2.Visible = IIf(strFilterSeason = All_Vse, False, True)

            ToolStripStatusLabelFilter3.Text = (If(PrelozitDoCZ, "-", "-") & ToolStripStatusLabelOffer.Text)
            ToolStripStatusLabelFilter3.Visible = IIf(strFilterOffer = All_Vse, False, True)

            ToolStripStatusLabelFilter4.Text = If(PrelozitDoCZ, "STYL: ", "STYLE: ") & strFilterStyle
            ToolStripStatusLabelFilter4.Visible = IIf(strFilterStyle = All_Vse, False, True)

            ToolStripStatusLabelFilter5.Text = If(PrelozitDoCZ, "SLEVA: ", "SALE: ") & strFilterSale
            ToolStripStatusLabelFilter5.Visible = IIf(strFilterSale = All_Vse, False, True)

            ' Ends by pressing tl6, whose handler runs as if the user had clicked it.
            tl6.PerformClick()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subFiltruj")
        Finally
            Cursor = Cursors.Default
            DGSeznamVyber.Visible = True
            ProgressBar.Value = 0
            LabelInfo.Text = ""
            Application.DoEvents()
        End Try
    End Sub

    ''' <summary>
    ''' Unchecks tl6, tl7 and tl8 and then checks the one requested. With 6 or 7, the other of the
    ''' pair copies tl10's state. Any number other than 6, 7 or 8 leaves all three unchecked.
    ''' </summary>
    Private Sub subNastavitTlacitkaSeznamu(ByVal CisloTlacitka As Byte)
        On Error Resume Next
        tl6.Checked = False
        tl7.Checked = False
        tl8.Checked = False
        Select Case CisloTlacitka
            Case 6
                tl6.Checked = True
                tl7.Checked = tl10.Checked
            Case 7
                tl6.Checked = tl10.Checked
                tl7.Checked = True
            Case 8
                tl8.Checked = True
        End Select
        Application.DoEvents()
    End Sub

    Private Sub TlCATEGORY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlCATEGORY.Click
        ' Shows the category panel above the other filter panels and passes 1 to
        ' subNastavitTlacitkaFiltru.
        PanelCategory.BringToFront()
        subNastavitTlacitkaFiltru(1)

    End Sub
End Class
