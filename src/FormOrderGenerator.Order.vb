' Maintains the order screen: it fills category and season trees, shows a style's details from a
' SharePoint list with stock levels looked up in an Excel workbook, and keeps an order grid with a
' total row. The order grid is saved to a pipe-delimited CSV and an HTML file, and is rebuilt from
' that CSV on load. RadekDataGridu, IndexRadku and strCestaObrazku are form-level scratch values
' that several methods overwrite in turn. The order grid always ends with one total row added by
' subSecistCenu, so it must be removed with subOdstranitRadekSouctu before totalling again.
Imports System
Imports System.Collections.Generic
Imports ClosedXML.Excel
Imports Microsoft.SharePoint.Client
Imports System.IO
Partial Public Class FormOrderGenerator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds one category path of up to three "/"-separated levels to the tree, keyed by the full
    ''' prefix path and captioned by the last segment, with image index 2. For "A/B/C" it ensures
    ''' root key "A" (text "A"), then child key "A/B" (text "B"), then grandchild key "A/B/C" (text
    ''' "C"). Paths with more than three segments add nothing.
    ''' </summary>
    Private Sub subZjistitKategorii(ByVal strKategorie As String, ByVal ctlTreeView As TreeView)
        Try
            Dim PoleKategorii As String()
            PoleKategorii = strKategorie.Split("/")
            With ctlTreeView
                Select Case PoleKategorii.Length
                    Case 1
                        If Not .Nodes.ContainsKey(strKategorie) Then
                            .Nodes.Add(strKategorie, strKategorie, 2, 2)
                        End If
                    Case 2
                        ' Only the root collection is checked for the first level; deeper levels
                        ' are found with a recursive Find, because their keys are full paths that
                        ' exist only under their parent.
                        If Not .Nodes.ContainsKey(PoleKategorii(0)) Then ctlTreeView.Nodes.Add(PoleKategorii(0), PoleKategorii(0), 2, 2)
                        If .Nodes.Find(strKategorie, True).Count = 0 Then
                            .Nodes.Find(PoleKategorii(0), True)(0).Nodes.Add(strKategorie, PoleKategorii(1), 2, 2)
                        End If
                    Case 3
                        If Not .Nodes.ContainsKey(PoleKategorii(0)) Then ctlTreeView.Nodes.Add(PoleKategorii(0), PoleKategorii(0), 2, 2)
                        If .Nodes.Find(PoleKategorii(0) & "/" & PoleKategorii(1), True).Count = 0 Then
                            .Nodes.Find(PoleKategorii(0), True)(0).Nodes.Add(PoleKategorii(0) & "/" & PoleKategorii(1),
                                                                             PoleKategorii(1), 2, 2)
                        End If
                        If .Nodes.Find(strKategorie, True).Count = 0 Then
                            .Nodes.Find(PoleKategorii(0) & "/" & PoleKategorii(1), True)(0).Nodes.Add(strKategorie, PoleKategorii(2), 2, 2)
                        End If
                End Select
            End With
        Catch ex As Exception
            MsgBox("Chyba " & ex.Message, MsgBoxStyle.Critical, "subZjistitKategorii")
        End Try
    End Sub
    ''' <summary>
    ''' Adds each season name from the array as a root node unless a root node already has the same
    ''' text; a Nothing array adds nothing.
    ''' </summary>
    Private Sub subZjistitSezonu(ByVal strPoleSezony As String(), ByVal ctlTreeView As TreeView)
        Try
            If strPoleSezony IsNot Nothing Then
                Dim intTyp As Integer
                Dim strSezona As String
                Dim blnNalezeno As Boolean = False
                For i = 0 To strPoleSezony.Length - 1
                    ' Names are trimmed first, so " X" and "X" count as the same season.
                    strSezona = Trim(strPoleSezony(i))
                    For Each tv As TreeNode In ctlTreeView.Nodes
                        blnNalezeno = IIf(tv.Text = strSezona, True, False)
                        If blnNalezeno Then Exit For
                    Next
                    If Not blnNalezeno Then
                        ' The image index sets the icon: 1 for names starting with SezonaZima, 0
                        ' for SezonaLeto, and 2 for any other name.
                        If strSezona.StartsWith(SezonaZima) Then intTyp = 1 Else If strSezona.StartsWith(SezonaLeto) Then intTyp = 0 Else intTyp = 2
                        ctlTreeView.Nodes.Add(strSezona, strSezona, intTyp, intTyp)
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox("Chyba " & ex.Message, MsgBoxStyle.Critical, "subZjistitSezonu")
        End Try
    End Sub
    ''' <summary>
    ''' Fills the stock column (index 4) of each detail row by looking up the row's first cell in
    ''' the first sheet of the stock workbook.
    ''' </summary>
    Private Sub subZjistiSklad()
        Try

            Using Sklad As XLWorkbook = New XLWorkbook(SouborStockStatus)
                Dim wsSklad As IXLWorksheet = Sklad.Worksheet(1)
                Dim PocetKusu As Integer
                Dim Vyhledano As IXLCells

                For Each Radek As DataGridViewRow In DGDetail.Rows
                    ' The search ignores case and matches whole cell contents only, not partial
                    ' text; only the first hit is used.
                    Vyhledano = wsSklad.Search(Radek.Cells(0).Value, System.Globalization.CompareOptions.OrdinalIgnoreCase, False)
                    If Vyhledano.Count > 0 Then
                        ' The quantity is read from column E of the matching row. Counts above 50
                        ' appear as ">50", so 12 shows as 12 and 80 shows as ">50". Rows with no
                        ' hit keep the empty value set when the grid was filled.
                        PocetKusu = wsSklad.Cell("E" & Vyhledano(0).Address.RowNumber).Value
                        Radek.Cells(4).Value = IIf(PocetKusu > 50, ">50", PocetKusu)
                    End If
                Next
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subZjistiSklad")
        End Try
    End Sub
    ''' <summary>
    ''' Loads all list items whose model code begins with the given code and whose promo name
    ''' matches the current offer, then shows the first item's fields in the header labels and lists
    ''' every item as a row in DGDetail.
    ''' </summary>
    Private Sub subZjistitDetailStylu(ByVal strNazevSeznamu As String,
                                      ByVal strPName As String, ByVal strCISLO_MODELU_ZKR As String,
                                      ByVal strPopis As String, ByVal strMena As String, ByVal iImage As Image)
        Dim strPromo As String
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Any offer tag other than "PREORDER@STANDARD" falls back to "BASIC@STANDARD".
            strPromo = If(ToolStripStatusLabelOffer.Tag = "PREORDER@STANDARD", "PREORDER@STANDARD", "BASIC@STANDARD")

            PictureBoxModel.Image = iImage
            LabelModel.Text = strCISLO_MODELU_ZKR
            strCestaObrazku = fceStahnoutObrazek(strCISLO_MODELU_ZKR, "medium", strSlozkaObrazku)
            VybranyList = SharepointContext.Web.Lists.GetByTitle(strNazevSeznamu)
            ' The model code is XML-escaped because it is placed inside the CAML query text; the
            ' promo value is one of the two fixed strings above. Results are sorted by Item, so
            ' the first row and the header come from the lowest Item value.
            CQdotaz.ViewXml = "<View Scope='Recursive'><Query><Where><And><BeginsWith><FieldRef Name ='CISLO_MODELU_ZKR' />" &
                              "<Value Type='Text'>" & System.Security.SecurityElement.Escape(strCISLO_MODELU_ZKR) & "</Value></BeginsWith>" &
                              "<Eq><FieldRef Name ='PROMO_NAME' /><Value Type='Text'>" & strPromo & "</Value></Eq></And></Where>" &
                              "<OrderBy><FieldRef Name='Item' Ascending='True' /></OrderBy></Query></View>"
            PolozkySeznamu = VybranyList.GetItems(CQdotaz)
            SharepointContext.Load(PolozkySeznamu)
            SharepointContext.ExecuteQuery()

            ' With no matches the user gets a message and the detail grid keeps its earlier rows;
            ' the Finally block still restores the cursor after Exit Sub.
            If PolozkySeznamu.Count = 0 Then
                MsgBox(If(PrelozitDoCZ = True, "Žádné detaily pro ", "No details for ") & strCISLO_MODELU_ZKR, MsgBoxStyle.Information, "SELTALIO")
                Exit Sub
            End If

            PictureBoxProduct.ImageLocation = strCestaObrazku
            ' The Tag holds the image path with "medium" removed.
            PictureBoxProduct.Tag = strCestaObrazku.Replace("medium", "")
            LabelDescription.Text = Trim(PolozkySeznamu(0).Item("Description"))
            DetailColour.Text = Trim(PolozkySeznamu(0).Item("colour"))
            DetailPromo.Text = IIf(PolozkySeznamu(0).Item("PROMO_NAME") Is Nothing, "n/a", Trim(PolozkySeznamu(0).Item("PROMO_NAME")))
            ' Prices are trimmed, converted to Decimal and shown with two decimals, for example
            ' "12.5" becomes "12.50". A missing value shows "n/a".
            DetailBuy.Text = If(PolozkySeznamu(0).Item("BUY_BASIC") Is Nothing, "n/a", CType(Trim(PolozkySeznamu(0).Item("BUY_BASIC")), Decimal).ToString("F2"))
            DetailBuyPromo.Text = If(PolozkySeznamu(0).Item("BUY_PROMO") Is Nothing, "n/a", CType(Trim(PolozkySeznamu(0).Item("BUY_PROMO")), Decimal).ToString("F2"))
            DetailRRP.Text = If(PolozkySeznamu(0).Item("RRP_BASIC") Is Nothing, "n/a", CType(Trim(PolozkySeznamu(0).Item("RRP_BASIC")), Decimal).ToString("F2"))
            PictureBoxSale.Visible = IIf(PolozkySeznamu(0).Item("BUYid") = 0, False, True)
            DetailDescription.Text = strPopis

            LabelMena1.Text = strMena
            LabelMena2.Text = strMena
            LabelMena3.Text = strMena

            DGDetail.Rows.Clear()
            For Each Polozka In PolozkySeznamu ' Iterate through the items
                ' Each row holds EAN, Item, the passed name, Size, an empty stock cell and a
                ' quantity of "0". The stock cell is filled by subZjistiSklad just below.
                RadekDataGridu = New String() {Trim(Polozka.Item("EAN")), Trim(Polozka.Item("Item")), strPName, Trim(Polozka.Item("Size")), "", "0"}
                DGDetail.Rows.Add(RadekDataGridu)
            Next
            subZjistiSklad()
            DGDetail.Rows(0).Cells(4).Selected = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subZjistitDetailStylu")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Removes the last row of the order grid without checking what it holds, on the assumption
    ''' that it is the total row added by subSecistCenu.
    ''' </summary>
    Private Sub subOdstranitRadekSouctu()
        Try
            With DGpolozky
                Dim intIndexPosledniho As Integer = .Rows.Count
                If intIndexPosledniho > 0 Then .Rows.Remove(.Rows(intIndexPosledniho - 1))
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subOdstranitRadekSouctu")
        End Try
    End Sub
    ''' <summary>
    ''' Sums quantity (column 5) times price (column 6) over all order rows, then appends a styled
    ''' total row and saves the order. Example: rows 2 × 10.50 and 1 × 4 give 25.00.
    ''' </summary>
    Private Sub subSecistCenu()
        Try
            Dim SumaVse As Decimal
            Dim intMnozstvi As Decimal
            Dim decCena As Decimal
            RadekDataGridu = Nothing ' Reset
            For Each Radek In DGpolozky.Rows
                ' Rows whose column 7 equals 0 are left out of the sum. When loading, the same
                ' flag draws the LabelKomise overlay on the thumbnail.
                If Radek.Cells(7).Value = 0 Then Continue For
                intMnozstvi = CType(Radek.Cells(5).Value, Decimal)
                decCena = CType(Radek.Cells(6).Value, Decimal)
                If intMnozstvi = 0 Then Continue For
                SumaVse += (intMnozstvi * decCena)
            Next
            ' The status label gets the translated caption, the discount percentage from
            ' LabelSleva.Tag when that label is visible, the total, and the currency text stored
            ' in tl8.Tag.
            tl8.Text = If(PrelozitDoCZ = True, "OBJEDNÁVKA", "ORDER") & If(LabelSleva.Visible, " (" & LabelSleva.Tag & "% OFF): ", ": ") & SumaVse.ToString("F2") & " " & tl8.Tag
            tl8.ForeColor = Color.Green
            ' The total row holds "=" markers, a "Total:" caption in column 6 and the sum in
            ' column 7. If it is not removed before the next call, its "=" quantity would fail
            ' Decimal conversion, unless the sum was zero and the row is skipped.
            RadekDataGridu = New String() {Nothing, "=", "=", "=", "=", "=", If(PrelozitDoCZ = True, "Celkem:", "Total:"), SumaVse.ToString("F2")}
            IndexRadku = DGpolozky.Rows.Add(RadekDataGridu)
            DGpolozky.Rows.Item(IndexRadku).Cells(0).Value = Icon.ToBitmap()
            subZformatovatRadekGridu(IndexRadku)
            subUlozitObjednavku()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subSecistCenu")
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites the order CSV with one line per order row: the row Tag (the image path) and then
    ''' columns 1 to 7, joined by "|". The total row is included too. An HTML copy with the same
    ''' base name is then generated.
    ''' </summary>
    Private Sub subUlozitObjednavku()
        Try
            If Not Directory.Exists(KorenovaSlozka & "\ORDERS") Then Directory.CreateDirectory(KorenovaSlozka & "\ORDERS")

            Using outputFile = New StreamWriter(KorenovaSlozka & strJmenoRozpracovaneObjednavky & ".csv", False)
                Dim Radek As DataGridViewRow
                For Each Radek In DGpolozky.Rows
                    outputFile.WriteLine(Radek.Tag & "|" & Radek.Cells(1).Value & "|" & Radek.Cells(2).Value & "|" & Radek.Cells(3).Value & "|" &
                                     Radek.Cells(4).Value & "|" & Radek.Cells(5).Value & "|" & Radek.Cells(6).Value & "|" & Radek.Cells(7).Value)
                Next
                strVystupniSouborHTML = KorenovaSlozka & strJmenoRozpracovaneObjednavky & ".html"
                subGenerateHTML(strVystupniSouborHTML)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subUlozitObjednavku")
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the order grid from the CSV, if the file exists, then drops the saved total row and
    ''' totals again. The new total row is then added and the order is saved once more.
    ''' </summary>
    Private Sub subNacistRozpracovanouObjednavku()
        Try
            If Not System.IO.File.Exists(KorenovaSlozka & strJmenoRozpracovaneObjednavky & ".csv") Then Exit Sub
            Using inputFile = New StreamReader(KorenovaSlozka & strJmenoRozpracovaneObjednavky & ".csv")
                While inputFile.Peek <> -1
                    RadekDataGridu = inputFile.ReadLine.Split("|")
                    ' The first field is the image path. It is moved out of the row data so column
                    ' 0 gets an image instead of the path text, and it is put back on the row Tag
                    ' so the next save writes it again.
                    strCestaObrazku = RadekDataGridu(0)
                    RadekDataGridu(0) = Nothing
                    IndexRadku = DGpolozky.Rows.Add(RadekDataGridu)
                    ' An empty path marks rows such as the saved total row; these get the form
                    ' icon.
                    If strCestaObrazku = "" Then
                        DGpolozky.Rows.Item(IndexRadku).Cells(0).Value = Icon.ToBitmap()
                    Else
                        ' When the column-7 flag is 0, a 50×70 bitmap is built: the thumbnail is
                        ' drawn at the top and the LabelKomise image at y = 55.
                        If RadekDataGridu(7) = 0 Then
                            Obrazek = New Bitmap(50, 70)
                            Using gr = Graphics.FromImage(Obrazek), Nahled = Image.FromFile(IO.Path.GetFullPath(strCestaObrazku))
                                gr.DrawImage(Nahled, 0, 0)
                                gr.DrawImage(LabelKomise.Image, 0, 55)
                            End Using
                        Else
                            Obrazek = Image.FromFile(IO.Path.GetFullPath(strCestaObrazku))
                        End If
                        DGpolozky.Rows.Item(IndexRadku).Cells(0).Value = Obrazek
                    End If
                    DGpolozky.Rows.Item(IndexRadku).Tag = strCestaObrazku
                End While
            End Using
            subOdstranitRadekSouctu()
            subSecistCenu()

            ' The order caption and colours show whether a discount is active: gold with the
            ' percentage, otherwise grey.
            If LabelSleva.Visible Then
                LabelOrder.Text = If(PrelozitDoCZ = True, "Výsledná objednávka - sleva ", "Final Order - Discount ") & LabelSleva.Tag & "%"
                LabelOrder.BackColor = Color.Gold
                LabelOrder.ForeColor = Color.Black
            Else
                LabelOrder.Text = If(PrelozitDoCZ = True, "Výsledná objednávka", "Final Order")
                LabelOrder.BackColor = Color.Gray
                LabelOrder.ForeColor = Color.White
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subNacistRozpracovanouObjednavku")
        End Try
    End Sub
    ''' <summary>
    ''' Gives the given order-grid row the total-row look: white bold 16-point Segoe UI on black,
    ''' centred.
    ''' </summary>
    Private Sub subZformatovatRadekGridu(ByVal IndexRadku As Integer)
        Try
            DGpolozky.Rows(IndexRadku).DefaultCellStyle.BackColor = Color.Black
            DGpolozky.Rows(IndexRadku).DefaultCellStyle.ForeColor = Color.White
            DGpolozky.Rows(IndexRadku).DefaultCellStyle.Font = New Font("Segoe UI", 16, FontStyle.Bold)
            DGpolozky.Rows(IndexRadku).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subZformatovatRadekGridu")
        End Try
    End Sub
End Class
