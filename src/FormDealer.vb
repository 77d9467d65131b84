' Lets the user pick one of a dealer's partners and, for order upload, choose, create, edit or
' delete that partner's INI order template. On load it reads Dealer.ini, connects to SharePoint
' and fills the partner grid from a contacts list. It then colours and counts each partner's
' unpaid invoices from a second list. Selections and buttons write shared variables such as
' strDealerJmeno, strDealerKlicPartnera, strDealerKodCeny, strJazykovaVerze and strDealerINI.
' Whether strDealerINI is set and a row is selected at closing decides if the calling forms go on
' or are disposed. Me.Tag carries a flag between the list loaders and SelectionChanged, and most
' handlers branch on strVybranaAplikace.
Imports System
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Security
Imports Microsoft.SharePoint.Client
Public Class FormDealer
    ''' <summary>
    ''' Unpaid-invoice counter, reset to 0 for each grid row and written into column 5 of that row.
    ''' </summary>
    Dim intPocetNezaplacenychFaktur As Integer
    ''' <summary>
    ''' Result of the latest CAML query; each query in this form overwrites it before reading it.
    ''' </summary>
    Dim PolozkySeznamu As ListItemCollection
    ''' <summary>
    ''' One query object is reused by every lookup here; its ViewXml is replaced before each
    ''' GetItems call.
    ''' </summary>
    Dim CQdotaz As New CamlQuery

    Private Sub FormDealer_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Captions are swapped to Czech resource strings only when PrelozitDoCZ is set; otherwise
        ' the designer texts stay.
        If PrelozitDoCZ = True Then
            Me.Text = JazykCZ.GetString("FormDealer")
            LabelDName.Text = JazykCZ.GetString("LabelDName")
            LabelSilAccount.Text = JazykCZ.GetString("LabelSilAccount")
            LabelPartners.Text = JazykCZ.GetString("LabelPartners")
            GroupBox_INI.Text = JazykCZ.GetString("GroupBox_INI")
            LabelName.Text = JazykCZ.GetString("LabelName")
            LabelStock.Text = JazykCZ.GetString("LabelStock")
            LabelPriceCode.Text = JazykCZ.GetString("LabelPriceCode")
            INI_cena_xls.Text = JazykCZ.GetString("INI_cena_xls")
            LabelOrderType.Text = JazykCZ.GetString("LabelOrderType")
            ButtonNovy.Text = JazykCZ.GetString("new")
            ButtonEdit.Text = JazykCZ.GetString("edit")
            ButtonVybrat.Text = JazykCZ.GetString("load")
            ButtonDelete.Text = JazykCZ.GetString("del")
            ButtonUlozitTemplate.Text = JazykCZ.GetString("save_template")
        End If
        ' Clears any drop-down items left from an earlier load, so subNacistDealerINI rebuilds the
        ' list from Dealer.ini alone.
        DropDownButtonDealerID.DropDownItems.Clear()
        DropDownButtonDealerID.Text = ""
        ' In the generator modes the new/delete buttons and the selected-partner box are hidden,
        ' and the edit button is widened and placed 6 pixels right of ButtonNovy's bounds.
        ' DoEvents lets the new layout paint before the blocking SharePoint calls below.
        If strVybranaAplikace = "OrderGenerator" Or strVybranaAplikace = "OfferGenerator" Then
            ButtonDelete.Visible = False
            ButtonNovy.Visible = False
            GroupBoxVybranyPartner.Visible = False
            ButtonNovy.Width = ButtonVybrat.Width + 100
            If PrelozitDoCZ = True Then ButtonNovy.Text = "PŘIDAT NOVÉHO PARTNERA" Else ButtonNovy.Text = "ADD NEW PARTNER"
            ButtonEdit.Left = ButtonNovy.Left + ButtonNovy.Width + 6
            ButtonEdit.Width = ButtonVybrat.Width + 100
            If PrelozitDoCZ = True Then ButtonEdit.Text = "SPRÁVA PARTNERŮ" Else ButtonEdit.Text = "PARTNER MANAGEMENT"
            Application.DoEvents()
        End If

        ' Must run first: it sets strDealerID, strDealerKlic and strDealerPrvniRadek, which the
        ' lines below and the template writers use.
        subNacistDealerINI()

        SharePointURL = "https://company.sharepoint.example/sites/INTERNAL"
        subPripojitSharepoint()

        ' A comma means several dealer IDs; then nothing is loaded until one is picked in the
        ' drop-down, which calls the same loader.
        If Not strDealerID.Contains(",") Then subZjistitObsahSeznamuPodleDealerID_FLOAT_KONTAKTY(strDealerID)
    End Sub

    Private Sub FormDealer_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' Closing without a loaded selection ends the generator, offer and upload forms and
        ' returns to FormUvod.
        If strDealerINI Is Nothing Or DG_ZAKAZNICI_KOMPLET_AKTIVNI.SelectedRows.Count = 0 Then
            ' The message is shown only in the no-selection case.
            MsgBox((If(PrelozitDoCZ = True, "Není vybrán žádný partner", "No partner selected.") & vbCrLf & If(PrelozitDoCZ = True, "Nelze pokračovat.", "Cannot continue.")), vbInformation + vbOKOnly, "SELTALIO")
            FormOrderGenerator.Tag = "UKONCIT"
            FormOrderGenerator.Dispose()
            FormOrderUpload.Tag = "UKONCIT"
            FormOrderUpload.Dispose()
            FormOfferGenerator.Tag = "UKONCIT"
            FormOfferGenerator.Dispose()
            FormUvod.Show()
        End If
        ' Dispose runs on every close, so each showing of this dialog gets a fresh form instance.
        Me.Dispose()
    End Sub

    Private Sub ButtonVybrat_Click(sender As Object, e As EventArgs) Handles ButtonVybrat.Click
        Try
            ' The ':' joins the message and Exit Sub on one line, so without a selected row
            ' nothing below runs.
            If DG_ZAKAZNICI_KOMPLET_AKTIVNI.SelectedRows.Count = 0 Then MsgBox(If(PrelozitDoCZ = True, "Není vybrán žádný partner", "No partner selected"), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information") : Exit Sub

            'when new template from dealer
            If strVybranaAplikace = "OrderUpload" And ComboBoxSablony.Text = "" Then
                Dim DefTemplateName As String
                If MsgBox(If(PrelozitDoCZ = True, "Není vybrána šablona pro objednávku.", "No order-template selected.") & vbCrLf &
                          If(PrelozitDoCZ = True, "Pokračovat s výchozí šablonou?", "Continue with default template?"), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Information") = MsgBoxResult.No Then Exit Sub
                DefTemplateName = strDealerKlicPartnera & "@" & strDealerJmeno & "@" & "DEFAULT.ini"
                ComboBoxSablony.Text = DefTemplateName
                ' Append is False, so an existing DEFAULT template for this partner is
                ' overwritten. The line order (header, key, price code, warehouse, order type, xls
                ' flag) is the order that subNacistTemplateINI reads back.
                Using outputFile As New StreamWriter(KorenovaSlozka & "\INI\" & DefTemplateName, False)
                    outputFile.WriteLine(strDealerPrvniRadek)
                    outputFile.WriteLine("klic_odb:" & strDealerKlicPartnera)
                    ' Column 4 of the grid holds the partner's price code (KOD_CENY), as filled by
                    ' the list loaders.
                    outputFile.WriteLine("kod_ceny:" & DG_ZAKAZNICI_KOMPLET_AKTIVNI.SelectedRows(0).Cells(4).Value)
                    outputFile.WriteLine("cis_skladu:" & "001")
                    outputFile.WriteLine("typ_obj:" & "0")
                    outputFile.WriteLine("cena_xls:" & "0")
                End Using
            End If

            ' Column 6 holds the commission flag (SP_KOMISE or KOMISE); it shows or hides the
            ' commission label on the order generator.
            If strVybranaAplikace = "OrderGenerator" Then FormOrderGenerator.LabelKomise.Visible = DG_ZAKAZNICI_KOMPLET_AKTIVNI.SelectedRows(0).Cells(6).Value

            With FormUvod.LabelVerze
                ' The dealer price code picks the language version, e.g. "NVC" gives "DE" and the
                ' version label shows its Tag followed by " - DE". An unknown code falls back to
                ' "EN" and leaves the label text unchanged.
                Select Case strDealerKodCeny
                    Case "VOC"
                        strJazykovaVerze = "CZ"
                        .Text = .Tag + " - " + strJazykovaVerze
                    Case "NVC"
                        strJazykovaVerze = "DE"
                        .Text = .Tag + " - " + strJazykovaVerze
                    Case "EVC"
                        strJazykovaVerze = "EN"
                        .Text = .Tag + " - " + strJazykovaVerze
                    Case "PVC"
                        strJazykovaVerze = "PL"
                        .Text = .Tag + " - " + strJazykovaVerze
                    Case "SVC"
                        strJazykovaVerze = "SK"
                        .Text = .Tag + " - " + strJazykovaVerze
                    Case Else
                        strJazykovaVerze = "EN"
                End Select
            End With

            ' Setting strDealerINI here is what makes FormDealer_Closing treat the close as a
            ' confirmed choice. In generator modes it is built from whatever ComboBoxSablony
            ' holds.
            strDealerINI = KorenovaSlozka & "\INI\" & ComboBoxSablony.Text
            ' The availability check box on the upload form is shown only for dealer key "9999".
            If strDealerKlic = "9999" Then FormOrderUpload.CheckBoxCheckAvailability.Visible = True
            ' Close ends the dialog; Closing finds the partner selected and strDealerINI set, so it
            ' only releases the form.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "ButtonVybrat_Click")
        End Try
    End Sub

    Private Sub ButtonNovy_Click(sender As Object, e As EventArgs) Handles ButtonNovy.Click
        Try
            Select Case strVybranaAplikace
                Case "OrderGenerator"
                    ' "?" is the drop-down text left by subNacistDealerINI when Dealer.ini lists
                    ' several IDs; a concrete ID must be chosen first.
                    If DropDownButtonDealerID.Text = "?" Then MsgBox(If(PrelozitDoCZ = True, "Vyberte Dealer ID", "Please, select Dealer ID"), vbInformation + vbOKOnly, "SELTALIO") : Exit Sub

                    strDealerID = DropDownButtonDealerID.Text

                    ' FormDotaz returns through strVysledekDialogu: "ZPET" cancels, otherwise the
                    ' value is expected as "email:" followed by the address.
                    FormDotaz.ShowDialog()
                    If strVysledekDialogu = "ZPET" Then Exit Sub

                    Dim seznam As List = SharepointContext.Web.Lists.GetByTitle("ZAKAZNICI_KOMPLET_BYZNYS_DODACI_ADRESA")
                    Dim HodnotaDotazu As String = strVysledekDialogu.Replace("email:", "")
                    ' Exact match on E_MAIL in the delivery-address list; SecurityElement.Escape
                    ' keeps characters such as & or < from breaking the CAML XML. Only the item
                    ' count is used.
                    CQdotaz.ViewXml = "<View><Query><Where><Eq><FieldRef Name='E_MAIL' /><Value Type='Text'>" + SecurityElement.Escape(HodnotaDotazu) + "</Value></Eq></Where><OrderBy><FieldRef Name='SELECT_FIRST_DA' Ascending='False' /></OrderBy></Query></View>"
                    PolozkySeznamu = seznam.GetItems(CQdotaz)
                    SharepointContext.Load(PolozkySeznamu)
                    SharepointContext.ExecuteQuery()

                    ' Any existing item with that e-mail stops creation, so a partner is never
                    ' offered for creation twice under the same address.
                    If PolozkySeznamu.Count > 0 Then MsgBox((If(PrelozitDoCZ = True, "Partner s emailem: ", "Partner with email address: ") & vbCrLf & HodnotaDotazu & vbCrLf & If(PrelozitDoCZ = True, "již existuje.", "already exists.")), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "SELTALIO") : Exit Sub
                    FormNovyZakaznik.TextBoxEmail.Text = HodnotaDotazu
                    FormNovyZakaznik.Text = "Create new Partner"
                    ' Tag "novy_zakaznik" and the button Tag "CREATE PARTNER" put FormNovyZakaznik
                    ' into create mode; subZobrazitDetailyPartnera sets "MODIFY PARTNER" instead.
                    FormNovyZakaznik.Tag = "novy_zakaznik"
                    FormNovyZakaznik.ButtonVytvoritZakaznika.Text = If(PrelozitDoCZ = True, "VYTVOŘIT", "CREATE PARTNER")
                    FormNovyZakaznik.ButtonVytvoritZakaznika.Tag = "CREATE PARTNER"
                    FormNovyZakaznik.ButtonVytvoritZakaznika.Visible = True
                    FormNovyZakaznik.ButtonDelete.Visible = False
                    FormNovyZakaznik.ShowDialog()
                Case "OrderUpload"
                    ' For upload, "new" only opens an empty template editor prefilled with the
                    ' dealer price code; nothing is written until ButtonUlozitTemplate is pressed.
                    GroupBox_INI.Visible = True
                    TextBoxTemplateName.Text = ""
                    INI_cis_skladu.Text = ""
                    INI_typ_obj.Text = "0"
                    INI_cena_xls.Checked = False
                    INI_kod_ceny.Text = strDealerKodCeny
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "ButtonNovy_Click")
        End Try
    End Sub

    Private Sub ButtonEdit_Click(sender As Object, e As EventArgs) Handles ButtonEdit.Click
        Try
            Select Case strVybranaAplikace
                Case "OrderGenerator", "OfferGenerator"
                    If DropDownButtonDealerID.Text = "?" Then MsgBox(If(PrelozitDoCZ = True, "Vyberte Dealer ID", "Please, select Dealer ID"), vbInformation + vbOKOnly, "SELTALIO") : Exit Sub

                    strDealerID = DropDownButtonDealerID.Text
                    ' Opens the partner management app in the default browser, passing the chosen
                    ' dealer ID as the DID query parameter.
                    Dim Adresa_list As String = "https://apps.powerapps.com/play/<app-id>?tenantId=<tenant-id>&DID=" & strDealerID
                    Process.Start(Adresa_list)
                Case "OrderUpload"
                    GroupBox_INI.Visible = True
                    INI_kod_ceny.Text = strDealerKodCeny
                    ' Fills the editor from the selected template file; subNacistTemplateINI also
                    ' takes the template name from the combo text.
                    subNacistTemplateINI(KorenovaSlozka & "\INI\" & ComboBoxSablony.Text)
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "ButtonEdit_Click")
        End Try
    End Sub

    Private Sub ButtonDelete_Click(sender As Object, e As EventArgs) Handles ButtonDelete.Click
        Try
            ' Asks before deleting. A file that no longer exists is skipped silently, and the list
            ' is rebuilt either way.
            If MsgBox(If(PrelozitDoCZ = True, "Smazat šablonu", "Delete template") & vbCrLf & ComboBoxSablony.Text, vbQuestion + vbYesNo, "SELTALIO") = vbYes Then
                Dim strSablona As String = KorenovaSlozka & "\INI\" & ComboBoxSablony.Text
                If IO.File.Exists(strSablona) Then
                    IO.File.Delete(strSablona)
                End If
                ComboBoxSablony.Text = ""
                subNacistSeznamINI()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "ButtonDelete_Click")
        End Try

    End Sub

    Private Sub ButtonUlozitTemplate_Click(sender As Object, e As EventArgs) Handles ButtonUlozitTemplate.Click
        ' Saving and then rebuilding the list resets the combo to the first matching template
        ' file, not necessarily the one just saved.
        subUlozitDealerINI()
        subNacistSeznamINI()
        GroupBox_INI.Visible = False
    End Sub

    Private Sub DropDownButtonDealerID_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles DropDownButtonDealerID.DropDownItemClicked
        Try
            DropDownButtonDealerID.Text = e.ClickedItem.ToString
            ' DoEvents lets the button show the new ID before the blocking SharePoint load starts.
            Application.DoEvents()

            strDealerID = DropDownButtonDealerID.Text
            subZjistitObsahSeznamuPodleDealerID_FLOAT_KONTAKTY(strDealerID)

            ' After the loader's sort, row 0 is the alphabetically first partner, and its price
            ' code becomes the dealer price code. With no partners the user types the code
            ' instead.
            If DG_ZAKAZNICI_KOMPLET_AKTIVNI.Rows.Count > 0 Then
                strDealerKodCeny = DG_ZAKAZNICI_KOMPLET_AKTIVNI.Rows(0).Cells(4).Value.ToString
            Else
                strDealerKodCeny = InputBox("Zadejte kód ceny dealera", "Kód ceny vybraného dealera")
            End If

            TextBoxHledejPartnera.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "DropDownButtonDealerID_DropDownItemClicked")
        End Try
    End Sub

    Private Sub ComboBoxSablony_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxSablony.SelectedIndexChanged
        GroupBox_INI.Visible = False
    End Sub

    Private Sub ComboBoxSablony_MouseDown(sender As Object, e As EventArgs) Handles ComboBoxSablony.MouseDown
        If strVybranaAplikace = "OrderUpload" Then subNacistSeznamINI()
    End Sub

    Private Sub TextBoxTemplateName_TextChanged(sender As Object, e As EventArgs) Handles TextBoxTemplateName.TextChanged
        ' The save button stays disabled until the template has a name, because the name forms the
        ' middle part of the file name.
        ButtonUlozitTemplate.Enabled = IIf(TextBoxTemplateName.Text = "", False, True)
    End Sub

    Private Sub TextBoxHledejPartnera_TextChanged(sender As Object, e As EventArgs) Handles TextBoxHledejPartnera.TextChanged
        Try
            Dim strCisloNalezeneBunky As String
            ' The search is case-insensitive: both the query and each cell value are lower-cased
            ' before the substring test.
            Dim strHledanyText As String = LCase(TextBoxHledejPartnera.Text)

            With DG_ZAKAZNICI_KOMPLET_AKTIVNI
                .ClearSelection()
                ' Cells are scanned row by row, left to right. The first cell that contains the
                ' text is selected and made current, which scrolls it into view, and the search
                ' stops there.
                For Each row As DataGridViewRow In .Rows
                    For Each bunka As DataGridViewCell In row.Cells
                        If IsNothing(bunka.Value) = False Then
                            strCisloNalezeneBunky = LCase(bunka.Value)
                            If strCisloNalezeneBunky.Contains(strHledanyText) = True Then
                                bunka.Selected = True
                                .CurrentCell = .SelectedCells(0)
                                Exit Sub
                            End If
                        End If
                    Next
                Next
                ' For an empty box, row 0 is made current so the grid scrolls to the top, and the
                ' highlight is then removed.
                If TextBoxHledejPartnera.Text = "" Then
                    .Rows(0).Selected = True
                    .CurrentCell = .SelectedCells(0)
                    .ClearSelection()
                End If
            End With

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "TextBoxHledejPartnera_TextChanged")
        End Try
    End Sub

    Private Sub PictureBoxRemoveText_Click(sender As Object, e As EventArgs) Handles PictureBoxRemoveText.Click
        On Error Resume Next
        TextBoxHledejPartnera.Text = ""
    End Sub

    Private Sub DG_ZAKAZNICI_KOMPLET_AKTIVNI_SelectionChanged(sender As Object, e As EventArgs) Handles DG_ZAKAZNICI_KOMPLET_AKTIVNI.SelectionChanged
        Try
            ' The loaders leave Me.Tag as "SeznamNahran". The first SelectionChanged after a load
            ' (caused by ClearSelection or showing the grid) returns here, and Finally then sets
            ' "ZmenaOznaceni". Only later user selections update the partner variables.
            If Me.Tag = "SeznamNahran" Then Exit Sub
            With DG_ZAKAZNICI_KOMPLET_AKTIVNI
                ' Selection events fired while a loader has the grid hidden are ignored.
                If .SelectedRows.Count = 0 Or DG_ZAKAZNICI_KOMPLET_AKTIVNI.Visible = False Then Exit Sub
                strDealerJmeno = Trim(.SelectedRows(0).Cells(0).Value.ToString)
                strDealerKlicPartnera = .SelectedRows(0).Cells(3).Value.ToString
                GroupBoxVybranyPartner.Text = Trim(.SelectedRows(0).Cells(0).Value.ToString) & " / " & strDealerKlicPartnera
                ' In upload mode a new partner clears the template choice, so a template from the
                ' previous partner is not carried into strDealerINI.
                If strVybranaAplikace = "OrderUpload" Then ComboBoxSablony.Text = ""
            End With

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "DG_ZAKAZNICI_KOMPLET_AKTIVNI_SelectionChanged")
        Finally
            Me.Tag = "ZmenaOznaceni"
        End Try
    End Sub

    Private Sub DG_ZAKAZNICI_KOMPLET_AKTIVNI_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DG_ZAKAZNICI_KOMPLET_AKTIVNI.CellContentDoubleClick
        Try
            With DG_ZAKAZNICI_KOMPLET_AKTIVNI
                ' Column 5 holds the unpaid-invoice count; the invoice dialog opens only when it
                ' is not "0". The dealer ID travels in FormFaktury.Tag.
                If .SelectedRows.Count = 0 Or .SelectedRows(0).Cells(5).Value.ToString = "0" Then Exit Sub
                FormFaktury.Tag = DropDownButtonDealerID.Text
                FormFaktury.LabelCustomerName.Text = .SelectedRows(0).Cells(0).Value.ToString
                FormFaktury.CheckBoxDealerVersion.Checked = True
                FormFaktury.ShowDialog()
            End With
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "DG_ZAKAZNICI_KOMPLET_AKTIVNI_CellContentDoubleClick")
        End Try
    End Sub

    Private Sub subUlozitDealerINI()
        Try
            Me.Cursor = Cursors.WaitCursor
            Using outputFile As New StreamWriter(KorenovaSlozka & "\INI\" & strDealerKlicPartnera & "@" & strDealerJmeno & "@" & TextBoxTemplateName.Text & ".ini", False)
                outputFile.WriteLine(strDealerPrvniRadek)
                outputFile.WriteLine("klic_odb:" & strDealerKlicPartnera)
                outputFile.WriteLine("kod_ceny:" & INI_kod_ceny.Text)
                outputFile.WriteLine("cis_skladu:" & INI_cis_skladu.Text)
                outputFile.WriteLine("typ_obj:" & INI_typ_obj.Text)
                ' The check box is stored as 1 or 0; subNacistTemplateINI treats any nonzero value
                ' as checked.
                outputFile.WriteLine("cena_xls:" & IIf(INI_cena_xls.Checked = True, 1, 0))
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "subUlozitDealerINI")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub subNacistDealerINI()
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Dealer.ini is read positionally: header line, then klic_odb:, then dealer_id:. The
            ' prefixes are stripped, so the line order matters more than the labels.
            Using DealerINI As New StreamReader(KorenovaSlozka & "\Dealer.ini")
                strDealerPrvniRadek = Trim(DealerINI.ReadLine())
                strDealerKlic = Trim(DealerINI.ReadLine.Replace("klic_odb:", ""))
                strDealerID = Trim(DealerINI.ReadLine.Replace("dealer_id:", ""))
                ' Several comma-separated IDs become drop-down items and the button shows "?". The
                ' handlers check for "?" before they use strDealerID.
                If strDealerID.Contains(",") = True Then
                    Dim ArrayDealerID As String() = Split(strDealerID, ",")
                    For i = 0 To ArrayDealerID.Length - 1 Step 1
                        DropDownButtonDealerID.DropDownItems.Add(ArrayDealerID(i))
                    Next
                    DropDownButtonDealerID.Text = "?"
                Else
                    DropDownButtonDealerID.Text = strDealerID
                End If
            End Using
            ' The header line "odberatel:" is stripped and split on commas, e.g.
            ' "odberatel:Name,Account" shows Name and Account. With fewer than two parts the index
            ' fails and the error is reported by the Catch.
            Dim ArrayDealer As String() = Split(strDealerPrvniRadek.Replace("odberatel:", ""), ",")
            LabelDealerName.Text = ArrayDealer(0)
            LabelDorberiaAccount.Text = ArrayDealer(1)

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "subNacistDealerINI")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub subNacistSeznamINI()
        Try
            Dim di As New IO.DirectoryInfo(KorenovaSlozka & "\INI")
            ComboBoxSablony.Items.Clear()
            ComboBoxSablony.Text = ""
            ' Lists only top-level .ini files whose names start with the selected partner key. The
            ' combo text is set to the first file found and stays empty when none match.
            For Each fi As System.IO.FileInfo In di.GetFiles(strDealerKlicPartnera & "*.ini", SearchOption.TopDirectoryOnly)
                ComboBoxSablony.Items.Add(fi.Name)
                ComboBoxSablony.Text = ComboBoxSablony.Items(0)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "subNacistSeznamINI")
        End Try
    End Sub

    Private Sub subNacistTemplateINI(strTemplate As String)
        Try
            Dim a_soubor As String() = Split(ComboBoxSablony.Text, "@")
            Using TemplateINI As New StreamReader(strTemplate)
                TextBoxTemplateName.Text = a_soubor(2).Replace(".ini", "")
                ' The first three reads only advance past the header, key and price-code lines.
                ' Each value is overwritten, and the fourth read lands on the cis_skladu line
                ' written by subUlozitDealerINI.
                INI_cis_skladu.Text = Trim(TemplateINI.ReadLine())
                INI_cis_skladu.Text = Trim(TemplateINI.ReadLine())
                INI_cis_skladu.Text = Trim(TemplateINI.ReadLine())
                INI_cis_skladu.Text = Trim(TemplateINI.ReadLine.Replace("cis_skladu:", ""))
                INI_typ_obj.Text = Trim(TemplateINI.ReadLine.Replace("typ_obj:", ""))
                ' The stored flag is compared numerically with 0, so "0" leaves the box unchecked
                ' and any other number checks it.
                INI_cena_xls.Checked = IIf(Trim(TemplateINI.ReadLine.Replace("cena_xls:", "")) = 0, False, True)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "subNacistTemplateINI")
        End Try
    End Sub

    Private Sub subZobrazitDetailyPartnera()
        Try
            ' Opens the partner form in modify mode for the selected row, identified by the
            ' partner key in column 3 and passed through FormNovyZakaznik.Tag.
            FormNovyZakaznik.Tag = DG_ZAKAZNICI_KOMPLET_AKTIVNI.SelectedRows(0).Cells(3).Value
            FormNovyZakaznik.Text = "Partner details (" & FormNovyZakaznik.Tag & ")"
            FormNovyZakaznik.ButtonVytvoritZakaznika.Text = If(PrelozitDoCZ = True, "AKTUALIZOVAT", "MODIFY PARTNER")
            FormNovyZakaznik.ButtonVytvoritZakaznika.Tag = "MODIFY PARTNER"
            FormNovyZakaznik.ButtonVytvoritZakaznika.Visible = True
            FormNovyZakaznik.ButtonDelete.Visible = True
            FormNovyZakaznik.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "subZobrazitDetailyPartnera")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the dealer's partners from the KONTAKTY list on a separate site, using its own
    ''' ClientContext and credentials from the application settings. It then adds unpaid-invoice
    ''' counts and colours from the shared SharepointContext.
    ''' </summary>
    Private Sub subZjistitObsahSeznamuPodleDealerID_FLOAT_KONTAKTY(strDealerID As String)
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim strUserName As String = My.Settings.JmenoDealerFLOAT
            Dim strPassword As String = My.Settings.HesloDealerFLOAT

            ' SharePointOnlineCredentials takes the password as a SecureString, so the settings
            ' value is copied into one character by character.
            Dim secureString As New SecureString()
            For Each c As Char In strPassword
                secureString.AppendChar(c)
            Next

            ' Sets TLS 1.2 for every later HTTPS connection in the process, before the client
            ' context connects.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            Using ctx As ClientContext = New ClientContext("https://company.sharepoint.example/sites/FLOAT")
                ctx.Credentials = New SharePointOnlineCredentials(strUserName, secureString)

                Dim oWebsite As Web = ctx.Web
                ctx.Load(oWebsite)
                ctx.ExecuteQuery()
                Dim oList_zakaznici As List = oWebsite.Lists.GetByTitle("KONTAKTY")

                With DG_ZAKAZNICI_KOMPLET_AKTIVNI
                    ' Column 6 (commission) is shown only in OrderGenerator mode. The grid stays
                    ' hidden while rows are rebuilt, which keeps SelectionChanged from reacting to
                    ' the intermediate states.
                    If strVybranaAplikace <> "OrderGenerator" Then .Columns(6).Visible = False
                    .Visible = False
                    .Rows.Clear()

                    ' DEALER_ID is compared as a Number field here, so strDealerID must be a
                    ' single numeric ID. A comma list would not match.
                    CQdotaz.ViewXml = "<View><Query><Where><Eq><FieldRef Name='DEALER_ID' /><Value Type='Number'>" + SecurityElement.Escape(strDealerID) + "</Value></Eq></Where></Query></View>"
                    PolozkySeznamu = oList_zakaznici.GetItems(CQdotaz)
                    ctx.Load(PolozkySeznamu)
                    ctx.ExecuteQuery()

                    LabelNumberPartners.Text = PolozkySeznamu.Count
                    For Each oListItem As ListItem In PolozkySeznamu
                        ' Column layout used throughout the form: 0 name, 1 billing company, 2
                        ' city, 3 partner key, 4 price code, 5 unpaid count (placeholder "?" until
                        ' counted), 6 commission flag, 7 discount.
                        Dim ArrayZakaznici() As String = {oListItem("NAZEV"),
                                                          oListItem("FAK_FIRMA"),
                                                          oListItem("DOD_MESTO"),
                                                          oListItem("KLIC_ODB"),
                                                          oListItem("KOD_CENY"),
                                                          "?",
                                                          oListItem("SP_KOMISE"),
                                                          oListItem("SLEVA")}
                        With .Rows(.Rows.Add(ArrayZakaznici))
                            ' Partners with the commission flag set are drawn bold on a light grey
                            ' background.
                            If oListItem("SP_KOMISE") Then
                                .DefaultCellStyle.Font = New Font("Segoe UI", 12, FontStyle.Bold)
                                .DefaultCellStyle.BackColor = Color.LightGray
                            End If

                            .Tag = oListItem("KLIC_ODB")
                        End With
                    Next
                    ' Sorted by name before counting. Row 0 is therefore the first partner
                    ' alphabetically, which the drop-down handler relies on for the price code.
                    .Sort(.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

                    oList_zakaznici = SharepointContext.Web.Lists.GetByTitle("B2B_unpaid_invoices")
                    CQdotaz.ViewXml = "<View><Query><Where>" &
                               "<Eq><FieldRef Name='Dealer_ID' /><Value Type='Text'>" + SecurityElement.Escape(strDealerID) + "</Value></Eq>" &
                               "</Where><OrderBy><FieldRef Name='Customer' Ascending='True' />" &
                               "</OrderBy></Query></View>"
                    PolozkySeznamu = oList_zakaznici.GetItems(CQdotaz)

                    ' The invoice list is read through the shared SharepointContext, not ctx, so
                    ' the connection from FormDealer_Load must already be open.
                    SharepointContext.Load(PolozkySeznamu)
                    SharepointContext.ExecuteQuery()

                    ProgressBar.Maximum = .Rows.Count
                    For Each row As DataGridViewRow In .Rows
                        Dim barvaRadku As System.Drawing.Color = Color.Black
                        intPocetNezaplacenychFaktur = 0
                        ProgressBar.Value += 1
                        ' Invoices are matched to rows by partner key (column 3). Each row scans
                        ' the whole invoice result, so the work grows with rows times invoices.
                        For Each oListItem As ListItem In PolozkySeznamu
                            If oListItem("KLIC_ODB") = row.Cells(3).Value Then
                                intPocetNezaplacenychFaktur += 1
                                If barvaRadku <> Color.Red Then
                                    ' Black means no unpaid invoice and Goldenrod means at least
                                    ' one. Red means one is more than 30 days overdue, and it
                                    ' sticks once set. E.g. invoices 10 and 45 days overdue give
                                    ' Red, a single 5-day one gives Goldenrod.
                                    barvaRadku = If(CInt(oListItem("After_due_date")) > 30, Color.Red, Color.Goldenrod)
                                End If
                            End If
                        Next

                        row.DefaultCellStyle.ForeColor = barvaRadku
                        row.Cells(5).Value = intPocetNezaplacenychFaktur
                        Application.DoEvents()
                    Next
                End With
            End Using

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "subZjistitObsahSeznamuPodleDealerID_FLOAT_KONTAKTY")
        Finally
            ' Runs even after an error. The grid is shown again, its selection cleared and the
            ' progress bar reset, and the Tag makes the next SelectionChanged be skipped.
            Me.Tag = "SeznamNahran"
            DG_ZAKAZNICI_KOMPLET_AKTIVNI.Visible = True
            DG_ZAKAZNICI_KOMPLET_AKTIVNI.ClearSelection()
            ProgressBar.Value = 0
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Same grid-filling steps as the FLOAT contacts loader, but all through the shared
    ''' SharepointContext and the ZAKAZNICI_KOMPLET_AKTIVNI list.
    ''' </summary>
    Private Sub subZjistitObsahSeznamuPodleDealerID(strDealerID As String)
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim oList_zakaznici As List = SharepointContext.Web.Lists.GetByTitle("ZAKAZNICI_KOMPLET_AKTIVNI")

            With DG_ZAKAZNICI_KOMPLET_AKTIVNI
                If strVybranaAplikace <> "OrderGenerator" Then .Columns(6).Visible = False
                .Visible = False
                .Rows.Clear()
                ' Scope='RecursiveAll' also returns items stored in folders of the list. DEALER_id
                ' is compared as text here.
                CQdotaz.ViewXml = "<View Scope='RecursiveAll'><Query><Where><Eq><FieldRef Name='DEALER_id'/><Value Type='Text'>" + SecurityElement.Escape(strDealerID) + "</Value></Eq></Where></Query></View>"
                PolozkySeznamu = oList_zakaznici.GetItems(CQdotaz)
                SharepointContext.Load(PolozkySeznamu)
                SharepointContext.ExecuteQuery()

                LabelNumberPartners.Text = PolozkySeznamu.Count
                For Each oListItem As ListItem In PolozkySeznamu
                    Dim ArrayZakaznici() As String = {oListItem("INVOICE_DATA"),
                                                      oListItem("Invoice_billing_name"),
                                                      oListItem("CITY"),
                                                      oListItem("KLIC_ODB"),
                                                      oListItem("KOD_CENY"),
                                                      "?",
                                                      oListItem("KOMISE"),
                                                      oListItem("SLEVA")}
                    With .Rows(.Rows.Add(ArrayZakaznici))
                        If oListItem("KOMISE") Then
                            .DefaultCellStyle.Font = New Font("Segoe UI", 12, FontStyle.Bold)
                            .DefaultCellStyle.BackColor = Color.LightGray
                        End If

                        .Tag = oListItem("KLIC_ODB")
                    End With
                Next
                .Sort(.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

                oList_zakaznici = SharepointContext.Web.Lists.GetByTitle("B2B_unpaid_invoices")
                CQdotaz.ViewXml = "<View><Query><Where>" &
                           "<Eq><FieldRef Name='Dealer_ID' /><Value Type='Text'>" + SecurityElement.Escape(strDealerID) + "</Value></Eq>" &
                           "</Where><OrderBy><FieldRef Name='Customer' Ascending='True' />" &
                           "</OrderBy></Query></View>"
                PolozkySeznamu = oList_zakaznici.GetItems(CQdotaz)

                SharepointContext.Load(PolozkySeznamu)
                SharepointContext.ExecuteQuery()

                ProgressBar.Maximum = .Rows.Count
                For Each row As DataGridViewRow In .Rows
                    Dim barvaRadku As System.Drawing.Color = Color.Black
                    intPocetNezaplacenychFaktur = 0
                    ProgressBar.Value += 1
                    For Each oListItem As ListItem In PolozkySeznamu
                        ' Invoices are matched by customer name, not by key: the invoice's
                        ' Customer, trimmed and upper-cased, must equal the upper-cased name in
                        ' column 0.
                        If Trim(UCase(oListItem("Customer"))) = UCase(row.Cells(0).Value.ToString) Then
                            intPocetNezaplacenychFaktur += 1
                            If barvaRadku <> Color.Red Then
                                barvaRadku = If(CInt(oListItem("After_due_date")) > 30, Color.Red, Color.Goldenrod)
                            End If
                        End If
                    Next

                    row.DefaultCellStyle.ForeColor = barvaRadku
                    row.Cells(5).Value = intPocetNezaplacenychFaktur
                    Application.DoEvents()
                Next
            End With

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "subZjistitObsahSeznamuPodleDealerID")
        Finally
            Me.Tag = "SeznamNahran"
            DG_ZAKAZNICI_KOMPLET_AKTIVNI.Visible = True
            DG_ZAKAZNICI_KOMPLET_AKTIVNI.ClearSelection()
            ProgressBar.Value = 0
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
