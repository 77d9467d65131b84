' Drives an order-upload form through a fixed sequence. Loading prepares the working folders,
' reads the saved settings and asks the SharePoint contact list whether this customer is VIP or
' handles commission goods. The validate button then builds one or more XLSX files and an HTML
' report from the grid, and the upload button sends those same files. The two buttons share
' form-level state: output path, SharePoint file name, item counts, the invalid-items flag and the
' two send checkboxes. Upload therefore relies on a prior successful validation.
Imports System.ComponentModel
Imports System.IO
Imports Microsoft.SharePoint.Client
Imports System.Security

Partial Public Class FormOrderUpload
    Inherits System.Windows.Forms.Form

    Private Sub FormOrderUpload_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' Column clicks on the file list sort through this shared sorter.
            Me.Soubory.ListViewItemSorter = lvwColumnSorter

            If PrelozitDoCZ Then
                ToolStripStatusLabelCode.Text = JazykCZ.GetString("code") & ":"
                ToolStripStatusLabelPriceCode.Text = JazykCZ.GetString("price_code") & ":"
                ToolStripStatusLabelStock.Text = JazykCZ.GetString("stock") & ":"
                ToolStripStatusLabelOrderType.Text = JazykCZ.GetString("order_type") & ":"
                ToolStripStatusLabelOrderFile.Text = "Soubor objednávky:"
                ToolStripStatusLabelReloadFile.Text = "Znovu načíst soubor"

                Soubory.Columns(1).Text = "Vytvořeno"
                RadioButtonBankTransfer.Text = JazykCZ.GetString("bank_transfer")
                RadioButtonCashOnDelivery.Text = JazykCZ.GetString("cash_on_delivery")
                ButtonVybratSlozku.Text = "ZDROJOVÁ SLOŽKA:"
                ButtonZobrazitExcel.Text = "OTEVŘÍT VYBRANÝ SOUBOR"
                ButtonCreateOrderFile.Text = "1, VALIDACE"
                ButtonUploadOrderFile.Text = "2, ODESLAT DO DORBERIA"
                ButtonOpenHistoryFolder.Text = "OTEVŘÍT HISTORII"
                TabControl1.TabPages(0).Text = "1) Výběr souboru objednávky"
                TabControl1.TabPages(1).Text = "2) Nahrát objednávku do DORBERIA"
                LabelDefineCol.Text = "Definice sloupců:"
                LabelOrderInfo.Text = "Poznámka:"
                CheckBoxPrvniRadekZahlavi.Text = "První řádek obsahuje záhlaví"
                CheckBoxCena.Text = "Použít ceny ze souboru"
                CheckBoxCheckAvailability.Text = "Kontrola dostupnosti"
                LabelKomise.Text = JazykCZ.GetString("promo_comission")

            End If

            ' Hidden by default, so customers without commission goods, and the demo build, never
            ' see the label; its visibility later steers which files are built and sent.
            LabelKomise.Visible = False

            If Not System.IO.Directory.Exists(KorenovaSlozka & "\ORDERS") Then
                System.IO.Directory.CreateDirectory(KorenovaSlozka & "\ORDERS")
            End If

            If Not System.IO.Directory.Exists(KorenovaSlozka & "\HISTORY") Then
                System.IO.Directory.CreateDirectory(KorenovaSlozka & "\HISTORY")
            End If

            ' The dealer dialog runs only when Dealer.ini is present and this is not the demo
            ' build.
            If System.IO.File.Exists(KorenovaSlozka & "\Dealer.ini") And Not DEMOVERZE Then
                bolDealerVerze = True
                If Not System.IO.Directory.Exists(KorenovaSlozka & "\INI") Then
                    System.IO.Directory.CreateDirectory(KorenovaSlozka & "\INI")
                End If
                FormDealer.ShowDialog()
                ' When the dealer dialog leaves the tag set to this value, the form is disposed
                ' and loading stops, so the settings and the SharePoint lookup never run.
                If Me.Tag = "UKONCIT" Then
                    Me.Dispose()
                    Exit Sub
                End If
            End If

            ' Loaded after the dealer dialog, so anything that dialog sets is already in place.
            subNacistINI()

            If Not DEMOVERZE Then
                Dim ListCamlQuery As New CamlQuery

                '*** SharePoint connection
                Dim strUserName As String = My.Settings.JmenoFLOAT
                Dim strPassword As String = My.Settings.HesloFLOAT
                Dim secureStr As New SecureString
                For Each c As Char In strPassword
                    secureStr.AppendChar(c)
                Next
                ' This sets the protocol process-wide, before the first SharePoint request is
                ' made.
                System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12

                Dim spocontext As New ClientContext("https://tenant.example/sites/FLOAT")
                spocontext.Credentials = New SharePointOnlineCredentials(strUserName, secureStr)

                Dim SPOWEB As Web = spocontext.Web
                spocontext.Load(SPOWEB)
                spocontext.ExecuteQuery()

                Dim spolistKONTAKTY As List = SPOWEB.Lists.GetByTitle("KONTAKTY")

                ' The customer key label must parse as an integer; otherwise CInt throws and the
                ' Catch shows the error instead of running the query.
                ListCamlQuery.ViewXml = "<View><Query><Where><Eq><FieldRef Name='KLIC_ODB' /><Value Type='Number'>" & CInt(LabelKlicOdb.Text) & "</Value></Eq></Where></Query></View>"
                PolozkySeznamu = spolistKONTAKTY.GetItems(ListCamlQuery)
                spocontext.Load(PolozkySeznamu)
                spocontext.ExecuteQuery()

                ' Only the first matching contact is read; an empty result makes this index throw,
                ' and the Catch reports it.
                LabelVIP.Visible = PolozkySeznamu(0)("VIP")
                LabelKomise.Visible = PolozkySeznamu(0)("SP_KOMISE")

                If bolDealerVerze Then
                    ' In the dealer build, the stock or order-type choice is offered before the
                    ' file list is shown.
                    subVyberSkladNeboTypObjednavky(Nothing, "ORDER", Me.Name)
                End If

            End If

            ' Lists the folder whose path is kept in the list view's Tag.
            subZobrazitObsahSlozky(Soubory.Tag)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Form_Load")
        End Try


    End Sub

    Private Sub FormOrderUpload_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

        ' Settings are written only when the validate button is tagged as an order; the start form
        ' is shown again after disposal.
        If ButtonCreateOrderFile.Tag = "order" Then subUlozitINI()
        Me.Dispose()
        FormUvod.Show()

    End Sub
    Private Sub ButtonCreateOrderFile_Click(sender As Object, e As EventArgs) Handles ButtonCreateOrderFile.Click

        Try

            ' With an empty grid there is nothing to validate, so the click does nothing.
            If DGdokumenty.Rows.Count = 0 Then Exit Sub

            ' subInfo takes a total and a current step; this handler reports steps 1 to 6 of 6.
            subInfo(6, 1, "saving INI")

            'Ulozit INI
            If ButtonCreateOrderFile.Tag = "order" Then subUlozitINI()

            'Zdroj ceny
            If CheckBoxCena.Checked Then
                ' The price-source letter becomes one "@"-separated field of the SharePoint file
                ' name built below.
                strZdrojCeny = "X"
            Else
                strZdrojCeny = "B"
            End If

            If RadioButtonEAN.Checked = True Then
                strTypCisla = "EAN"
                strVystupniSoubor = Application.StartupPath & "\IMPORT_EAN"
                ' The name joins customer, number type, price code, stock, order type, price
                ' source and a ten-digit day-month-year-hour-minute stamp with "@". For example,
                ' customer ABC, code P1, stock S1, type 0 and source X give
                ' "ABC@EAN@P1@S1@0@X@<stamp>=IMPORT_EAN.xlsx".
                strJmenoSharepointSouboru = LabelOdberatel.Text & "@" & "EAN" & "@" & LabelKodCeny.Text & "@" & DropDownButtonSklad.Text & "@" & DropDownButtonTypObjednavky.Text & "@" & strZdrojCeny & "@" & Date.Now.ToString("ddMMyyHHmm") & "=IMPORT_EAN.xlsx"
            Else
                strVystupniSoubor = Application.StartupPath & "\IMPORT_CISLO_MAT"
                strTypCisla = "ITEM"
                strJmenoSharepointSouboru = LabelOdberatel.Text & "@" & "ITEM" & "@" & LabelKodCeny.Text & "@" & DropDownButtonSklad.Text & "@" & DropDownButtonTypObjednavky.Text & "@" & strZdrojCeny & "@" & Date.Now.ToString("ddMMyyHHmm") & "=IMPORT_CISLO_MAT.xlsx"
            End If

            subInfo(6, 2, "removing zero rows")

            ' Zero-quantity rows are dropped only in order mode, before the availability check
            ' sees the grid.
            If ButtonCreateOrderFile.Tag = "order" Then subNacistJenNenuloveRadkyDoListView()

            subInfo(6, 3, "connecting to DORBERIA")

            SharePointURL = "https://tenant.example/sites/INTERNAL"

            subPripojitSharepoint()

            subInfo(6, 4, If(PrelozitDoCZ, "kontrola dostupnosti", "checking availability"))

            ' A failed check stops here; the Finally block still clears the status bar.
            If fceKontrola(strTypCisla) = False Then Exit Sub

            subInfo(6, 5, If(PrelozitDoCZ, "konverze souboru objednávky", "converting ORDER file"))

            ' With Option Strict off, the order-type text is compared as a number. Type 0, or a
            ' commission customer who ticked the split box, goes the split route; any other type
            ' yields a single PREORDER file.
            If DropDownButtonTypObjednavky.Text = 0 Or (LabelKomise.Visible And CheckBoxRozkladKomiseFakturace.Checked = True) Then  'objednavka nebo PREORDER rozklad Komise a Fakturace
                If LabelKomise.Visible Then 'Komisni obchody
                    If intPocetFAKTURACE > 0 Then
                        ' Each file is written only when its count is positive, so the upload
                        ' handler checks the same counts before sending.
                        subVytvoritXLSX(strVystupniSoubor & "-FAKTURACE.xlsx", strTypCisla, "VALIDnekomise")
                    End If
                    If intPocetKOMISE > 0 Then
                        subVytvoritXLSX(strVystupniSoubor & "-KOMISE.xlsx", strTypCisla, "VALIDkomise")
                    End If
                    If intPocetKOMISE > 0 Then
                        ' Each Yes ticks the matching send checkbox that the upload handler reads;
                        ' No leaves the checkbox as it already was.
                        If MsgBox("Odeslat " & intPocetKOMISE & " komisních položek?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Komisní položky") = MsgBoxResult.Yes Then CheckBoxOdeslatKomisi.Checked = True
                    End If
                    If intPocetFAKTURACE > 0 Then
                        If MsgBox("Odeslat " & intPocetFAKTURACE & " fakturačních položek?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Fakturační položky") = MsgBoxResult.Yes Then CheckBoxOdeslatFakturaci.Checked = True
                    End If
                Else
                    'Fakturace
                    subVytvoritXLSX(strVystupniSoubor & "-FAKTURACE.xlsx", strTypCisla, "VALID")
                End If
            Else    'preorder
                subVytvoritXLSX(strVystupniSoubor & "-PREORDER.xlsx", strTypCisla, "VALID")
            End If

            'invalid items
            If bolExistujiNeplatnePolozky Then
                ' Invalid items get their own file, which the upload handler sends with a "( ! ) "
                ' prefix.
                subVytvoritXLSX(strVystupniSoubor & "_InvalidItems.xlsx", strTypCisla, "INVALID")
            End If

            subInfo(6, 6, If(PrelozitDoCZ, "kontrola dostupnosti dokončena", "availability checking finished"))

            ' Every "xlsx" in the joined text becomes "html". For example, source file
            ' "orders.xlsx" yields a report named "<timestamp>@<customer>@orders.html" in HISTORY.
            strVystupniSouborHTML = KorenovaSlozka & "\HISTORY\" & Replace(Date.Now.ToString("yyyy-MM-dd_HH-mm@") & LabelOdberatel.Text & "@" & ToolStripStatusLabelExcelObjednavka.Text, "xlsx", "html")
            subGenerateHTML(strVystupniSouborHTML)

            ' Validation can run once per loaded file; reloading or reopening the file is the way
            ' back.
            ButtonCreateOrderFile.Enabled = False

            If DEMOVERZE Then
                ' The demo build stops before upload is enabled, so it only produces local files
                ' and the report.
                Exit Sub
            End If

            ButtonUploadOrderFile.Enabled = True

            ' Upload stays enabled, so after picking a payment method the user can press it
            ' directly.
            If RadioButtonCashOnDelivery.Checked = False And RadioButtonBankTransfer.Checked = False Then
                MsgBox(If(PrelozitDoCZ, "Vyberte platební metodu", "Please, select payment method"), MsgBoxStyle.Information, "SELTALIO")
                Exit Sub
            End If

            If bolExistujiNeplatnePolozky = False Then
                ' The automatic upload prompt appears only when every item passed the check.
                If MsgBox(If(PrelozitDoCZ, "Všechny položky jsou dostupné.", "All items are available.") & vbCrLf &
                            If(PrelozitDoCZ, "Platební metoda: ", "Payment method: ") & If(RadioButtonBankTransfer.Checked, RadioButtonBankTransfer.Text, RadioButtonCashOnDelivery.Text) & vbCrLf & vbCrLf &
                            If(PrelozitDoCZ, "Odeslat objednávku", "Upload ORDER") & vbCrLf &
                            ToolStripStatusLabelExcelObjednavka.ToolTipText & vbCrLf &
                            If(PrelozitDoCZ, "do DORBERIA ?", "to DORBERIA ?"), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "SELTALIO") = MsgBoxResult.Yes Then
                    ' PerformClick runs the upload handler synchronously, inside this Try.
                    ButtonUploadOrderFile.PerformClick()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ButtonCreateOrderFile_Click")
        Finally
            subInfo(0, 0, "")
        End Try

    End Sub

    Private Sub ButtonUploadOrderFile_Click(sender As Object, e As EventArgs) Handles ButtonUploadOrderFile.Click

        Try

            ' The same payment check runs here because this button can be clicked on its own after
            ' validation.
            If RadioButtonCashOnDelivery.Checked = False And RadioButtonBankTransfer.Checked = False Then
                MsgBox(If(PrelozitDoCZ, "Vyberte platební metodu", "Please, select payment method"), MsgBoxStyle.Information, "SELTALIO")
                Exit Sub
            End If

            subInfo(5, 5, If(PrelozitDoCZ, "odesílání objednávky do DORBERIA", "uploading ORDER to DORBERIA"))

            ' These text values are passed as the payment type with each uploaded file.
            Dim strTypPlatby As String = If(RadioButtonCashOnDelivery.Checked = True, "5 - dobírkou", "1 - převodem")

            ' Repeats the branch used in validation so that exactly the files built there are
            ' sent; a change to either condition must be mirrored in the other.
            If DropDownButtonTypObjednavky.Text = 0 Or (LabelKomise.Visible And CheckBoxRozkladKomiseFakturace.Checked = True) Then  'objednavka nebo PREORDER rozklad Komise a Fakturace
                If LabelKomise.Visible Then
                    ' With neither file chosen nothing is sent, and the order stays here.
                    If Not CheckBoxOdeslatKomisi.Checked And Not CheckBoxOdeslatFakturaci.Checked Then Exit Sub
                    'Odeslat Komisní objednávku
                    If CheckBoxOdeslatKomisi.Checked Then
                        If intPocetKOMISE > 0 Then
                            ' Replacing ".xlsx" inserts the same suffix as the local file. For
                            ' example, "...=IMPORT_EAN.xlsx" becomes "...=IMPORT_EAN-KOMISE.xlsx".
                            subUploadSoubor("/objednavky", strVystupniSoubor & "-KOMISE.xlsx", strJmenoSharepointSouboru.Replace(".xlsx", "-KOMISE.xlsx"), LabelOdberatel.Text, CInt(LabelKlicOdb.Text), LabelKodCeny.Text, DropDownButtonSklad.Text, DropDownButtonTypObjednavky.Text, strTypPlatby)
                        End If
                    End If

                    If CheckBoxOdeslatFakturaci.Checked Then
                        If intPocetFAKTURACE > 0 Then
                            subUploadSoubor("/objednavky", strVystupniSoubor & "-FAKTURACE.xlsx", strJmenoSharepointSouboru.Replace(".xlsx", "-FAKTURACE.xlsx"), LabelOdberatel.Text, CInt(LabelKlicOdb.Text), LabelKodCeny.Text, DropDownButtonSklad.Text, DropDownButtonTypObjednavky.Text, strTypPlatby)
                        End If
                    End If
                Else
                    'Uploadovat objednavku FAKTURACE nekomisni produkty
                    subUploadSoubor("/objednavky", strVystupniSoubor & "-FAKTURACE.xlsx", strJmenoSharepointSouboru.Replace(".xlsx", "-FAKTURACE.xlsx"), LabelOdberatel.Text, CInt(LabelKlicOdb.Text), LabelKodCeny.Text, DropDownButtonSklad.Text, DropDownButtonTypObjednavky.Text, strTypPlatby)
                End If
            Else
                'Uploadovat objednavku PREORDER
                subUploadSoubor("/objednavky", strVystupniSoubor & "-PREORDER.xlsx", strJmenoSharepointSouboru.Replace(".xlsx", "-PREORDER.xlsx"), LabelOdberatel.Text, CInt(LabelKlicOdb.Text), LabelKodCeny.Text, DropDownButtonSklad.Text, DropDownButtonTypObjednavky.Text, strTypPlatby)
            End If

            If bolExistujiNeplatnePolozky Then
                ' Sent with price code "INVALID" and the unsuffixed SharePoint name, prefixed so
                ' it stands apart from the order files.
                subUploadSoubor("/objednavky", strVystupniSoubor & "_InvalidItems.xlsx", "( ! ) " & strJmenoSharepointSouboru, LabelOdberatel.Text, CInt(LabelKlicOdb.Text), "INVALID", DropDownButtonSklad.Text, DropDownButtonTypObjednavky.Text, strTypPlatby)
            End If


            MsgBox(If(PrelozitDoCZ, "Objednávka", "ORDER") & vbCrLf &
                    ToolStripStatusLabelExcelObjednavka.ToolTipText & vbCrLf &
                    If(PrelozitDoCZ, "byla úspěšně odeslána do DORBERIA.", "was succesfully loaded to DORBERIA."), MsgBoxStyle.Information, "SELTALIO")

            ' After a successful upload the form closes. The dealer build returns to the start
            ' form, while any other build ends the whole application.
            Me.Dispose()
            If bolDealerVerze Then
                FormUvod.Show()
            Else
                End
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ButtonCreateOrderFile_Click")
        Finally
            subInfo(0, 0, "")
            ' The progress bar is reset on every exit path, including failures.
            ProgressBar.Value = 0
        End Try

    End Sub


    Private Sub ButtonVybratSlozku_Click(sender As Object, e As EventArgs) Handles ButtonVybratSlozku.Click

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            subZobrazitObsahSlozky(FolderBrowserDialog1.SelectedPath)
            ' The newly chosen folder is saved at once, so the next start lists the same folder.
            subUlozitINI()
        End If

    End Sub
    Private Sub ButtonZobrazitExcel_Click(sender As Object, e As EventArgs) Handles ButtonZobrazitExcel.Click

        If Soubory.SelectedItems.Count = 0 Then
            MsgBox(If(PrelozitDoCZ, "Není vybrána žádná objednávka", "No order selected"), MsgBoxStyle.Information, "SELTALIO")
            Exit Sub
        End If

        ' The split checkbox is offered only to customers that the SharePoint lookup marked as
        ' commission.
        CheckBoxRozkladKomiseFakturace.Visible = LabelKomise.Visible

        ' Loads the selected workbook into the grid and then switches to the upload tab.
        Call subNacistExcelDoListView()

        TabControl1.SelectTab(1)

    End Sub
    Private Sub ButtonOpenHistoryFolder_Click(sender As Object, e As EventArgs) Handles ButtonOpenHistoryFolder.Click
        ' Opens the HISTORY folder, where the HTML reports are written, in the shell's default
        ' handler.
        Process.Start("file:///" & KorenovaSlozka & "/HISTORY/")
    End Sub
    ''' <summary>
    ''' Any of the three column-mapping boxes losing focus saves the settings, so mappings persist
    ''' without an explicit save.
    ''' </summary>
    Private Sub ComboBoxEAN_LostFocus(sender As Object, e As EventArgs) Handles ComboBoxPRICE.LostFocus, ComboBoxPIECES.LostFocus, ComboBoxEAN.LostFocus
        subUlozitINI()
    End Sub
    Private Sub RadioButtonEAN_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonEAN.CheckedChanged
        If RadioButtonEAN.Checked = True Then
            LabelEAN.Text = "EAN ->"
        End If
    End Sub
    Private Sub RadioButtonITEM_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonITEM.CheckedChanged
        If RadioButtonITEM.Checked = True Then
            LabelEAN.Text = "ITEM ->"
        End If
    End Sub

    Private Sub DropDownButtonSklad_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles DropDownButtonSklad.DropDownItemClicked
        DropDownButtonSklad.Text = e.ClickedItem.ToString
    End Sub
    Private Sub DropDownButtonOrderStatus_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles DropDownButtonTypObjednavky.DropDownItemClicked
        DropDownButtonTypObjednavky.Text = e.ClickedItem.ToString
    End Sub
    ''' <summary>
    ''' Also wired to the availability checkbox, but only the price checkbox decides whether the
    ''' price column mapping is shown.
    ''' </summary>
    Private Sub CheckBoxCena_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxCena.CheckedChanged, CheckBoxCheckAvailability.CheckedChanged
        If CheckBoxCena.Checked Then
            LabelPRICE.Visible = True
            ComboBoxPRICE.Visible = True
        Else
            LabelPRICE.Visible = False
            ComboBoxPRICE.Visible = False
        End If
    End Sub
    Private Sub Soubory_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles Soubory.ItemSelectionChanged

        Dim itm As ListViewItem = e.Item
        Dim strName As String = itm.Name
        ' Adds a trailing backslash so that joining folder and file gives a full path. For
        ' example, "C:\Orders" and "a.xlsx" give "C:\Orders\a.xlsx".
        strName = IIf(strName.EndsWith("\"), strName, strName & "\")

        If itm.Selected Then
            ' The tooltip keeps the full path used for opening the file and for the prompts; the
            ' label text shows only the file name.
            ToolStripStatusLabelExcelObjednavka.ToolTipText = strName & itm.Text
            ToolStripStatusLabelExcelObjednavka.Text = Trim(itm.Text)
        End If

    End Sub
    Private Sub Soubory_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles Soubory.ColumnClick
        Try

            ' A second click on the same column flips the direction; a new column always starts
            ' ascending.
            If (e.Column = lvwColumnSorter.SortColumn) Then
                ' Reverse the current sort direction for this column.
                If (lvwColumnSorter.Order = SortOrder.Ascending) Then
                    lvwColumnSorter.Order = SortOrder.Descending
                Else
                    lvwColumnSorter.Order = SortOrder.Ascending
                End If
            Else
                ' Set the column number that is to be sorted; default to ascending.
                lvwColumnSorter.SortColumn = e.Column
                lvwColumnSorter.Order = SortOrder.Ascending
            End If

            ' Perform the sort with these new sort options.
            Soubory.Sort()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "Soubory_ColumnClick")
        End Try
    End Sub

    Private Sub ToolStripStatusLabelExcelObjednavka_Click(sender As Object, e As EventArgs) Handles ToolStripStatusLabelExcelObjednavka.Click
        Try
            ' Opens the selected source workbook in whatever application is associated with its
            ' type.
            Process.Start("file:///" & ToolStripStatusLabelExcelObjednavka.ToolTipText)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "Cannot edit source file" & vbCrLf & ToolStripStatusLabelExcelObjednavka.ToolTipText)
        End Try
    End Sub

    Private Sub ToolStripStatusLabelObnovit_Click(sender As Object, e As EventArgs) Handles ToolStripStatusLabelReloadFile.Click
        Try
            ' Re-reads the same workbook into the grid, for example after it was edited
            ' externally.
            Call subNacistExcelDoListView()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "Cannot edit source file" & vbCrLf & ToolStripStatusLabelExcelObjednavka.ToolTipText)
        End Try
    End Sub

End Class
