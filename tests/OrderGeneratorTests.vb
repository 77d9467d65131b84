Imports SeltaLio

''' <summary>Order Generator, opened as FormUvod opens the other applications: catalogue, filters, a style's sizes.</summary>
Public Class OrderGeneratorTests

    ''' <summary>Starts the program, opens the Order Generator from FormUvod and waits for the catalogue.</summary>
    Friend Shared Function OpenOrder() As FormOrderGenerator
        Dim uvod = StartProgram()
        Dim form = Global.SeltaLio.My.MyProject.Forms.FormOrderGenerator
        ' Hides FormUvod and sets strVybranaAplikace before Show, so the value is in place when
        ' the form loads. Clicking in FormUvod is not used here.
        uvod.Hide()
        strVybranaAplikace = "OrderGenerator"
        form.Show()
        ' IsDisposed also ends the wait, so a form that closes itself while opening does not stall
        ' the test.
        WaitFor(Function() form.IsDisposed OrElse form.SplitContainerListPlusDetail.Visible)
        Return form
    End Function

    Private Shared Function Nodes(tree As TreeView) As String()
        ' Unlike the helper in OfferTests, this returns node Names, so promo nodes compare by
        ' their full key such as "BASIC@STANDARD".
        Return tree.Nodes.Cast(Of TreeNode).Select(Function(n) n.Name).ToArray()
    End Function

    <Fact>
    Sub OpeningShowsTheCatalogueAndTheTrees()
        NewRoot("SeltaLio.ini")
        MediaServer()
        OfferTests.Dialogs()
        Run(Sub()
                Dim form = OpenOrder()
                Assert.Equal({"ABC-123-01", "ABC-123-02", "XYZ-777-05", "QWE-500-01"}, Column(form.DGSeznamKomplet, 3))
                Assert.Equal({"ABC-123|VOC|250.00|199.00|499.00|BASIC@STANDARD|Yes|Bavlněné polo, modré|Trička/Polo|False"},
                             {String.Join("|", {1, 4, 5, 6, 7, 9, 10, 11, 12, 13}.Select(Function(c) CStr(form.DGSeznamKomplet.Rows(1).Cells(c).Value)))})
                Assert.Equal({"[all]", "Bundy", "Doplňky", "Trička"}, Nodes(form.TreeViewCategory))
                Assert.Equal({"[all]", "ABC-123", "QWE-500", "XYZ-777"}, Nodes(form.TreeViewStyle))
                Assert.Equal({"[all]", "No", "Yes"}, Nodes(form.TreeViewSale))
                Assert.Equal({"BASIC@STANDARD"}, Nodes(form.TreeViewPromo))
                Assert.Equal(4, form.DGSeznamVyber.Rows.Count)
                ' tl8.Tag keeps the price code, which the order total label appends.
                Assert.Equal("VOC", form.tl8.Tag)
                Assert.False(form.LabelKomise.Visible)
                Assert.True(form.SplitContainerHlavni.Visible)
                form.Close()
                Assert.True(form.IsDisposed)
                Assert.True(Global.SeltaLio.My.MyProject.Forms.FormUvod.Visible)
            End Sub)

        NewRoot()
        ' Partner 1002 adds a COMMISSION promo node ahead of BASIC, narrows the list to
        ' XYZ-777-05, and shows the VIP and discount labels.
        IO.File.WriteAllLines(Path.Combine(Root, "SeltaLio.ini"), {"odberatel:Shop Bratislava,shop@partner.example,Heslo123", "klic_odb:1002", "kod_ceny:VOC", "cis_skladu:001", "typ_obj:0"})
        MediaServer()
        OfferTests.Dialogs()
        Run(Sub()
                Dim form = OpenOrder()
                Assert.Equal({"COMMISSION", "BASIC@STANDARD"}, Nodes(form.TreeViewPromo))
                Assert.Equal({"XYZ-777-05"}, Column(form.DGSeznamVyber, 3))
                Assert.True(form.LabelVIP.Visible)
                Assert.True(form.LabelSleva.Visible)
                ' The discount label's Tag holds the percentage, 10. The commission test later
                ' shows it as "(10% OFF)".
                Assert.Equal("10", CStr(form.LabelSleva.Tag))
            End Sub)
        Assert.EndsWith("STOCK.xlsx", SouborStockStatus)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Sub CategoryAndStyleSearchNarrowTheList()
        NewRoot("SeltaLio.ini")
        MediaServer()
        OfferTests.Dialogs()
        Run(Sub()
                Dim form = OpenOrder()
                ' Nodes("Trička") looks the node up by its Name key.
                form.TreeViewCategory.SelectedNode = form.TreeViewCategory.Nodes("Trička")
                Assert.Equal({"ABC-123-01", "ABC-123-02"}, Column(form.DGSeznamVyber, 3))
                form.ToolStripButtonClearFilters.PerformClick()
                Assert.Equal(4, form.DGSeznamVyber.Rows.Count)
                form.TextBoxStyle.Text = "xyz-777"
                Assert.Equal({"XYZ-777-05"}, Column(form.DGSeznamVyber, 3))
                ' A style search highlights the matching style node in LightGreen as well as
                ' filtering the list.
                Assert.Equal(Drawing.Color.LightGreen, form.TreeViewStyle.Nodes("XYZ-777").BackColor)
            End Sub)
    End Sub

    <Fact>
    Sub SelectingAStyleShowsItsSizesWithStock()
        NewRoot("SeltaLio.ini")
        MediaServer()
        OfferTests.Dialogs()
        ' A price the list leaves empty shows "n/a".
        Dim prices = Path.Combine(StoreDir, "sites", "INTERNAL", "B2B_CZ_SHAREPOINT.xml")
        ' Replace drops the whole RRP_BASIC element with value 499 rather than emptying it. The
        ' selection below is ABC-123-02, one of the 499 items.
        IO.File.WriteAllText(prices, IO.File.ReadAllText(prices).Replace("<Field Name=""RRP_BASIC"" Type=""Number"">499</Field>", ""))
        Run(Sub()
                Dim form = OpenOrder()
                form.DGSeznamVyber.ClearSelection()
                form.DGSeznamVyber.Rows(1).Selected = True
                ' Detail columns are EAN, size item number, title, size, stock, and a quantity
                ' that starts at 0.
                Assert.Equal({"8590000000021|ABC-123-021|Polo Classic|S|7|0", "8590000000022|ABC-123-022|Polo Classic|M|12|0"}, OrderUploadTests.Rows(form.DGDetail))
                Assert.Equal("199.00", form.DetailBuyPromo.Text)
                Assert.Equal("n/a", form.DetailRRP.Text)
                Assert.Equal("ABC-123-02", form.LabelModel.Text)
            End Sub)
        Assert.Empty(Messages)
    End Sub

    ''' <summary>
    ''' The selection is cleared first so exactly one style is selected, since the detail follows
    ''' the selected row.
    ''' </summary>
    Private Shared Sub ShowStyle(form As FormOrderGenerator, row As Integer)
        form.DGSeznamVyber.ClearSelection()
        form.DGSeznamVyber.Rows(row).Selected = True
    End Sub

    <Fact>
    Sub AddedSizesMakeTheOrderInProgressThatANewFormReloads()
        NewRoot("SeltaLio.ini")
        MediaServer()
        OfferTests.Dialogs()
        ' The order in progress is saved under ORDERS as partner key@name@order type, with .csv
        ' and .html beside each other.
        Dim saved = Path.Combine(Root, "ORDERS", "1001@Obchod Praha@0")
        Run(Sub()
                Dim form = OpenOrder()
                ShowStyle(form, 1)
                form.ButtonAddToCart.PerformClick()
                ' With every quantity at 0, adding puts nothing into the order.
                Assert.Equal(0, form.DGpolozky.Rows.Count)
                form.DGDetail.Rows(0).Cells(5).Value = "2"
                form.DGDetail.Rows(1).Cells(5).Value = "1"
                form.ButtonAddToCart.PerformClick()
                form.DGDetail.Rows(0).Cells(5).Value = "0"
                ' Only nonzero quantities are added, and a repeated size is summed. S stays at 2,
                ' and M becomes 1+1 = 2.
                form.ButtonAddToCart.PerformClick()
                ShowStyle(form, 0)
                ' For ABC-123-01, detail row 1 is size S, item ABC-123-011.
                form.DGDetail.Rows(1).Cells(5).Value = "1"
                form.ButtonAddToCart.PerformClick()
                ' The "=" row is the total: 398 + 398 + 250 = 1046.00.
                Assert.Equal({"8590000000021|ABC-123-021|Polo Classic|S|2|199.00|398.00", "8590000000022|ABC-123-022|Polo Classic|M|2|199.00|398.00",
                              "8590000000011|ABC-123-011|Polo Classic|S|1|250.00|250.00", "=|=|=|=|=|Celkem:|1046.00"},
                             form.DGpolozky.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", Enumerable.Range(1, 7).Select(Function(c) CStr(r.Cells(c).Value)))))
                Assert.EndsWith("ABC-123-02.jpg", CStr(form.DGpolozky.Rows(0).Tag))
                form.DGpolozky.ClearSelection()
                form.DGpolozky.Rows(1).Selected = True
                ' Rows 1 and 3 are the M size and the total row. The M size goes, and the total
                ' row comes back recalculated at 398 + 250 = 648.00.
                form.DGpolozky.Rows(3).Selected = True
                form.ButtonOdstranitPolozku.PerformClick()
                Assert.Equal({"8590000000021", "8590000000011", "="}, Column(form.DGpolozky, 1))
                Assert.Equal("OBJEDNÁVKA: 648.00 VOC", form.tl8.Text)
                ' Uploading with no payment method chosen stops with a message, and nothing
                ' reaches the objednavky list.
                form.ButtonOrderUpload.PerformClick()
                form.Close()
            End Sub)
        Assert.Equal({"Vyberte platební metodu"}, Messages)
        Assert.Empty(ListItems("sites/INTERNAL", "objednavky"))
        Assert.Equal(3, IO.File.ReadAllLines(saved & ".csv").Length)
        Assert.Contains("<td Class='bunka'>ABC-123-011<td Class='bunka'>Polo Classic<td Class='bunka'>S<td Class='bunka'>1<td Class='bunka'>250.00", IO.File.ReadAllText(saved & ".html"))
        Run(Sub()
                ' A new form reloads the saved order, with its recalculated total and each
                ' thumbnail turned into an image in cell 0.
                Dim form = OpenOrder()
                Assert.Equal({"8590000000021", "8590000000011", "="}, Column(form.DGpolozky, 1))
                Assert.Equal("648.00", form.DGpolozky.Rows(2).Cells(7).Value)
                Assert.IsAssignableFrom(Of Drawing.Image)(form.DGpolozky.Rows(0).Cells(0).Value)
            End Sub)
    End Sub

    <Fact>
    Sub CommissionPartnersOrderIsSentAsKomiseAndFakturaceFiles()
        NewRoot("SeltaLio.ini", "Dealer.ini")
        MediaServer()
        OfferTests.Dialogs(handler:=AddressOf OfferTests.PickShopBratislava)
        Run(Sub()
                Dim form = OpenOrder()
                ShowStyle(form, 0)
                ' Under COMMISSION, row 0 is XYZ-777-05, whose sizes S-XL and M show stock 30 and
                ' 13.
                Assert.Equal({"S-XL|30", "M|13"}, form.DGDetail.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(3).Value & "|" & r.Cells(4).Value))
                form.DGDetail.Rows(0).Cells(5).Value = "2"
                form.ButtonAddToCart.PerformClick()
                ' The commission row's quantity edited in the order stays a commission row.
                form.DGpolozky.Rows(0).Cells(5).Value = "4"
                ' Setting Value from code does not raise CellEndEdit. The protected OnCellEndEdit
                ' is therefore invoked by reflection, so the form's handler runs as after a user's
                ' edit.
                GetType(DataGridView).GetMethod("OnCellEndEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                    Invoke(form.DGpolozky, {New DataGridViewCellEventArgs(5, 0)})
                form.TreeViewPromo.SelectedNode = form.TreeViewPromo.Nodes("BASIC@STANDARD")
                ShowStyle(form, 0)
                form.DGDetail.Rows(1).Cells(5).Value = "3"
                form.ButtonAddToCart.PerformClick()
                ' The total is 3 × 250 for ABC-123-011 plus 4 × 0 for the commission row, which
                ' gives 750.00.
                Assert.Equal("OBJEDNÁVKA (10% OFF): 750.00 VOC", form.tl8.Text)
                form.RadioButtonBankTransfer.Checked = True
                ' Two answers are queued for the upload's prompts.
                Answers.Enqueue("orders@partner.example")
                Answers.Enqueue("orders@partner.example")
                form.ButtonOrderUpload.PerformClick()
                Assert.True(form.IsDisposed)
                Assert.True(Global.SeltaLio.My.MyProject.Forms.FormUvod.Visible)
            End Sub)
        Dim items = ListItems("sites/INTERNAL", "objednavky")
        Assert.Equal(2, items.Count)
        ' The commission rows go to a KOMISE file and the priced rows to a FAKTURACE file, with
        ' otherwise identical names.
        Assert.Matches("^Shop Bratislava@EAN@VOC@001@0@X@\d{10}=IMPORT_EAN-KOMISE\.xlsx$", items(0)("FileLeafRef"))
        Assert.Equal(items(0)("FileLeafRef").Replace("KOMISE", "FAKTURACE"), items(1)("FileLeafRef"))
        ' The upload metadata is checked on the FAKTURACE item.
        For Each pair In {("odberatel", "Shop Bratislava"), ("klic_odb", "1002"), ("kod_ceny", "VOC"), ("typ_obj", "0"), ("Aplikace", "OrderGenerator"), ("ZpusobPlatby", "1 - převodem")}
            Assert.Equal(pair.Item2, items(1)(pair.Item1))
        Next
        Dim library = Path.Combine(StoreDir, "sites", "INTERNAL", "objednavky")
        ' The commission sheet carries quantity 4 at price 0. The invoice sheet below carries 3 at
        ' 250.
        Assert.Equal({"8590000000055|4|0|1002|>KOMISE< "}, OrderUploadTests.Sheet(Path.Combine(library, items(0)("FileLeafRef"))).Select(Function(r) String.Join("|", r)))
        Assert.Equal({"8590000000011|3|250|1002|>FAKTURACE< "}, OrderUploadTests.Sheet(Path.Combine(library, items(1)("FileLeafRef"))).Select(Function(r) String.Join("|", r)))
        Assert.Single(Directory.GetFiles(Path.Combine(Root, "HISTORY"), "*@1002@Shop Bratislava@0.html"))
        ' After a successful upload, a history page exists and no order in progress is left under
        ' ORDERS.
        Assert.Empty(Directory.GetFiles(Path.Combine(Root, "ORDERS")))
    End Sub

End Class
