Imports ClosedXML.Excel
Imports SeltaLio

''' <summary>Order Upload: opening, dealer mode, loading a workbook, validation, upload, extras.</summary>
Public Class OrderUploadTests

    ''' <summary>
    ''' Each access returns the form from the project's default-instance collection. NewRoot sets
    ''' every entry of that collection to Nothing, so the first access in a test makes a new form.
    ''' Later accesses in the same test return that same form, even across separate Run calls.
    ''' </summary>
    Private Shared ReadOnly Property Upload As FormOrderUpload
        Get
            Return Global.SeltaLio.My.MyProject.Forms.FormOrderUpload
        End Get
    End Property

    ''' <summary>Dialogs go to the handler; the invoice list that ORDER UPLOAD shows first is closed.</summary>
    Private Shared Sub Dialogs(handler As Func(Of Form, Boolean))
        ' The handler gets the first say on each modal form the Ui timer offers. Returning False
        ' leaves the form unhandled, so it is offered again on a later tick. The invoice list is
        ' closed only when the handler declines it, which lets a test read it first.
        OnDialog = Function(f)
                       If handler(f) Then Return True
                       ' Any other form the handler declines stays open and is offered again. A
                       ' handler that never accepts a form it is waiting for keeps Run going until
                       ' its two-minute limit.
                       If TypeOf f IsNot FormFaktury Then Return False
                       f.Close()
                       Return True
                   End Function
    End Sub

    ''' <summary>Starts the program and clicks ORDER UPLOAD.</summary>
    Private Shared Function OpenUpload() As FormOrderUpload
        ' StartProgram builds and shows FormUvod as the application framework does. The click then
        ' opens the upload form, and the handler set through Dialogs answers the dialogs it brings
        ' up.
        StartProgram().ButtonOrderUpload.PerformClick()
        Return Upload
    End Function

    Private Shared Sub WriteIni(ParamArray lines As String())
        ' Overwrites any SeltaLio.ini already in the root with exactly the given lines, one line
        ' per argument.
        IO.File.WriteAllLines(Path.Combine(Root, "SeltaLio.ini"), lines)
    End Sub

    Private Shared Sub SampleOrder()
        ' The copy below does not overwrite. It depends on NewRoot having made a fresh root, and a
        ' second call in the same test throws.
        Directory.CreateDirectory(Path.Combine(Root, "ORDERS"))
        IO.File.Copy(Path.Combine(RepoDir, "stubs", "root", "ORDERS", "objednavka.xlsx"), Path.Combine(Root, "ORDERS", "objednavka.xlsx"))
    End Sub

    ''' <summary>Selects the named workbook of the source folder and opens it.</summary>
    Friend Shared Sub OpenFile(form As FormOrderUpload, name As String)
        ' First throws when no item has this text. The item is selected before the click, as a
        ' user would select it.
        form.Soubory.Items.Cast(Of ListViewItem).First(Function(i) i.Text = name).Selected = True
        form.ButtonZobrazitExcel.PerformClick()
    End Sub

    ''' <summary>Rows of the first sheet of a workbook from row 2, columns A to E as text.</summary>
    Friend Shared Function Sheet(file As String) As String()()
        Using book As New XLWorkbook(file)
            ' RowsUsed skips empty rows, and Skip(1) drops the first used row as the header. Each
            ' remaining row becomes five strings from columns 1 to 5, with empty cells as empty
            ' strings, so rows can be compared after joining them with "|".
            Return book.Worksheet(1).RowsUsed().Skip(1).Select(Function(r) Enumerable.Range(1, 5).Select(Function(c) r.Cell(c).GetString()).ToArray()).ToArray()
        End Using
    End Function

    <Fact>
    Sub OpeningReadsTheIniThePartnerFlagsAndTheSourceFolder()
        NewRoot()
        ' typ_obj lists two values, so opening the upload brings up the FormVyber choice answered
        ' below. Its radio buttons and date are what the order-type text and the caption are
        ' checked against.
        WriteIni("odberatel:Shop Bratislava,shop@partner.example,Heslo123", "klic_odb:1002", "kod_ceny:SVC", "cis_skladu:001", "typ_obj:0,1", "cena_xls:0")
        SampleOrder()
        Dialogs(Function(f)
                    Dim vyber = TryCast(f, FormVyber)
                    If vyber Is Nothing Then Return False
                    vyber.RadioButton2.Checked = True
                    vyber.RadioButton300.Checked = True
                    vyber.DateTimePickerDeliveryDate.Value = New Date(2027, 9, 20)
                    vyber.ButtonVyber.PerformClick()
                    Return True
                End Function)
        Run(Sub()
                Dim form = OpenUpload()
                ' With RadioButton2 and RadioButton300 checked, the order-type button is expected
                ' to read "1300".
                Assert.Equal("1300", form.DropDownButtonTypObjednavky.Text)
                Assert.EndsWith(" - " & New Date(2027, 9, 20).ToShortDateString() & "]", form.Text)
                Assert.Equal("001", form.DropDownButtonSklad.Text)
                Assert.True(form.LabelVIP.Visible)
                Assert.True(form.LabelKomise.Visible)
                Assert.Equal({"objednavka.xlsx"}, form.Soubory.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            End Sub)
        ' Checked on the test thread once Run has returned: the date picked in the dialog ends up
        ' in the global DatumExpedice.
        Assert.Equal(New Date(2027, 9, 20), DatumExpedice)
        ' Opening the upload creates the HISTORY folder in the root even though nothing is
        ' uploaded.
        Assert.True(Directory.Exists(Path.Combine(Root, "HISTORY")))
    End Sub

    <Fact>
    Sub ValidationMarksStockAndWritesTheOrderFiles()
        NewRoot("SeltaLio.ini")
        SampleOrder()
        ' No dialog is expected beyond the invoice list, which Dialogs closes by itself.
        Dialogs(Function(f) False)
        Run(Sub()
                Dim form = OpenUpload()
                OpenFile(form, "objednavka.xlsx")
                form.ButtonCreateOrderFile.PerformClick()
                ' Column 1 holds the requested pieces, and its first entry "KS" comes from the
                ' workbook's header row. Rows short of stock state what is available, and the
                ' unknown EAN is marked invalid.
                Assert.Equal({"KS", "4 - OK", "8 - available 5", "2 - available 0", "1 - OK", "3 / INVALID EAN"}, Column(form.DGdokumenty, 1))
                Assert.True(form.ButtonUploadOrderFile.Enabled)
            End Sub)
        Dim bin = AppDomain.CurrentDomain.BaseDirectory
        ' Worked through: the line asking 8 with 5 available is written with 5, and the line
        ' asking 2 with 0 available is left out. The lines marked OK keep 4 and 1. All carry key
        ' 1001 from the sample ini, and the files land in the test binary folder, not in the root.
        Assert.Equal({"8590000000010|4|0|1001|>FAKTURACE< ", "8590000000011|5|0|1001|>FAKTURACE< ", "8590000000055|1|0|1001|>FAKTURACE< "},
                     Sheet(Path.Combine(bin, "IMPORT_EAN-FAKTURACE.xlsx")).Select(Function(r) String.Join("|", r)))
        ' The invalid row goes to its own workbook, with its marked text in the quantity column
        ' and an empty fifth column.
        Assert.Equal({"8590000000099|3 / INVALID EAN|0|1001|"}, Sheet(Path.Combine(bin, "IMPORT_EAN_InvalidItems.xlsx")).Select(Function(r) String.Join("|", r)))
        ' Exactly one HTML copy of the order, named with the partner and the source workbook, is
        ' kept in HISTORY.
        Assert.Single(Directory.GetFiles(Path.Combine(Root, "HISTORY"), "*@Obchod Praha@objednavka.html"))
    End Sub

End Class
Partial Public Class OrderUploadTests

    ''' <summary>Selects a partner row as a click on it does.</summary>
    Private Shared Sub SelectPartner(d As FormDealer, row As Integer)
        ' The selection is cleared first so that only the chosen row ends up selected. Setting
        ' CurrentCell moves the focus cell, and the row is then selected explicitly, as a click
        ' does.
        With d.DG_ZAKAZNICI_KOMPLET_AKTIVNI
            .ClearSelection()
            .CurrentCell = .Rows(row).Cells(0)
            .Rows(row).Selected = True
        End With
    End Sub

    Private Shared Function Reorder(f As Form) As Boolean
        ' Only FormVyber is accepted here. Any other form returns False, so Dialogs can close it
        ' as the invoice list or leave it for a later tick.
        If TypeOf f IsNot FormVyber Then Return False
        ' The dealer-mode tests always take RadioButton1 and confirm whenever this dialog appears.
        CType(f, FormVyber).RadioButton1.Checked = True
        CType(f, FormVyber).ButtonVyber.PerformClick()
        Return True
    End Function

    <Fact>
    Sub DealerListsPartnersWithUnpaidInvoicesAndLoadsTheChosenTemplate()
        ' With Dealer.ini copied in, opening the upload is expected to show FormDealer and to set
        ' bolDealerVerze.
        NewRoot("SeltaLio.ini", "Dealer.ini")
        CopyFolder(Path.Combine(RepoDir, "stubs", "root", "INI"), Path.Combine(Root, "INI"))
        Dim template = Path.Combine(Root, "INI", "1001@Obchod Praha@ZAKLAD.ini")
        Dim invoices As String = Nothing
        Dialogs(Function(f)
                    If TypeOf f Is FormFaktury Then
                        ' While the label still shows "...", the list has not been filled yet.
                        ' Returning False keeps it open for a later tick instead of closing it
                        ' early.
                        If CType(f, FormFaktury).LabelNumber.Text = "..." Then Return False
                        invoices = CType(f, FormFaktury).LabelCustomerName.Text & ": " & CType(f, FormFaktury).LabelNumber.Text
                        f.Close()
                        Return True
                    End If
                    Dim d = TryCast(f, FormDealer)
                    If d Is Nothing Then Return Reorder(f)
                    ' Column 0 lists the partner names and column 5 their unpaid-invoice counts,
                    ' with the first row drawn in red.
                    Assert.Equal({"Obchod Praha", "Shop Bratislava"}, Column(d.DG_ZAKAZNICI_KOMPLET_AKTIVNI, 0))
                    Assert.Equal({"2", "1"}, Column(d.DG_ZAKAZNICI_KOMPLET_AKTIVNI, 5))
                    Assert.Equal(Drawing.Color.Red, d.DG_ZAKAZNICI_KOMPLET_AKTIVNI.Rows(0).DefaultCellStyle.ForeColor)
                    d.TextBoxHledejPartnera.Text = "brat"
                    ' Typing in the search box moves the current cell to the matching partner
                    ' rather than hiding rows: "brat" lands on row 1 while both rows stay.
                    Assert.Equal(1, d.DG_ZAKAZNICI_KOMPLET_AKTIVNI.CurrentCell.RowIndex)
                    SelectPartner(d, 0)
                    ' OnCellContentDoubleClick is protected, so it is called through reflection to
                    ' raise the event for cell (0, 0) as a real double-click would. The invoice
                    ' list this brings up is read by the branch above, which gives "Obchod Praha:
                    ' 2".
                    GetType(DataGridView).GetMethod("OnCellContentDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                        Invoke(d.DG_ZAKAZNICI_KOMPLET_AKTIVNI, {New DataGridViewCellEventArgs(0, 0)})
                    d.ComboBoxSablony.Text = IO.Path.GetFileName(template)
                    d.ButtonVybrat.PerformClick()
                    Return True
                End Function)
        Run(Sub()
                Dim form = OpenUpload()
                Assert.Equal("Obchod Praha", form.LabelOdberatel.Text)
                Assert.Equal("1001", form.LabelKlicOdb.Text)
                Assert.Equal("0", form.DropDownButtonTypObjednavky.Text)
            End Sub)
        Assert.True(bolDealerVerze)
        Assert.Equal("Obchod Praha: 2", invoices)
        ' Choosing a template copies its text over SeltaLio.ini unchanged.
        Assert.Equal(IO.File.ReadAllText(template), IO.File.ReadAllText(Path.Combine(Root, "SeltaLio.ini")))
    End Sub

    <Fact>
    Sub LoadWithoutTemplateWritesTheDefaultTemplate()
        NewRoot("SeltaLio.ini", "Dealer.ini")
        Dialogs(Function(f)
                    Dim d = TryCast(f, FormDealer)
                    If d Is Nothing Then Return Reorder(f)
                    ' "praha" moves the current cell to Obchod Praha, but row 1, Shop Bratislava,
                    ' is then selected, so the selection and not the search decides the partner.
                    d.TextBoxHledejPartnera.Text = "praha"
                    SelectPartner(d, 1)
                    d.ButtonVybrat.PerformClick()
                    Return True
                End Function)
        Run(Sub() Assert.Equal("SVC", OpenUpload().LabelKodCeny.Text))
        ' The default template is written under the selected partner's key and name. Its odberatel
        ' line names Dealer Brno, while klic_odb holds the partner's key 1002.
        Assert.Equal({"odberatel:Dealer Brno,dealer@partner.example,Heslo456", "klic_odb:1002", "kod_ceny:SVC", "cis_skladu:001", "typ_obj:0", "cena_xls:0"},
                     IO.File.ReadAllLines(Path.Combine(Root, "INI", "1002@Shop Bratislava@DEFAULT.ini")))
    End Sub

    <Fact>
    Sub TemplatesAreSavedEditedAndDeletedAndClosingWithoutChoiceReturns()
        NewRoot("SeltaLio.ini", "Dealer.ini")
        ' This is the file the steps below save, edit and delete; its name combines Obchod Praha's
        ' key and name with the template name.
        Dim saved = Path.Combine(Root, "INI", "1001@Obchod Praha@JARO.ini")
        Dialogs(Function(f)
                    Dim d = TryCast(f, FormDealer)
                    If d Is Nothing Then Return False
                    d.TextBoxHledejPartnera.Text = "brat"
                    SelectPartner(d, 0)
                    d.ButtonNovy.PerformClick()
                    Assert.True(d.GroupBox_INI.Visible)
                    d.TextBoxTemplateName.Text = "JARO"
                    d.INI_cis_skladu.Text = "001,005"
                    d.INI_typ_obj.Text = "0,1"
                    d.INI_cena_xls.Checked = True
                    ' The saved file is the only entry in the combo box, because this root was
                    ' given no INI folder.
                    d.ButtonUlozitTemplate.PerformClick()
                    Assert.Equal({"1001@Obchod Praha@JARO.ini"}, d.ComboBoxSablony.Items.Cast(Of String))
                    ' The fields are cleared first, so the values read back after ButtonEdit can
                    ' only come from the saved file.
                    d.TextBoxTemplateName.Text = "" : d.INI_cis_skladu.Text = "" : d.INI_cena_xls.Checked = False
                    d.ButtonEdit.PerformClick()
                    Assert.Equal({"JARO", "001,005", "0,1"}, {d.TextBoxTemplateName.Text, d.INI_cis_skladu.Text, d.INI_typ_obj.Text})
                    Assert.True(d.INI_cena_xls.Checked)
                    Assert.Equal("cena_xls:1", IO.File.ReadAllLines(saved).Last())
                    d.ButtonDelete.PerformClick()
                    Assert.False(IO.File.Exists(saved))
                    d.TextBoxHledejPartnera.Text = ""
                    d.Close()
                    Return True
                End Function)
        Run(Sub()
                Dim main = StartProgram()
                main.ButtonOrderUpload.PerformClick()
                ' Closing the dealer form without a choice leaves FormUvod shown and raises the
                ' message checked below.
                Assert.True(main.Visible)
            End Sub)
        Assert.Contains("Není vybrán žádný partner" & vbCrLf & "Nelze pokračovat.", Messages)
    End Sub
End Class
Partial Public Class OrderUploadTests

    Friend Shared Function Rows(grid As DataGridView) As String()
        ' Each row becomes its cell values joined with "|"; empty cells leave nothing between the
        ' separators.
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)))).ToArray()
    End Function

    <Fact>
    Sub CommissionPartnerGetsKomiseAndFakturaceFiles()
        NewRoot()
        ' A blank line separates the partner settings from the column mapping: EAN in A, pieces in
        ' B and price in C.
        IO.File.WriteAllLines(Path.Combine(Root, "SeltaLio.ini"), {"odberatel:Shop Bratislava,shop@partner.example,Heslo123", "klic_odb:1002", "kod_ceny:SVC", "cis_skladu:001", "typ_obj:0", "cena_xls:0", "", "modelid:EAN", "ean:A", "pieces:B", "price:C"})
        SampleOrder()
        Dialogs(Function(f) False)
        Run(Sub()
                Dim form = OpenUpload()
                OpenFile(form, "objednavka.xlsx")
                form.ButtonCreateOrderFile.PerformClick()
                ' The header text is put ahead of the rows and the "EAN" header row is dropped,
                ' leaving the column header and the one commission EAN.
                Assert.Equal({"KOMISE | A", "8590000000055"}, Column(form.DGdokumentyKOMISE, 0).Prepend(form.DGdokumentyKOMISE.Columns(0).HeaderText).Where(Function(x) x <> "EAN"))
                Assert.True(form.CheckBoxOdeslatKomisi.Checked AndAlso form.CheckBoxOdeslatFakturaci.Checked)
            End Sub)
        Dim bin = AppDomain.CurrentDomain.BaseDirectory
        Assert.Equal({"8590000000055|1|0|1002|>KOMISE< "}, Sheet(Path.Combine(bin, "IMPORT_EAN-KOMISE.xlsx")).Select(Function(r) String.Join("|", r)))
        ' Here the invoiced lines keep their full counts of 8 and 2, where the stock check under
        ' the sample ini cut them to 5 and left out the 2.
        Assert.Equal({"8590000000010|4|0|1002|>FAKTURACE< ", "8590000000011|8|0|1002|>FAKTURACE< ", "8590000000012|2|0|1002|>FAKTURACE< "},
                     Sheet(Path.Combine(bin, "IMPORT_EAN-FAKTURACE.xlsx")).Select(Function(r) String.Join("|", r)))
        ' The confirmation asks about one commission item, which matches the single row above.
        Assert.Contains("Odeslat 1 komisních položek?", Messages)
    End Sub

    <Fact>
    Sub UploadSendsEachFileWithItsMetadata()
        NewRoot("SeltaLio.ini", "Dealer.ini")
        CopyFolder(Path.Combine(RepoDir, "stubs", "root", "INI"), Path.Combine(Root, "INI"))
        SampleOrder()
        Dialogs(Function(f)
                    Dim d = TryCast(f, FormDealer)
                    If d Is Nothing Then Return Reorder(f)
                    d.TextBoxHledejPartnera.Text = "brat"
                    SelectPartner(d, 0)
                    d.ComboBoxSablony.Text = "1001@Obchod Praha@ZAKLAD.ini"
                    d.ButtonVybrat.PerformClick()
                    Return True
                End Function)
        Run(Sub()
                Dim form = OpenUpload()
                form.ComboBoxEAN.Text = "A"
                form.ComboBoxPIECES.Text = "B"
                OpenFile(form, "objednavka.xlsx")
                ' Bank transfer gives ZpusobPlatby "1 - převodem" in the uploaded metadata.
                form.RadioButtonBankTransfer.Checked = True
                form.ButtonCreateOrderFile.PerformClick()
                ' One string is queued for each input box the upload is expected to show, and the
                ' Ui timer hands them out in order.
                Answers.Enqueue("orders@partner.example")
                Answers.Enqueue("orders@partner.example")
                form.ButtonUploadOrderFile.PerformClick()
                ' A finished upload disposes the upload form and shows FormUvod again.
                Assert.True(form.IsDisposed)
                Assert.True(Global.SeltaLio.My.MyProject.Forms.FormUvod.Visible)
            End Sub)
        ' The list is read from the XML file in the store copy that SHAREPOINT_STORE points at.
        Dim items = ListItems("sites/INTERNAL", "objednavky")
        Assert.Equal(2, items.Count)
        Dim valid = items(0)
        ' The name joins partner, model, price code, warehouse, order type and pieces column B,
        ' followed by a ten-digit number, then "=" and the workbook name.
        Assert.Matches("^Obchod Praha@EAN@VOC@001@0@B@\d{10}=IMPORT_EAN-FAKTURACE\.xlsx$", valid("FileLeafRef"))
        Assert.True(IO.File.Exists(Path.Combine(StoreDir, "sites", "INTERNAL", "objednavky", valid("FileLeafRef"))))
        ' Each tuple names a field and the text the valid item must carry. Vytvoril names Dealer
        ' Brno, while odberatel names the chosen partner.
        For Each pair In {("odberatel", "Obchod Praha"), ("klic_odb", "1001"), ("kod_ceny", "VOC"), ("sklad", "001"), ("typ_obj", "0"), ("Aplikace", "OrderUpload"),
                          ("Dealer_ID", "77"), ("Vytvoril", "Dealer Brno"), ("email", "orders@partner.example"), ("ZpusobPlatby", "1 - převodem")}
            Assert.Equal(pair.Item2, valid(pair.Item1))
        Next
        ' The delivery date is expected to start with today, the date NewRoot puts in
        ' DatumExpedice.
        Assert.StartsWith(Now.ToString("yyyy-MM-dd"), valid("DeliveryDate"))
        ' The invalid-items file follows as the second item. It has the same name with "( ! ) " in
        ' front and "-FAKTURACE" removed, price code INVALID, and Zpracovano set to true, a field
        ' the valid item lacks.
        Assert.Equal("( ! ) " & valid("FileLeafRef").Replace("-FAKTURACE", ""), items(1)("FileLeafRef"))
        Assert.Equal("INVALID", items(1)("kod_ceny"))
        Assert.Equal("true", items(1)("Zpracovano"))
        Assert.False(valid.ContainsKey("Zpracovano"))
        ' The address typed in the input box ends up as the only line of HISTORY\email.ini.
        Assert.Equal("email:orders@partner.example", IO.File.ReadAllText(Path.Combine(Root, "HISTORY", "email.ini")).Trim())
    End Sub

    <Fact>
    Sub AmazonAddsTheBoxCountsIntoTheShipmentWorkbook()
        NewRoot()
        ' modelid:AMAZON is what brings up the Amazon panel asserted below.
        IO.File.WriteAllLines(Path.Combine(Root, "SeltaLio.ini"), {"odberatel:Obchod Praha,shop@partner.example,Heslo123", "klic_odb:1001", "kod_ceny:VOC", "cis_skladu:001", "typ_obj:0", "cena_xls:0", "", "modelid:AMAZON"})
        Dim orders = Path.Combine(Root, "ORDERS")
        Directory.CreateDirectory(orders)
        Using book As New XLWorkbook()
            Dim ws = book.AddWorksheet("vydejka")
            ws.Cell("A1").Value = "EAN" : ws.Cell("B1").Value = "POLOZKA" : ws.Cell("C1").Value = "DOKLAD" : ws.Cell("D1").Value = "KS" : ws.Cell("E1").Value = "KRABICE" : ws.Cell("F1").Value = "POZN"
            ' The first line has 4 pieces in box 1; the next has 2 pieces in box 3. SetValue
            ' writes each EAN as given.
            ws.Cell("A2").SetValue("8590000000010") : ws.Cell("B2").Value = "ABC-123-010" : ws.Cell("C2").Value = "VY-1" : ws.Cell("D2").Value = 4 : ws.Cell("E2").Value = 1 : ws.Cell("F2").Value = "-"
            ws.Cell("A3").SetValue("8590000000011") : ws.Cell("B3").Value = "ABC-123-011" : ws.Cell("C3").Value = "VY-1" : ws.Cell("D3").Value = 2 : ws.Cell("E3").Value = 3 : ws.Cell("F3").Value = "-"
            book.SaveAs(Path.Combine(orders, "vydejka.xlsx"))
        End Using
        Using book As New XLWorkbook()
            Dim ws = book.AddWorksheet("shipment")
            ws.Cell("B1").Value = "EAN" : ws.Cell("I1").Value = "Expected"
            ws.Cell("B2").SetValue("8590000000010") : ws.Cell("I2").Value = 4
            ' The shipment expects 4 of the first EAN and 5 of the second, and N3 already holds
            ' 10.
            ws.Cell("B3").SetValue("8590000000011") : ws.Cell("I3").Value = 5 : ws.Cell("N3").Value = 10
            book.SaveAs(Path.Combine(orders, "shipment.xlsx"))
        End Using
        Dialogs(Function(f) False)
        Run(Sub()
                Dim form = OpenUpload()
                Assert.True(form.PanelAmazon.Visible)
                OpenFile(form, "vydejka.xlsx")
                Assert.Equal(2, form.DGdokumenty.Rows.Count)
                ' vydejka.xlsx is deselected first, so shipment.xlsx is the only selected item
                ' when ButtonAmazon runs.
                form.Soubory.SelectedItems(0).Selected = False
                form.Soubory.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "shipment.xlsx").Selected = True
                Answers.Enqueue(DialogResult.No)
                form.ButtonAmazon.PerformClick()
                ' The first line delivers 4 against 4 expected and turns green. The second gets a
                ' note with the expected 5 for its EAN.
                Assert.Equal(Drawing.Color.LightGreen, form.DGdokumenty.Rows(0).DefaultCellStyle.BackColor)
                Assert.Equal("8590000000011 ks: 5", form.DGdokumenty.Rows(1).Cells(5).Value)
            End Sub)
        Dim boxes = Function() As String()
                        Using book As New XLWorkbook(Path.Combine(orders, "shipment.xlsx"))
                            Return {book.Worksheet(1).Cell("L2").GetString(), book.Worksheet(1).Cell("L3").GetString(), book.Worksheet(1).Cell("N3").GetString()}
                        End Using
                    End Function
        ' The values fit a box number that picks a column counting from L, with the count added to
        ' what the cell holds. The 4 pieces in box 1 land in L2, and the 2 pieces in box 3 are
        ' added to the 10 in N3, giving 12, while L3 stays empty.
        Assert.Equal({"4", "", "12"}, boxes())
        ' A box cell that holds text stops the next run, which then saves nothing.
        Using book As New XLWorkbook(Path.Combine(orders, "shipment.xlsx"))
            book.Worksheet(1).Cell("L2").Value = "x"
            book.Save()
        End Using
        ' Upload still returns the form from the first Run, since nothing reset the default
        ' instances in between.
        Run(Sub() Upload.ButtonAmazon.PerformClick())
        Assert.Equal({"x", "", "12"}, boxes())
        ' Only NewRoot clears Messages, so this counts one box from each run.
        Assert.Equal(2, Messages.Count)
    End Sub

    <Fact>
    Sub PartnerDetailGridExportAndClosingBackToFormUvod()
        NewRoot("SeltaLio.ini")
        SampleOrder()
        Dim detail As String = Nothing
        Dialogs(Function(f)
                    Dim z = TryCast(f, FormNovyZakaznik)
                    If z Is Nothing Then Return False
                    ' The values captured are the partner's data, the number of billing countries
                    ' offered, and whether the create button is visible.
                    detail = String.Join("|", z.TextBoxShopName.Text, z.TextBoxTown.Text, z.TextBoxVAT.Text, z.ComboBoxCountryBilling.Items.Count, z.ButtonVytvoritZakaznika.Visible)
                    z.Close()
                    Return True
                End Function)
        Run(Sub()
                Dim form = OpenUpload()
                form.ButtonDetail.PerformClick()
                OpenFile(form, "objednavka.xlsx")
                form.ButtonOtevritGridVExcelu.PerformClick()
                form.Close()
                Assert.True(Global.SeltaLio.My.MyProject.Forms.FormUvod.Visible)
            End Sub)
        ' The create button is hidden, so the partner form opens here only for viewing.
        Assert.Equal("Obchod Praha|Praha|CZ12345678|4|False", detail)
        ' Exporting the grid writes ORDER_TMP.xlsx in the root with a sheet named order: a first
        ' row of column letters, then the workbook's header and data.
        Using book As New XLWorkbook(Path.Combine(Root, "ORDER_TMP.xlsx"))
            Assert.Equal({"A", "EAN", "8590000000010"}, {book.Worksheet("order").Cell("A1").GetString(), book.Worksheet("order").Cell("A2").GetString(), book.Worksheet("order").Cell("A3").GetString()})
        End Using
        ' By the end, SeltaLio.ini holds the source folder as a slozka line, joined to the root
        ' with a backslash.
        Assert.Contains("slozka:" & Root & "\ORDERS", IO.File.ReadAllLines(Path.Combine(Root, "SeltaLio.ini")))
    End Sub
End Class
