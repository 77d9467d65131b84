Imports SeltaLio

''' <summary>Download Images: opening, the filters, the exports, DEMO mode.</summary>
Public Class ImagesTests

    ''' <summary>Starts the program, clicks DOWNLOAD IMAGES and waits until the library is shown.</summary>
    Private Shared Function OpenImages() As FormImagesGenerator
        ' StartProgram returns the FormUvod instance, so the click goes through the same button a
        ' user would press to reach Download Images.
        StartProgram().ButtonDownloadImages.PerformClick()
        Dim form = Global.SeltaLio.My.MyProject.Forms.FormImagesGenerator
        ' The form is returned only once SplitContainerHlavni is visible. Every assertion in these
        ' tests reads lists that are filled during opening, and checking them earlier would find
        ' them empty.
        WaitFor(Function() form.SplitContainerHlavni.Visible)
        Return form
    End Function

    ''' <summary>
    ''' Flattens a ListView collection to its item texts in display order, so a whole list can be
    ''' compared with one Assert.Equal.
    ''' </summary>
    Private Shared Function Texts(items As ListView.ListViewItemCollection) As String()
        Return items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    ''' <summary>
    ''' Renders each root node as its text and appends its direct children in parentheses. For
    ''' example, a root "Muži" with one child "Košile" becomes "Muži(Košile)", and a root without
    ''' children stays plain. Only one level below the roots is shown.
    ''' </summary>
    Private Shared Function Nodes(tree As TreeView) As String()
        Return tree.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text & If(n.Nodes.Count > 0, "(" & String.Join(",", n.Nodes.Cast(Of TreeNode).Select(Function(c) c.Text)) & ")", "")).ToArray()
    End Function

    ''' <summary>
    ''' Runs once per price code. The VOC case expects the Czech title and category, and the EVC
    ''' case expects the English ones. The item numbers stay the same in both cases.
    ''' </summary>
    <Theory>
    <InlineData("VOC", "Flanelová košile", "Muži(Košile)")>
    <InlineData("EVC", "Flannel shirt", "Men(Shirts)")>
    Sub OpeningLoadsTheLibraryOfTheLanguageWithoutPromo(code As String, title As String, category As String)
        NewRoot()
        ' The ini is written here instead of taken from the fixture, so that kod_ceny can vary per
        ' case while the partner line and key stay fixed.
        IO.File.WriteAllLines(Path.Combine(Root, "SeltaLio.ini"), {"odberatel:Shop,shop@partner.example,Heslo123", "klic_odb:1001", "kod_ceny:" & code})
        MediaServer()
        Run(Sub()
                Dim form = OpenImages()
                Assert.Equal({"BR-10234-01", "BR-10234-02", "BR-20511-01"}, Texts(form.ListViewAll.Items))
                ' SubItems(3) of an item holds its title in the language the price code chose.
                Assert.Equal(title, form.ListViewAll.Items(0).SubItems(3).Text)
                Assert.Contains(category, Nodes(form.TreeViewCategory))
                Assert.Equal(3, form.TreeViewCategory.Nodes.Count)
                ' Skip(1) drops the model tree's first root, so only the two style nodes are
                ' compared.
                Assert.Equal({"10234", "20511"}, Nodes(form.TreeViewModel).Skip(1))
                ' With no filter chosen, ListViewFilter shows all three items, the same as
                ' ListViewAll.
                Assert.Equal(3, form.ListViewFilter.Items.Count)
                Assert.True(form.ButtonExportAll.Enabled)
            End Sub)
        ' Checked after Run returns: opening cached a thumbnail per item under ICO, named by item
        ' number.
        Assert.True(IO.File.Exists(Path.Combine(Root, "ICO", "BR-20511-01.jpg")))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Sub CategorySeasonAndModelFiltersTogether()
        NewRoot("SeltaLio.ini")
        MediaServer()
        Run(Sub()
                Dim form = OpenImages()
                ' Setting SelectedNode is enough to refilter; no click is needed. "Muži" keeps
                ' only the two 10234 items.
                form.TreeViewCategory.SelectedNode = form.TreeViewCategory.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Muži")
                Assert.Equal({"BR-10234-01", "BR-10234-02"}, Texts(form.ListViewFilter.Items))
                ' The season narrows the category result further, so the filters combine: of the
                ' two men's items, only BR-10234-02 belongs to "léto 2027".
                form.TreeViewSeason.SelectedNode = form.TreeViewSeason.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "léto 2027")
                Assert.Equal({"BR-10234-02"}, Texts(form.ListViewFilter.Items))
                form.TextBoxStyle.Text = "10234"
                Assert.Equal({"BR-10234-02"}, Texts(form.ListViewFilter.Items))
                ' Model 20511 does not meet the category and season already chosen, so the list
                ' empties. The status label still names the model filter in force.
                form.TextBoxStyle.Text = "20511"
                Assert.Empty(Texts(form.ListViewFilter.Items))
                Assert.Equal("MODEL: 20511", form.ToolStripStatusLabelFilter3.Text)
            End Sub)
    End Sub

    <Fact>
    Sub ExportsUnpackThePhotosWithTheirCsvAndHtml()
        NewRoot("SeltaLio.ini")
        MediaServer()
        Dim images = Path.Combine(Root, "IMAGES")
        Run(Sub()
                Dim form = OpenImages()
                ' With no filter, index 1 of ListViewFilter is BR-10234-02. Exporting only the
                ' selection creates just that item's folder under IMAGES.
                form.ListViewFilter.Items(1).Selected = True
                form.ButtonExportSelected.PerformClick()
                Assert.Equal({"BR-10234-02"}, Directory.GetDirectories(images).Select(Function(d) Path.GetFileName(d)))
                form.ButtonExportAll.PerformClick()
                form.Close()
                Assert.True(Global.SeltaLio.My.MyProject.Forms.FormUvod.Visible)
            End Sub)
        Dim item = Path.Combine(images, "BR-10234-01")
        ' Each item folder holds its csv, a zip, and its photos numbered from _1. Ordinal sorting
        ' keeps the expected order independent of culture.
        Assert.Equal({"BR-10234-01.csv", "BR-10234-01.zip", "BR-10234-01_1.jpg", "BR-10234-01_2.jpg"}, Directory.GetFiles(item).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f, StringComparer.Ordinal))
        ' Builds an expected csv row. For example, line("BR-10234-01", 2) gives
        ' "FALSE,<Root>\IMAGES\BR-10234-01\BR-10234-01_2.jpg,BR-10234-01_2,2,BR-10234-01"; only
        ' photo 1 is marked TRUE.
        Dim line = Function(k As String, n As Integer) $"{If(n = 1, "TRUE", "FALSE")},{Root}\IMAGES\{k}\{k}_{n}.jpg,{k}_{n},{n},{k}"
        Assert.Equal({"VYCHOZI,SOUBOR,POPIS,OrderFld,CISLO_MODELU_ZKR", line("BR-10234-01", 1), line("BR-10234-01", 2)}, IO.File.ReadAllLines(Path.Combine(item, "BR-10234-01.csv")))
        ' export.csv puts all items' rows, in item order, under one header. BR-10234-02
        ' contributes a single row because it has one photo.
        Assert.Equal({"VYCHOZI,SOUBOR,POPIS,OrderFld,CISLO_MODELU_ZKR", line("BR-10234-01", 1), line("BR-10234-01", 2), line("BR-10234-02", 1), line("BR-20511-01", 1), line("BR-20511-01", 2)},
                     IO.File.ReadAllLines(Path.Combine(images, "export.csv")))
        Dim html = IO.File.ReadAllText(Path.Combine(images, "export.html"))
        Assert.Contains("<a href = 'BR-20511-01' target='_blank'>", html)
        ' The html block for each item shows its title, then the item number in large bold, then
        ' its description.
        Assert.Contains("Lněné šaty<br /><strong><font size='6'>BR-20511-01</font></strong><br /><br />Letní lněné šaty s páskem", html)
        Assert.Contains("Všechny položky úspěšně staženy.", Messages)

        ' An export that fails (a file stands where an item's folder goes) releases export.csv too.
        Directory.Delete(Path.Combine(images, "BR-10234-02"), True)
        IO.File.WriteAllText(Path.Combine(images, "BR-10234-02"), "")
        Run(Sub() OpenImages().ButtonExportAll.PerformClick())
        ' Opening with FileShare.None succeeds only if nothing still holds export.csv open.
        ' Otherwise File.Open throws and the test fails.
        Using IO.File.Open(Path.Combine(images, "export.csv"), FileMode.Open, FileAccess.ReadWrite, FileShare.None)
        End Using
    End Sub

    <Fact>
    Sub DemoModeKeepsBothExportsDisabled()
        NewRoot()
        ' The password in the odberatel line differs from the other tests' "Heslo123", and the
        ' test expects DEMO mode as a result.
        IO.File.WriteAllLines(Path.Combine(Root, "SeltaLio.ini"), {"odberatel:Shop,shop@partner.example,wrong", "klic_odb:1001", "kod_ceny:EVC"})
        MediaServer()
        Run(Sub()
                Dim form = OpenImages()
                ' DEMO mode still loads the full library; only the two export buttons are
                ' withheld.
                Assert.Equal(3, form.ListViewAll.Items.Count)
                Assert.False(form.ButtonExportSelected.Enabled OrElse form.ButtonExportAll.Enabled)
            End Sub)
        Assert.True(DEMOVERZE)
    End Sub

End Class
