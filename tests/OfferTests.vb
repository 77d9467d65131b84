Imports ClosedXML.Excel
Imports SeltaLio

''' <summary>Offer Generator: loading, dealer mode, filters, the offer rows, GENERATE, detail, closing.</summary>
Public Class OfferTests

    ''' <summary>Answers FormVyber with a reorder (or a preorder); other dialogs go to the handler.</summary>
    Friend Shared Sub Dialogs(Optional preorder As Boolean = False, Optional handler As Func(Of Form, Boolean) = Nothing)
        ' OnDialog answers FormVyber itself. Any other dialog goes to the handler, and if no
        ' handler is given the result is False.
        OnDialog = Function(f)
                       Dim vyber = TryCast(f, FormVyber)
                       If vyber Is Nothing Then Return handler IsNot Nothing AndAlso handler(f)
                       ' RadioButton2 picks the preorder and RadioButton1 the reorder. The button
                       ' click then closes the choice the same way a user would.
                       If preorder Then vyber.RadioButton2.Checked = True Else vyber.RadioButton1.Checked = True
                       vyber.ButtonVyber.PerformClick()
                       Return True
                   End Function
    End Sub

    ''' <summary>Starts the program, clicks OFFER GENERATOR and waits until the catalogue is shown.</summary>
    Private Shared Function OpenOffer() As FormOfferGenerator
        ' The instance is taken before the click so that WaitFor can watch it even if opening
        ' disposes it. This happens when FormDealer is closed without a partner.
        Dim form = Global.SeltaLio.My.MyProject.Forms.FormOfferGenerator
        StartProgram().ButtonOfferGenerator.PerformClick()
        WaitFor(Function() form.IsDisposed OrElse form.SplitContainerListPlusDetail.Visible)
        Return form
    End Function

    ''' <summary>
    ''' Unlike the helper in ImagesTests, this one returns only root texts, without children.
    ''' </summary>
    Private Shared Function Nodes(tree As TreeView) As String()
        Return tree.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray()
    End Function

    Private Shared Sub Pick(tree As TreeView, text As String)
        ' Nodes.Find matches node Names across all levels, and the root Text matches are appended
        ' after them. A node is therefore found by either key, with Name matches taking
        ' precedence. First throws if neither key matches.
        tree.SelectedNode = tree.Nodes.Find(text, True).Concat(tree.Nodes.Cast(Of TreeNode).Where(Function(n) n.Text = text)).First()
    End Sub

    <Theory>
    <InlineData("VOC", "250.00|199.00|499.00", "Trička")>
    <InlineData("SVC", "10.50|8.50|19.90", "Trička")>
    <InlineData("NVC", "11.00|9.00|22.90", "T-Shirts")>
    <InlineData("EVC", "11.00|9.00|22.90", "T-shirts")>
    Sub PriceCodePicksPricesAndLanguage(code As String, prices As String, category As String)
        NewRoot()
        IO.File.WriteAllLines(Path.Combine(Root, "SeltaLio.ini"), {"odberatel:Shop,shop@partner.example,Heslo123", "klic_odb:1001", "kod_ceny:" & code, "cis_skladu:001", "typ_obj:0"})
        MediaServer()
        Dialogs()
        Run(Sub()
                Dim form = OpenOffer()
                ' Row 1 is ABC-123-02. Cells 5–7 hold its three prices and cell 12 the category
                ' path ending in "/Polo".
                Dim row = form.DGSeznamKomplet.Rows(1)
                Assert.Equal(prices, String.Join("|", row.Cells(5).Value, row.Cells(6).Value, row.Cells(7).Value))
                Assert.Equal(category & "/Polo", row.Cells(12).Value)
            End Sub)
    End Sub

    <Fact>
    Sub OrderTypePicksTheCatalogueAndBuildsTheTrees()
        NewRoot("SeltaLio.ini")
        MediaServer()
        Dialogs()
        Run(Sub()
                Dim form = OpenOffer()
                Assert.Equal({"ABC-123-01", "ABC-123-02", "XYZ-777-05", "QWE-500-01"}, Column(form.DGSeznamKomplet, 3))
                ' The order-type drop-down shows the typ_obj value from the ini.
                Assert.Equal("0", form.DropDownButtonTypObjednavky.Text)
                Assert.Equal({"[all]", "Bundy", "Doplňky", "Trička"}, Nodes(form.TreeViewCategory))
                ' The season tree lists "[out of season]" right after "[all]", ahead of the named
                ' seasons.
                Assert.Equal({"[all]", "[out of season]", "Summer", "Winter"}, Nodes(form.TreeViewSeason))
                Assert.Equal({"[all]", "ABC-123", "QWE-500", "XYZ-777"}, Nodes(form.TreeViewStyle))
                Assert.Equal({"[all]", "No", "Yes"}, Nodes(form.TreeViewSale))
                ' The promo node's Name carries the full "BASIC@STANDARD" key, while its Text
                ' shows only the part before "@".
                Assert.Equal("BASIC@STANDARD", form.TreeViewPromo.Nodes(0).Name)
                Assert.Equal("BASIC", form.TreeViewPromo.Nodes(0).Text)
                Assert.True(form.SplitContainerHlavni.Visible)
            End Sub)
        Assert.True(IO.File.Exists(Path.Combine(Root, "ICO", "QWE-500-01.jpg")))

        ' The second run uses a fresh root and answers FormVyber with preorder, which loads a
        ' different, two-item catalogue.
        NewRoot("SeltaLio.ini")
        MediaServer()
        Dialogs(preorder:=True)
        Run(Sub() Assert.Equal({"ABC-124-01", "XYZ-778-01"}, Column(OpenOffer().DGSeznamKomplet, 3)))
        Assert.Empty(Messages)
    End Sub

    ''' <summary>In FormDealer, searches the partners and loads Shop Bratislava.</summary>
    Friend Shared Function PickShopBratislava(f As Form) As Boolean
        Dim d = TryCast(f, FormDealer)
        If d Is Nothing Then Return False
        ' Typing "praha" and then "brat" makes the partner grid refilter on each change. With
        ' "brat", row 1 is the one selected and loaded.
        d.TextBoxHledejPartnera.Text = "praha"
        d.TextBoxHledejPartnera.Text = "brat"
        d.DG_ZAKAZNICI_KOMPLET_AKTIVNI.Rows(1).Selected = True
        d.ButtonVybrat.PerformClick()
        Return True
    End Function

    <Fact>
    Sub DealerModeLoadsForThePickedPartner()
        ' Adding Dealer.ini switches to dealer mode, which asks for a partner in FormDealer before
        ' the catalogue loads.
        NewRoot("SeltaLio.ini", "Dealer.ini")
        MediaServer()
        Dialogs(handler:=AddressOf PickShopBratislava)
        Run(Sub()
                Dim form = OpenOffer()
                Assert.Equal("Shop Bratislava", form.LabelOdberatel.Text)
                ' The key shown is the picked partner's 1002, not the ini's own klic_odb.
                Assert.Equal("1002", form.LabelKlicOdb.Text)
                Assert.Equal(4, form.DGSeznamKomplet.Rows.Count)
            End Sub)
        Assert.True(bolDealerVerze)
    End Sub

    <Fact>
    Sub ClosingFormDealerWithoutPartnerEndsTheOffer()
        NewRoot("SeltaLio.ini", "Dealer.ini")
        Dialogs(handler:=Function(f)
                             ' Closes FormDealer without choosing a partner. Other dialogs return
                             ' False.
                             If TypeOf f IsNot FormDealer Then Return False
                             f.Close()
                             Return True
                         End Function)
        Run(Sub()
                Dim form = OpenOffer()
                ' The offer form disposes itself instead of showing the catalogue, and control
                ' returns to FormUvod with the message checked below.
                Assert.True(form.IsDisposed)
                Assert.True(Global.SeltaLio.My.MyProject.Forms.FormUvod.Visible)
            End Sub)
        Assert.Contains("Není vybrán žádný partner" & vbCrLf & "Nelze pokračovat.", Messages)
    End Sub

    <Fact>
    Sub CategorySeasonSaleAndStyleFiltersTogether()
        NewRoot("SeltaLio.ini")
        MediaServer()
        Dialogs()
        Run(Sub()
                Dim form = OpenOffer()
                Pick(form.TreeViewCategory, "Trička")
                Assert.Equal({"ABC-123-01", "ABC-123-02"}, Column(form.DGSeznamVyber, 3))
                Pick(form.TreeViewSeason, "Winter")
                Pick(form.TreeViewSale, "Yes")
                ' Winter and sale "Yes" combine with the category and leave only ABC-123-02.
                Assert.Equal({"ABC-123-02"}, Column(form.DGSeznamVyber, 3))
                form.TextBoxStyle.Text = "xyz-777"
                ' "xyz-777" is typed in lower case, and with the earlier picks still in force, no
                ' row remains.
                Assert.Empty(Column(form.DGSeznamVyber, 3))
                Pick(form.TreeViewStyle, "XYZ-777")
                ' Picking the style node brings XYZ-777-05 back, even though the category, season
                ' and sale picks made earlier would exclude it.
                Assert.Equal({"XYZ-777-05"}, Column(form.DGSeznamVyber, 3))
                form.ToolStripButtonClearFilters.PerformClick()
                form.TreeViewPromo.SelectedNode = form.TreeViewPromo.Nodes(0)
                ' After clearing, the filters only fill the list again once the promo root is
                ' selected; all four items then return.
                Assert.Equal(4, form.DGSeznamVyber.Rows.Count)
            End Sub)
    End Sub

    <Fact>
    Sub OfferRowsAreAddedRemovedAndGenerated()
        NewRoot("SeltaLio.ini")
        MediaServer()
        Dialogs()
        Dim offers = Path.Combine(Root, "OFFERS")
        Run(Sub()
                Dim form = OpenOffer()
                form.ToolStripButtonClearFilters.PerformClick()
                ' After clearing the filters, rows 0, 1 and 3 are ABC-123-01, ABC-123-02 and
                ' QWE-500-01.
                For Each i In {0, 1, 3}
                    form.DGSeznamVyber.Rows(i).Selected = True
                Next
                form.ButtonAddToCart.PerformClick()
                ' Each added style brings one header row plus one row per size. That gives 1+3 for
                ' ABC-123-01 (XS, S, M), 1+2 for ABC-123-02 and 1+1 for QWE-500-01, so 9 rows.
                Assert.Equal(9, form.DGpolozky.Rows.Count)
                Dim added = form.DGpolozky.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Tag) = "ABC-123-02")
                ' Cells 1, 2, 3 and 6–8 hold the style, title, category and three prices. The Tags
                ' of cells 4, 2 and 9 hold the sizes, the material and the code M01.
                Assert.Equal("ABC-123|Polo Classic|Trička/Polo|250.00|199.00|499.00|S, M|100% bavlna|M01",
                             String.Join("|", {1, 2, 3, 6, 7, 8}.Select(Function(c) CStr(added.Cells(c).Value)).Concat({added.Cells(4).Tag, added.Cells(2).Tag, added.Cells(9).Tag})))
                Assert.Equal(Drawing.Color.Green, added.DefaultCellStyle.BackColor)
                Assert.EndsWith("ABC-123-02.jpg", CStr(added.Cells(0).Tag))
                Dim sizes = form.DGpolozky.Rows.Cast(Of DataGridViewRow).SkipWhile(Function(r) r IsNot added).Skip(1).Take(2)
                ' Each size row shows its EAN, size item number, size and stock in cells 1, 2, 4
                ' and 5.
                Assert.Equal({"8590000000021|ABC-123-021|S|7", "8590000000022|ABC-123-022|M|12"}, sizes.Select(Function(r) String.Join("|", {1, 2, 4, 5}.Select(Function(c) CStr(r.Cells(c).Value)))))
                Assert.All(sizes, Sub(r) Assert.NotEqual(Drawing.Color.Green, r.DefaultCellStyle.BackColor))
                form.tl8.PerformClick()
                form.DGpolozky.ClearSelection()
                ' Header rows carry the item number in Tag, and size rows do not, so cell 2 is
                ' used for them. Both kinds start with "QWE-500-01", so the style is removed with
                ' its size row and 9 falls to 7.
                For Each r In form.DGpolozky.Rows.Cast(Of DataGridViewRow).Where(Function(x) CStr(If(x.Tag, x.Cells(2).Value)).StartsWith("QWE-500-01"))
                    r.Selected = True
                Next
                form.ButtonOdstranitPolozku.PerformClick()
                Assert.Equal(7, form.DGpolozky.Rows.Count)
                ' A thumbnail that can't be read stops the offer, and its rows stay.
                Dim thumbnail = CStr(added.Cells(0).Tag)
                ' Renaming the thumbnail makes it unreadable for the upload without deleting it.
                ' It is moved back afterwards.
                IO.File.Move(thumbnail, thumbnail & ".tmp")
                form.ButtonOfferUpload.PerformClick()
                Assert.Equal(7, form.DGpolozky.Rows.Count)
                Assert.DoesNotContain(Messages, Function(m) m.StartsWith("Nabídka byla uložena."))
                IO.File.Move(thumbnail & ".tmp", thumbnail)
                ' Emptying OFFERS leaves only the second upload's files, which the Single call
                ' below relies on.
                Array.ForEach(Directory.GetFiles(offers), AddressOf IO.File.Delete)
                ' The queued No is the reply to the question the upload asks.
                Answers.Enqueue(DialogResult.No)
                form.ButtonOfferUpload.PerformClick()
                ' A successful save empties the offer grid.
                Assert.Equal(0, form.DGpolozky.Rows.Count)
            End Sub)
        ' Exactly one workbook must match the partner@price code@store@order type@OFFER pattern.
        Dim xlsx = Directory.GetFiles(offers, "*@Obchod Praha@VOC@001@0@OFFER.XLSX").Single()
        Using book As New XLWorkbook(xlsx)
            Dim ws = book.Worksheet(1)
            Dim rowText = Function(r As Integer) String.Join("|", "BCDEFGHIJK".Select(Function(c) ws.Cell(c & r).GetFormattedString()))
            ' The two styles' order on the sheet is not fixed. The first item row is 3 if
            ' ABC-123-01 sits there and 5 otherwise, and the other item is at 8-first (3↔5). A
            ' header row sits above each item row.
            Dim first = If(ws.Cell("C3").GetString() = "ABC-123-01", 3, 5)
            ' The header row shows each size with its stock in brackets in columns I–K.
            Assert.Equal("Polo Classic|||||||XS [10]|S [5]|M [0]", rowText(first - 1))
            Assert.Equal("ABC-123|ABC-123-01|Trička/Polo|VOC|250|250|499|0|0|0", rowText(first))
            Assert.Equal("ABC-123|ABC-123-02|Trička/Polo|VOC|250|199|499||0|0", rowText(8 - first))
            ' Column V sums a row's quantities in I..T, and W multiplies V by G. Row 6 totals
            ' V3:V5 and W3:W5.
            Assert.Equal({"SUM(I3:T3)", "V3*G3", "SUM(I5:T5)", "V5*G5", "SUM(V3:V5)", "SUM(W3:W5)"},
                         {"V3", "W3", "V5", "W5", "V6", "W6"}.Select(Function(a) ws.Cell(a).FormulaA1))
            ' The workbook holds one picture per style, two in all.
            Assert.Equal(2, ws.Pictures.Count)
        End Using
        Dim html = IO.File.ReadAllText(xlsx.Replace("XLSX", "HTML"))
        Assert.Contains("<td Class='bunka'>ABC-123-02&nbsp;&nbsp;&nbsp;<td Class='bunka-mena'>&nbsp;&nbsp;499.00&nbsp;&nbsp;&nbsp;<td Class='bunka'>S, M&nbsp;&nbsp;&nbsp;<td Class='bunka'>Trička/Polo", html)
        ' A second HTML file, named with "2" before the extension, lists sizes, material and a
        ' picture link per style.
        Dim html2 = IO.File.ReadAllText(xlsx.Replace(".XLSX", "2.HTML"))
        Assert.Contains("<td Class='bunka'>XS, S, M<tr><td Class='bunka'>100% bavlna<tr><td Class='bunka'><a href = 'http://media.dorberia.com/large/mid-par_M01.png'", html2)
    End Sub

    <Fact>
    Sub SavedOfferFilledInIsUploadedAsAnOrder()
        NewRoot("SeltaLio.ini")
        MediaServer()
        ' FormFaktury is closed as soon as it appears. Other dialogs return False.
        Dialogs(handler:=Function(f)
                             If TypeOf f IsNot FormFaktury Then Return False
                             f.Close()
                             Return True
                         End Function)
        Run(Sub()
                Dim form = OpenOffer()
                form.ToolStripButtonClearFilters.PerformClick()
                ' Rows 0 and 2 are ABC-123-01 and XYZ-777-05.
                form.DGSeznamVyber.Rows(0).Selected = True
                form.DGSeznamVyber.Rows(2).Selected = True
                form.ButtonAddToCart.PerformClick()
                form.tl8.PerformClick()
                ' The note is saved with the offer and must reappear in FormOrderUpload.
                form.TextBoxOptionalNote.Text = "do pátku"
                Answers.Enqueue(DialogResult.No)
                form.ButtonOfferUpload.PerformClick()
                form.Close()
            End Sub)
        Dim orders = Directory.CreateDirectory(Path.Combine(Root, "ORDERS")).FullName
        Using book As New XLWorkbook(Directory.GetFiles(Path.Combine(Root, "OFFERS"), "*.XLSX").Single())
            Dim ws = book.Worksheet(1)
            ' Finds the row of an item by its number in column C, so the cells below do not depend
            ' on row order.
            Dim row = Function(title As String) ws.Column("C").CellsUsed().First(Function(c) c.GetString() = title).Address.RowNumber
            ' Column J is the S size of ABC-123-01 (columns I–K are XS, S, M). Column T holds
            ' XYZ-777-05's S-XL.
            ws.Cell("J" & row("ABC-123-01")).Value = 4
            ws.Cell("T" & row("XYZ-777-05")).Value = 3
            book.SaveAs(Path.Combine(orders, "nabidka.xlsx"))
        End Using
        Run(Sub()
                Global.SeltaLio.My.MyProject.Forms.FormUvod.ButtonOrderUpload.PerformClick()
                Dim form = Global.SeltaLio.My.MyProject.Forms.FormOrderUpload
                OrderUploadTests.OpenFile(form, "nabidka.xlsx")
                ' The Tag "offer" shows that the file was read as a filled-in offer and not as a
                ' plain order sheet.
                Assert.Equal("offer", form.ButtonCreateOrderFile.Tag)
                Assert.Equal("do pátku", form.TextBoxPoznamka.Text)
                form.ButtonCreateOrderFile.PerformClick()
                ' Only the cells that were filled become rows, each resolved to its size item
                ' number and marked "- OK".
                Assert.Equal({"STYL|ITEM|VELIKOST|KS|KATEGORIE|POPIS", "XYZ-777|XYZ-777-05.|S-XL|3 - OK|Bundy/Softshell/Pánské|Softshell Jacket", "ABC-123|ABC-123-011|S|4 - OK|Trička/Polo|Polo Classic"},
                             OrderUploadTests.Rows(form.DGdokumenty))
            End Sub)
        ' The import sheet in the application folder holds the size item numbers with their
        ' quantities.
        Assert.Equal({"XYZ-777-05.|3", "ABC-123-011|4"}, OrderUploadTests.Sheet(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "IMPORT_CISLO_MAT-FAKTURACE.xlsx")).Select(Function(r) r(0) & "|" & r(1)))
    End Sub

    <Fact>
    Sub PartnerDetailAndClosingBackToFormUvod()
        NewRoot("SeltaLio.ini")
        MediaServer()
        ' The result is captured inside the handler because the dialog is closed there, before the
        ' test can read it.
        Dim detail As String = Nothing
        Dialogs(handler:=Function(f)
                             Dim z = TryCast(f, FormNovyZakaznik)
                             If z Is Nothing Then Return False
                             detail = z.TextBoxShopName.Text & "|" & z.ButtonVytvoritZakaznika.Visible
                             z.Close()
                             Return True
                         End Function)
        Run(Sub()
                Dim form = OpenOffer()
                form.tlPartnerDetail.PerformClick()
                form.Close()
                Assert.True(form.IsDisposed)
                Assert.True(Global.SeltaLio.My.MyProject.Forms.FormUvod.Visible)
            End Sub)
        ' The detail opened for the ini's partner, "Obchod Praha", with ButtonVytvoritZakaznika
        ' hidden.
        Assert.Equal("Obchod Praha|False", detail)
    End Sub

End Class
