Imports System.IO
Imports Microsoft.SharePoint.Client

Partial Public Class FormOrderGenerator
    Inherits System.Windows.Forms.Form

    Private Sub FormOrderGenerator_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            PromoBASIC = "BASIC"
            PromoCOMMISSION = "COMMISSION"
            PromoPREORDER = "PREORDER"
            ' A Dealer.ini file switches on dealer mode, except in the demo version; the dealer picks
            ' the partner first, and FormDealer sets Tag to "UKONCIT" when none was picked.
            If IO.File.Exists(KorenovaSlozka & "\Dealer.ini") And Not DEMOVERZE Then
                bolDealerVerze = True
                If Not Directory.Exists(KorenovaSlozka & "\INI") Then Directory.CreateDirectory(KorenovaSlozka & "\INI")
                FormDealer.ShowDialog()
                If Me.Tag = "UKONCIT" Then
                    Me.Dispose()
                    Exit Sub
                End If
            End If

            ' The catalogue, the price lists and the stock report are on the INTERNAL site. The
            ' partner's KONTAKTY record is read before subNacistINI, because FormVyber, which
            ' subNacistINI shows, can only hide LabelKomise (for a preorder).
            If Not DEMOVERZE Then
                SharePointURL = "https://company.sharepoint.example/sites/INTERNAL"
                subPripojitSharepoint()
                Dim strKlicOdb As String = If(bolDealerVerze, strDealerKlicPartnera, IO.File.ReadAllLines(KorenovaSlozka & "\SeltaLio.ini")(1).Replace("klic_odb:", ""))
                Dim KontaktyContext As New ClientContext("https://tenant.example/sites/FLOAT")
                KontaktyContext.Credentials = SharepointContext.Credentials
                CQdotaz.ViewXml = "<View><Query><Where><Eq><FieldRef Name='KLIC_ODB' /><Value Type='Number'>" & CInt(strKlicOdb) & "</Value></Eq></Where></Query></View>"
                PolozkySeznamu = KontaktyContext.Web.Lists.GetByTitle("KONTAKTY").GetItems(CQdotaz)
                KontaktyContext.Load(PolozkySeznamu)
                KontaktyContext.ExecuteQuery()
                LabelVIP.Visible = PolozkySeznamu(0)("VIP")
                LabelKomise.Visible = PolozkySeznamu(0)("SP_KOMISE")
                ' The discount shows without its sign, so -10 gives "10" for "(10% OFF)".
                LabelSleva.Visible = PolozkySeznamu(0)("SLEVA") <> 0
                LabelSleva.Tag = Math.Abs(PolozkySeznamu(0)("SLEVA"))
            End If

            subNacistINI()

            ' One order in progress per partner and order type, e.g. "\ORDERS\1001@Obchod Praha@0".
            strJmenoRozpracovaneObjednavky = "\ORDERS\" & LabelKlicOdb.Text & "@" & LabelOdberatel.Text & "@" & DropDownButtonTypObjednavky.Text

            ' The stock that subZjistiSklad shows: the VIP report while LabelVIP is shown.
            SouborStockStatus = Application.StartupPath & "\STOCK.xlsx"
            subDownloadSoubor("/sites/INTERNAL/objednavky/_STOCK_STATUS_/STOCKREPORT_" & If(LabelVIP.Visible, "VIP", "NORMAL") & ".xlsx", SouborStockStatus)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "FormOrderGenerator_Load")
        End Try
    End Sub

    Private Sub FormOrderGenerator_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        subNacistSeznam()
        subFiltruj()
        SplitContainerHlavni.Visible = True
        SplitContainerListPlusDetail.Visible = True
        subNacistRozpracovanouObjednavku()
    End Sub

    ''' <summary>
    ''' Every recalculation has already saved the order in progress, so closing only returns to
    ''' FormUvod.
    ''' </summary>
    Private Sub FormOrderGenerator_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        MyBase.Dispose()
        FormUvod.Show()
    End Sub

    ''' <summary>
    ''' Loads the catalogue of the order type ("0" MODELY_000, "1" MODELY_300) into the 14 columns of
    ''' DGSeznamKomplet and builds the filter trees. The promo column holds the key that subFiltruj
    ''' compares with the Tag of ToolStripStatusLabelOffer.
    ''' </summary>
    Private Sub subNacistSeznam()
        Try
            Cursor = Cursors.WaitCursor
            Dim strKodCeny As String = LabelKodCeny.Text
            ' The price code picks the text language (VOC and SVC Czech, NVC German, else English)
            ' and the prices (VOC CZ, SVC SK, else DE), as in the Offer Generator.
            Dim strJazyk As String = If(strKodCeny = "VOC" Or strKodCeny = "SVC", "CZ", If(strKodCeny = "NVC", "DE", "EN"))
            Dim strCeny As String = If(strKodCeny = "VOC", "CZ", If(strKodCeny = "SVC", "SK", "DE"))
            Dim strAkce As String = If(DropDownButtonTypObjednavky.Text = "0", "BASIC@STANDARD", "PREORDER@STANDARD")

            subNastavitVsechnyTreeView("Vycistit")
            If DropDownButtonTypObjednavky.Text = "0" Then
                VybranyList = SharepointContext.Web.Lists.GetByTitle("MODELY_000")
                If LabelKomise.Visible Then TreeViewPromo.Nodes.Add("COMMISSION", PromoCOMMISSION, 6, 6)
                TreeViewPromo.Nodes.Add(strAkce, PromoBASIC, 6, 6)
            Else
                VybranyList = SharepointContext.Web.Lists.GetByTitle("MODELY_300")
                TreeViewPromo.Nodes.Add(strAkce, PromoPREORDER, 6, 6)
            End If
            ' The first promo node is the filter on opening, the one that clearing the filters
            ' restores.
            ToolStripStatusLabelOffer.Tag = TreeViewPromo.Nodes(0).Name
            ToolStripStatusLabelOffer.Text = TreeViewPromo.Nodes(0).Text

            PolozkySeznamu = VybranyList.GetItems(CamlQuery.CreateAllItemsQuery)
            SharepointContext.Load(PolozkySeznamu)
            SharepointContext.ExecuteQuery()

            Dim sSeznamSezon, sSleva, sCategory As String
            For Each Polozka In PolozkySeznamu
                strCestaObrazku = fceStahnoutObrazek(Trim(Polozka("Title")), "ico", strSlozkaObrazku)
                ' Season codes become names, e.g. "31,32" gives "Summer ,Winter ".
                sSeznamSezon = Trim(Polozka("SEASON")).Replace("31", SezonaLeto).Replace("32", SezonaZima).Replace("OutOfSeason", SezonaNeuvedena)
                sSleva = If(Polozka("CZ_BUY_BASIC") = Polozka("CZ_BUY_PROMO"), SlevaNE, SlevaANO)
                ' Empty category levels are skipped: "Shoes", "Boots", "" gives "Shoes/Boots".
                sCategory = String.Join("/", {1, 2, 3}.Select(Function(n) CStr(Polozka("Category" & n & strJazyk))).Where(Function(s) s <> ""))
                ' Columns: Image, Style, PName, Model, Currency, Basic, Promo, RRP, Season, PromoName,
                ' Sale, Description, Category, Commission (anything but "NE" is on commission).
                Dim Radek As Object() = {Nothing, Polozka("STYLE"), Polozka("MODEL_NAME"), Polozka("Title"), strKodCeny,
                                         CDec(Polozka(strCeny & "_BUY_BASIC")).ToString("F2"), CDec(Polozka(strCeny & "_BUY_PROMO")).ToString("F2"),
                                         CDec(Polozka(strCeny & "_RRP_BASIC_DPH")).ToString("F2"), sSeznamSezon, strAkce, sSleva,
                                         Polozka("ShortDesc" & strJazyk), sCategory, Polozka("COM") <> "NE"}
                IndexRadku = DGSeznamKomplet.Rows.Add(Radek)
                DGSeznamKomplet.Rows(IndexRadku).Cells(0).Value = Image.FromFile(IO.Path.GetFullPath(strCestaObrazku))

                subZjistitKategorii(sCategory, TreeViewCategory)
                subZjistitSezonu(sSeznamSezon.Split(","), TreeViewSeason)
                If Not TreeViewStyle.Nodes.ContainsKey(Trim(Polozka("STYLE"))) Then TreeViewStyle.Nodes.Add(Trim(Polozka("STYLE")), Trim(Polozka("STYLE")), 2, 2)
                If Not TreeViewSale.Nodes.ContainsKey(sSleva) Then TreeViewSale.Nodes.Add(sSleva, sSleva, 4, 4)
            Next

            ' subSecistCenu writes this after the order total.
            tl8.Tag = strKodCeny
            subNastavitVsechnyTreeView("Seradit")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subNacistSeznam")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Each size of the shown style with a quantity above 0 in its Order cell becomes an order row:
    ''' the style's thumbnail (its ICO file in the row's Tag), EAN, item, name, size, counts, the
    ''' discounted buying price and the total. Under the COMMISSION filter price and total are "0",
    ''' which marks a commission row. An EAN already in the order gets the quantity added.
    ''' </summary>
    Private Sub ButtonAddToCart_Click(sender As Object, e As EventArgs) Handles ButtonAddToCart.Click
        Try
            Dim Velikosti = DGDetail.Rows.Cast(Of DataGridViewRow).Where(Function(r) Val(CStr(r.Cells(5).Value)) > 0).ToList()
            If Velikosti.Count = 0 Then Exit Sub
            Dim bolKomise As Boolean = ToolStripStatusLabelOffer.Tag = "COMMISSION"
            Dim decCena As Decimal = If(bolKomise, 0, CDec(DetailBuyPromo.Text))
            ' The total row goes first, so that the search below and the new rows see item rows only.
            subOdstranitRadekSouctu()
            For Each Velikost In Velikosti
                Dim intKusy As Integer = Val(CStr(Velikost.Cells(5).Value))
                If fceHledatVObjednavce(Velikost.Cells(0).Value, 1, DGpolozky) Then
                    intKusy += DGpolozky.Rows(IndexRadku).Cells(5).Value
                Else
                    ' Under the COMMISSION filter the picture already carries the commission image.
                    IndexRadku = DGpolozky.Rows.Add(PictureBoxModel.Image, Velikost.Cells(0).Value, Velikost.Cells(1).Value, Velikost.Cells(2).Value, Velikost.Cells(3).Value)
                    DGpolozky.Rows(IndexRadku).Tag = fceStahnoutObrazek(LabelModel.Text, "ico", strSlozkaObrazku)
                End If
                DGpolozky.Rows(IndexRadku).Cells(5).Value = intKusy
                DGpolozky.Rows(IndexRadku).Cells(6).Value = If(bolKomise, "0", decCena.ToString("F2"))
                DGpolozky.Rows(IndexRadku).Cells(7).Value = If(bolKomise, "0", (intKusy * decCena).ToString("F2"))
            Next
            subSecistCenu()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ButtonAddToCart_Click")
        End Try
    End Sub

    Private Sub ButtonOdstranitPolozku_Click(sender As Object, e As EventArgs) Handles ButtonOdstranitPolozku.Click
        Try
            ' The total row ("=" in cell 1) stays here, as subOdstranitRadekSouctu removes the last
            ' row before the sum is rebuilt.
            For Each Radek As DataGridViewRow In DGpolozky.SelectedRows
                If Radek.Cells(1).Value <> "=" Then DGpolozky.Rows.Remove(Radek)
            Next
            subOdstranitRadekSouctu()
            subSecistCenu()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ButtonOdstranitPolozku_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the order files and uploads them into /objednavky under the name Order Upload gives
    ''' an EAN order, with price source "X", as the files carry the prices. A commission partner's
    ''' order is split into the KOMISE and FAKTURACE files. Then the order in progress ends.
    ''' </summary>
    Private Sub ButtonOrderUpload_Click(sender As Object, e As EventArgs) Handles ButtonOrderUpload.Click
        Try
            If RadioButtonCashOnDelivery.Checked = False And RadioButtonBankTransfer.Checked = False Then
                MsgBox(If(PrelozitDoCZ, "Vyberte platební metodu", "Please, select payment method"), MsgBoxStyle.Information, "SELTALIO")
                Exit Sub
            End If
            ' The last row is the total row, so an order with items has two rows at least.
            If DGpolozky.Rows.Count < 2 Then
                MsgBox(If(PrelozitDoCZ, "Objednávka neobsahuje žádné položky.", "The order holds no items."), MsgBoxStyle.Information, "SELTALIO")
                Exit Sub
            End If

            strVystupniSoubor = Application.StartupPath & "\IMPORT_EAN"
            strJmenoSharepointSouboru = LabelOdberatel.Text & "@EAN@" & LabelKodCeny.Text & "@" & DropDownButtonSklad.Text & "@" & DropDownButtonTypObjednavky.Text & "@X@" & Date.Now.ToString("ddMMyyHHmm") & "=IMPORT_EAN.xlsx"
            If LabelKomise.Visible Then
                subOdeslatSoubor("-KOMISE.xlsx", "KomiseANO")
                subOdeslatSoubor("-FAKTURACE.xlsx", "KomiseNE")
            Else
                subOdeslatSoubor(If(DropDownButtonTypObjednavky.Text = "0", "-FAKTURACE.xlsx", "-PREORDER.xlsx"), "Vsechno")
            End If

            ' The page of the sent order is kept in HISTORY, and its CSV no longer reloads.
            IO.File.Move(KorenovaSlozka & strJmenoRozpracovaneObjednavky & ".html", KorenovaSlozka & "\HISTORY\" & Date.Now.ToString("yyyy-MM-dd_HH-mm@") & strJmenoRozpracovaneObjednavky.Replace("\ORDERS\", "") & ".html")
            IO.File.Delete(KorenovaSlozka & strJmenoRozpracovaneObjednavky & ".csv")

            MsgBox(If(PrelozitDoCZ, "Objednávka byla úspěšně odeslána do DORBERIA.", "ORDER was succesfully loaded to DORBERIA."), MsgBoxStyle.Information, "SELTALIO")
            ' As in Order Upload: back to FormUvod in dealer mode, else End stops the application.
            Me.Dispose()
            If bolDealerVerze Then
                FormUvod.Show()
            Else
                End
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ButtonOrderUpload_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Writes one order file; uploads it with its metadata when it holds rows (the file of all rows
    ''' always does).
    ''' </summary>
    Private Sub subOdeslatSoubor(strPripona As String, strKomise As String)
        subVytvoritXLSX_EAN(strVystupniSoubor & strPripona, strKomise)
        If strKomise = "Vsechno" Or bolXLSXsouborObsahujeRadky Then
            subUploadSoubor("/objednavky", strVystupniSoubor & strPripona, strJmenoSharepointSouboru.Replace(".xlsx", strPripona), LabelOdberatel.Text, CInt(LabelKlicOdb.Text), LabelKodCeny.Text, DropDownButtonSklad.Text, DropDownButtonTypObjednavky.Text, If(RadioButtonCashOnDelivery.Checked, "5 - dobírkou", "1 - převodem"))
        End If
    End Sub

    Private Sub TextBoxStyle_TextChanged(sender As Object, e As EventArgs) Handles TextBoxStyle.TextChanged
        Dim search As String
        Dim node As TreeNode
        Try
            ' Upper-cased, so only style nodes written in upper case can match.
            search = UCase(TextBoxStyle.Text)
            TreeViewStyle.CollapseAll()
            For Each node In TreeViewStyle.Nodes
                node.BackColor = Color.WhiteSmoke
                ToolStripStatusLabelStyle.Text = "?"
            Next
            If search = "" Then Exit Sub
            ToolStripStatusLabelStyle.Text = search
            subFiltruj()
            ' Styles starting with the text are marked green; an exact match filters on that style.
            For Each node In TreeViewStyle.Nodes
                If node.Text.StartsWith(search) Then
                    node.BackColor = Color.LightGreen
                    node.EnsureVisible()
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

End Class
