Imports SeltaLio

''' <summary>Order Generator, opened as FormUvod opens the other applications: catalogue, filters, a style's sizes.</summary>
Public Class OrderGeneratorTests

    ''' <summary>Starts the program, opens the Order Generator from FormUvod and waits for the catalogue.</summary>
    Friend Shared Function OpenOrder() As FormOrderGenerator
        Dim uvod = StartProgram()
        Dim form = Global.SeltaLio.My.MyProject.Forms.FormOrderGenerator
        uvod.Hide()
        strVybranaAplikace = "OrderGenerator"
        form.Show()
        WaitFor(Function() form.IsDisposed OrElse form.SplitContainerListPlusDetail.Visible)
        Return form
    End Function

    Private Shared Function Nodes(tree As TreeView) As String()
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
                Assert.Equal("VOC", form.tl8.Tag)
                Assert.False(form.LabelKomise.Visible)
                Assert.True(form.SplitContainerHlavni.Visible)
                form.Close()
                Assert.True(form.IsDisposed)
                Assert.True(Global.SeltaLio.My.MyProject.Forms.FormUvod.Visible)
            End Sub)

        NewRoot()
        IO.File.WriteAllLines(Path.Combine(Root, "SeltaLio.ini"), {"odberatel:Shop Bratislava,shop@partner.example,Heslo123", "klic_odb:1002", "kod_ceny:VOC", "cis_skladu:001", "typ_obj:0"})
        MediaServer()
        OfferTests.Dialogs()
        Run(Sub()
                Dim form = OpenOrder()
                Assert.Equal({"COMMISSION", "BASIC@STANDARD"}, Nodes(form.TreeViewPromo))
                Assert.Equal({"XYZ-777-05"}, Column(form.DGSeznamVyber, 3))
                Assert.True(form.LabelVIP.Visible)
                Assert.True(form.LabelSleva.Visible)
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
                form.TreeViewCategory.SelectedNode = form.TreeViewCategory.Nodes("Trička")
                Assert.Equal({"ABC-123-01", "ABC-123-02"}, Column(form.DGSeznamVyber, 3))
                form.ToolStripButtonClearFilters.PerformClick()
                Assert.Equal(4, form.DGSeznamVyber.Rows.Count)
                form.TextBoxStyle.Text = "xyz-777"
                Assert.Equal({"XYZ-777-05"}, Column(form.DGSeznamVyber, 3))
                Assert.Equal(Drawing.Color.LightGreen, form.TreeViewStyle.Nodes("XYZ-777").BackColor)
            End Sub)
    End Sub

    <Fact>
    Sub SelectingAStyleShowsItsSizesWithStock()
        NewRoot("SeltaLio.ini")
        MediaServer()
        OfferTests.Dialogs()
        Run(Sub()
                Dim form = OpenOrder()
                form.DGSeznamVyber.ClearSelection()
                form.DGSeznamVyber.Rows(1).Selected = True
                Assert.Equal({"8590000000021|ABC-123-021|Polo Classic|S|7|0", "8590000000022|ABC-123-022|Polo Classic|M|12|0"}, OrderUploadTests.Rows(form.DGDetail))
                Assert.Equal("199.00", form.DetailBuyPromo.Text)
                Assert.Equal("ABC-123-02", form.LabelModel.Text)
            End Sub)
        Assert.Empty(Messages)
    End Sub

End Class
