' Shows, creates, edits and flags for deletion a business partner with separate billing and
' shipping addresses kept in SharePoint lists. On load it translates captions when PrelozitDoCZ is
' set, clears the fields and fills both country combo boxes. Unless Tag is "novy_zakaznik", it
' then fills the fields from the delivery-address list (button Tag "MODIFY PARTNER") or from a
' contacts list on another site. PolozkySeznamu is shared state: its first item is the record that
' display, update and delete work on, so a load must come first. Creating writes a row to an order
' list with fixed marker values, and each of the three actions disposes the form when it finishes.
Imports System.Security

Public Class FormNovyZakaznik
    ''' <summary>
    ''' Parts of the selected country item split on "|". Items have the form "code | name", so "AB |
    ''' Name" gives {"AB ", " Name"}: index 0 is the code and index 1 is the name, and each is
    ''' trimmed where it is used.
    ''' </summary>
    Private Country() As String
    ''' <summary>
    ''' One query object shared by every loader. Each loader overwrites ViewXml right before
    ''' GetItems, so no filter carries over between calls.
    ''' </summary>
    Private CQdotaz As New Microsoft.SharePoint.Client.CamlQuery
    Private Polozka As Microsoft.SharePoint.Client.ListItem
    ''' <summary>
    ''' Result of the last partner load. Only index 0 is read or written, by display, update and
    ''' delete alike.
    ''' </summary>
    Private PolozkySeznamu As Microsoft.SharePoint.Client.ListItemCollection
    ''' <summary>
    ''' Resolved by title on the shared context when the form is built, and resolved again each time
    ''' the delivery-address loader runs.
    ''' </summary>
    Private VybranySPseznam As Microsoft.SharePoint.Client.List = SharepointContext.Web.Lists.GetByTitle("ZAKAZNICI_KOMPLET_BYZNYS_DODACI_ADRESA")
    Private Sub FormNovyZakaznik_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Cursor = Cursors.WaitCursor
            If PrelozitDoCZ Then
                L1.Text = JazykCZ.GetString("shop_name")
                L2.Text = JazykCZ.GetString("contact_person")
                L3.Text = JazykCZ.GetString("company_name")
                L4.Text = JazykCZ.GetString("address")
                L5.Text = JazykCZ.GetString("town")
                L6.Text = JazykCZ.GetString("zip")
                L7.Text = JazykCZ.GetString("country")
                L8.Text = JazykCZ.GetString("phone")
                L9.Text = JazykCZ.GetString("email")
                L10.Text = JazykCZ.GetString("vat")

                L11.Text = JazykCZ.GetString("shop_name")
                L12.Text = JazykCZ.GetString("address")
                L13.Text = JazykCZ.GetString("town")
                L14.Text = JazykCZ.GetString("zip")
                L15.Text = JazykCZ.GetString("country")
            End If
            ' Clearing raises TextChanged on the watched fields, which disables the create button
            ' until the required fields are filled again.
            subVycistitFormular()
            ' Countries must be loaded before any partner, because the delivery-address loader
            ' finds the stored country by searching these combo items.
            subZjistitObsahSeznamuZeme()
            ' A Tag that is not numeric makes CInt throw inside the loader. The error is caught
            ' there and reported, and the form stays empty. A partner to modify or delete is
            ' loaded from the list that update and delete write to, through SharepointContext.
            If Tag <> "novy_zakaznik" Then
                If ButtonVytvoritZakaznika.Tag = "MODIFY PARTNER" Then subZjistitObsahSeznamuByznysDodaciAdresa() Else subZjistitObsahSeznamuByznysKONTAKTY()
            End If
            If PrelozitDoCZ Then
                Text = JazykCZ.GetString("FormNovyZakaznik")
                ButtonESC.Text = JazykCZ.GetString("storno")
                ButtonDelete.Text = JazykCZ.GetString("delete")
                CheckBoxPrimaryContact.Text = JazykCZ.GetString("CheckBoxPrimaryContact")
                GroupBoxBilling.Text = JazykCZ.GetString("GroupBoxBilling")
                GroupBoxShipment.Text = JazykCZ.GetString("GroupBoxShipment")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "FormNovyZakaznik_Load")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Opens its own context on a separate site and signs in with credentials from application
    ''' settings. The password is copied one character at a time into a SecureString, because
    ''' SharePointOnlineCredentials takes it in that form. Finds KONTAKTY rows whose KLIC_ODB equals
    ''' the form's Tag and shows only the first row. If no row matches, indexing item 0 throws, the
    ''' error is reported and the fields stay empty. The billing country goes into
    ''' TextBoxCountryBilling, not into the combo box.
    ''' </summary>
    Private Sub subZjistitObsahSeznamuByznysKONTAKTY()
        Try
            Dim strUserName As String = My.Settings.JmenoPartnerFLOAT
            Dim strPassword As String = My.Settings.HesloPartnerFLOAT
            Dim SecurePassword As New SecureString
            For Each c In strPassword
                SecurePassword.AppendChar(c)
            Next
            ' SecurityProtocol is process-wide, so TLS 1.2 also applies to every later connection
            ' the application makes.
            Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            Using OnlineContext As New Microsoft.SharePoint.Client.ClientContext("https://tenant.sharepoint.example/sites/FLOAT")
                OnlineContext.Credentials = New Microsoft.SharePoint.Client.SharePointOnlineCredentials(strUserName, SecurePassword)
                Dim WebOnline As Microsoft.SharePoint.Client.Web = OnlineContext.Web
                OnlineContext.Load(WebOnline)
                ' The web is loaded and executed first, so its Lists collection is available for
                ' the title lookup.
                OnlineContext.ExecuteQuery()
                Dim Seznam As Microsoft.SharePoint.Client.List = WebOnline.Lists.GetByTitle("KONTAKTY")
                ' For a Tag of "42" the filter is KLIC_ODB = 42, compared as a Number field.
                CQdotaz.ViewXml = "<View><Query><Where><Eq><FieldRef Name='KLIC_ODB' /><Value Type='Number'>" & CInt(Tag) & "</Value></Eq></Where></Query></View>"
                PolozkySeznamu = Seznam.GetItems(CQdotaz)
                OnlineContext.Load(PolozkySeznamu)
                OnlineContext.ExecuteQuery()
                ' This source has no primary flag, so the box is always ticked for it.
                CheckBoxPrimaryContact.Checked = True
                TextBoxShopName.Text = Trim(PolozkySeznamu(0)("NAZEV"))
                TextBoxPerson.Text = Trim(PolozkySeznamu(0)("OSOBA"))
                TextBoxCompanyInvName.Text = PolozkySeznamu(0)("FAK_FIRMA")
                TextBoxAddress.Text = Trim(PolozkySeznamu(0)("FAK_ULICE"))
                TextBoxTown.Text = Trim(PolozkySeznamu(0)("FAK_MESTO"))
                TextBoxZip.Text = Trim(PolozkySeznamu(0)("FAK_PSC"))
                TextBoxCountryBilling.Text = Trim(PolozkySeznamu(0)("FAK_ZEM"))
                TextBoxPhone.Text = Trim(PolozkySeznamu(0)("FAK_TEL"))
                TextBoxEmail.Text = Trim(PolozkySeznamu(0)("FAK_EMAIL"))
                TextBoxVAT.Text = Trim(PolozkySeznamu(0)("DIC"))

                TextBoxSD_Company.Text = Trim(PolozkySeznamu(0)("DOD_FIRMA"))
                TextBoxSD_Address.Text = Trim(PolozkySeznamu(0)("DOD_ULICE"))
                TextBoxSD_Town.Text = Trim(PolozkySeznamu(0)("DOD_MESTO"))
                TextBoxSD_ZIP.Text = Trim(PolozkySeznamu(0)("DOD_PSC"))
                TextBoxCountryShiping.Text = Trim(PolozkySeznamu(0)("DOD_ZEM"))

                ' Only a nonzero discount is shown, and always as a positive number: -15 and 15
                ' both display as "15%".
                If PolozkySeznamu(0)("SLEVA") <> 0 Then
                    LabelDiscount.Visible = Enabled
                    LabelDiscount.Text = If(PrelozitDoCZ, "Sleva ", "Discount ") & Math.Abs(PolozkySeznamu(0)("SLEVA")) & "%"
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subZjistitObsahSeznamuByznysKONTAKTY")
        End Try
    End Sub

    Private Sub ButtonDelete_Click(sender As Object, e As EventArgs) Handles ButtonDelete.Click
        subOdstranitZakaznika()
    End Sub
    ''' <summary>
    ''' The email check only looks for an "@": "a@b" passes and "ab" fails. A failure disables the
    ''' button, and it becomes usable again only after one of the watched fields changes and
    ''' subPovoleniTlacitkaVytvorit finds every required field filled.
    ''' </summary>
    Private Sub ButtonVytvoritZakaznika_Click(sender As Object, e As EventArgs) Handles ButtonVytvoritZakaznika.Click
        Try
            If TextBoxEmail.Text.Contains("@") = False Then
                MsgBox((If(PrelozitDoCZ, "Nesprávný formát emailové adresy", "Wrong email format") & vbNewLine & "Please, correct email address."), MsgBoxStyle.Information, "Email")
                ButtonVytvoritZakaznika.Enabled = False
                Exit Sub
            End If
            ' The button's Tag decides whether this edits the loaded item or creates a new one.
            If ButtonVytvoritZakaznika.Tag = "MODIFY PARTNER" Then
                subAktualizovatZakaznika()
            Else
                subVytvoritZakaznika()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ButtonVytvoritZakaznika_Click")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Copying the billing country sets a default for shipping, which the user can still change. A
    ''' later change to the billing country overwrites the shipping choice again.
    ''' </summary>
    Private Sub ComboBoxCountryBilling_TextChanged(sender As Object, e As EventArgs) Handles ComboBoxCountryBilling.TextChanged
        ComboBoxCountryShiping.Text = ComboBoxCountryBilling.Text
        subPovoleniTlacitkaVytvorit()
    End Sub
    ''' <summary>
    ''' Marks the item rather than removing it: the first loaded item gets DA_DELETE = 1, and the
    ''' change is committed through the shared SharepointContext. Exit Sub inside Try still runs
    ''' Finally, so the form is disposed even when the user answers No.
    ''' </summary>
    Private Sub subOdstranitZakaznika()
        Try
            If MsgBox((If(PrelozitDoCZ, "Odstranit:", "Delete selected:") & vbNewLine & TextBoxShopName.Text & vbNewLine & TextBoxPerson.Text & vbNewLine & TextBoxCompanyInvName.Text), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "SELTALIO") = MsgBoxResult.No Then Exit Sub
            PolozkySeznamu(0)("DA_DELETE") = 1
            PolozkySeznamu(0).Update()
            SharepointContext.ExecuteQuery()
            MsgBox(If(PrelozitDoCZ, "Položka ", "Item ") & TextBoxShopName.Text & If(PrelozitDoCZ, " byla odstraněna", " was deleted succesfully"), MsgBoxStyle.Information, "SELTALIO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subOdstranitZakaznika")
        Finally
            Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Writes the form back to the delivery-address column names of the first loaded item and sets
    ''' DA_UPDATE = 1. Both country columns receive only the code part of the selected item.
    ''' SELECT_FIRST_DA is set to 1 when the box is ticked. When the box is clear, the stored value
    ''' is left as it was. As with delete, answering No still reaches Finally and disposes the form.
    ''' </summary>
    Private Sub subAktualizovatZakaznika()
        Try
            If MsgBox(If(PrelozitDoCZ, "Aktualizovat vybranou položku ", "Update selected item ") & TextBoxShopName.Text & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "SELTALIO") = MsgBoxResult.No Then Exit Sub
            ' Split needs a selected item. With no selection, SelectedItem is Nothing, the call
            ' throws and the error is reported before any field is written.
            Country = ComboBoxCountryBilling.SelectedItem.Split("|")
            PolozkySeznamu(0)("INV_COMPANY") = TextBoxShopName.Text
            PolozkySeznamu(0)("INV_PERSON") = TextBoxPerson.Text
            PolozkySeznamu(0)("Invoice_billing_name") = TextBoxCompanyInvName.Text
            PolozkySeznamu(0)("INV_STREET") = TextBoxAddress.Text
            PolozkySeznamu(0)("INV_TOWN") = TextBoxTown.Text
            PolozkySeznamu(0)("INV_ZIPCODE") = TextBoxZip.Text
            PolozkySeznamu(0)("COUNTRY") = Trim(Country(0))
            PolozkySeznamu(0)("INV_PHONE") = TextBoxPhone.Text
            PolozkySeznamu(0)("E_MAIL") = TextBoxEmail.Text
            PolozkySeznamu(0)("dic") = TextBoxVAT.Text
            ' Country is reused, so from here it holds the shipping selection.
            Country = ComboBoxCountryShiping.SelectedItem.Split("|")
            PolozkySeznamu(0)("DA_COMPANY") = TextBoxSD_Company.Text
            PolozkySeznamu(0)("DA_STREET") = TextBoxSD_Address.Text
            PolozkySeznamu(0)("DA_TOWN") = TextBoxSD_Town.Text
            PolozkySeznamu(0)("DA_ZIPCODE") = TextBoxSD_ZIP.Text
            PolozkySeznamu(0)("DA_COUNTRY") = Trim(Country(0))
            PolozkySeznamu(0)("DA_UPDATE") = 1
            If CheckBoxPrimaryContact.Checked = True Then PolozkySeznamu(0)("SELECT_FIRST_DA") = 1
            PolozkySeznamu(0).Update()
            SharepointContext.ExecuteQuery()
            MsgBox((If(PrelozitDoCZ, "Položka", "Item ") & TextBoxShopName.Text & If(PrelozitDoCZ, " byla aktualizována", " was updated succesfully")), MsgBoxStyle.Information, "SELTALIO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subAktualizovatZakaznika")
        Finally
            Cursor = Cursors.Default
            Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Adds one row to the order list instead of writing to the partner list. The product-like
    ''' columns all hold the "ZALOZENI_PARTNERA" marker, with a quantity, cost and totals of 1 and a
    ''' line discount of 100. Fixed flags ANO_ZAPSANO = 3 and s2vc = 1 are set, along with the
    ''' dealer price code and ID. The billing and shipping fields carry the partner data.
    ''' </summary>
    Private Sub subVytvoritZakaznika()
        Try
            If MsgBox((If(PrelozitDoCZ, "Vytvořit partnera:", "Create partner:") & vbNewLine & TextBoxShopName.Text & vbNewLine & TextBoxPerson.Text & vbNewLine & TextBoxCompanyInvName.Text), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "SELTALIO") = MsgBoxResult.No Then Exit Sub
            Cursor = Cursors.WaitCursor
            Dim Seznam As Microsoft.SharePoint.Client.List
            Dim ListPolozka As Microsoft.SharePoint.Client.ListItem
            Dim ItemCreateInfo As New Microsoft.SharePoint.Client.ListItemCreationInformation
            Seznam = SharepointWeb.Lists.GetByTitle("Order_LINNWORKS")
            ListPolozka = Seznam.AddItem(ItemCreateInfo)
            ListPolozka.Item("Source") = "FLOAT"
            ListPolozka.Item("SKU") = "ZALOZENI_PARTNERA"
            ListPolozka.Item("Item_x0020_title") = "ZALOZENI_PARTNERA"
            ListPolozka.Item("Channel_x0020_SKU") = "ZALOZENI_PARTNERA"
            ListPolozka.Item("Order_x0020_Item_x0020_Number") = "ZALOZENI_PARTNERA"
            ListPolozka.Item("Item_x0020_number") = "ZALOZENI_PARTNERA"
            ListPolozka.Item("Quantity") = "1"
            ListPolozka.Item("Unit_x0020_cost") = "1"
            ListPolozka.Item("Line_x0020_discount") = "100"
            ListPolozka.Item("Line_x0020_total_x0020_excluding") = "1"
            ListPolozka.Item("Line_x0020_total") = "1"
            ListPolozka.Item("ANO_ZAPSANO") = 3
            ListPolozka.Item("s2vc") = 1
            ListPolozka.Item("KOD_CENY") = strDealerKodCeny
            ListPolozka.Item("DEALER_ID") = strDealerID
            ' Date stored as text in month/day/year order, each part zero-padded, for example
            ' "07/04/" followed by the four-digit year.
            ListPolozka.Item("caszapsani") = Date.Now.ToString("MM") & "/" & Date.Now.ToString("dd") & "/" & Date.Now.ToString("yyyy")


            ' Billingcountryname receives the code part, not the name.
            Country = ComboBoxCountryBilling.SelectedItem.Split("|")
            ListPolozka.Item("Billingname") = TextBoxShopName.Text
            ListPolozka.Item("Channel_x0020_buyer_x0020_name") = TextBoxPerson.Text
            ListPolozka.Item("Billingcompany") = TextBoxCompanyInvName.Text
            ListPolozka.Item("Billingaddress1") = TextBoxAddress.Text
            ListPolozka.Item("Billingtown") = TextBoxTown.Text
            ListPolozka.Item("Billingpostcode") = TextBoxZip.Text
            ListPolozka.Item("Billingcountryname") = Trim(Country(0))
            ListPolozka.Item("Billingphonenumber") = TextBoxPhone.Text
            ListPolozka.Item("Customer_x0020_email_x0020_addre") = TextBoxEmail.Text
            ListPolozka.Item("DIC") = TextBoxVAT.Text
            Country = ComboBoxCountryShiping.SelectedItem.Split("|")
            ListPolozka.Item("Shipping_x0020_customer_x0020_na") = TextBoxSD_Company.Text
            ListPolozka.Item("Shipping_x0020_address_x0020_1") = TextBoxSD_Address.Text
            ListPolozka.Item("Shipping_x0020_town") = TextBoxSD_Town.Text
            ListPolozka.Item("Shipping_x0020_postcode") = TextBoxSD_ZIP.Text
            ' For shipping, the name part goes to the country column and the code part to the
            ' country-code column. "AB | Name" gives "Name" and "AB".
            ListPolozka.Item("Shipping_x0020_country") = Trim(Country(1))
            ListPolozka.Item("Shipping_x0020_country_x0020_cod") = Trim(Country(0))
            ListPolozka.Update()
            SharepointContext.ExecuteQuery()

            ' The second argument to Popup is a timeout in seconds, so this notice closes itself
            ' after one second.
            CreateObject("WScript.Shell").Popup("New Partner was added succesfully", 1, "SELTALIO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subVytvoritZakaznika")
        Finally
            Cursor = Cursors.Default
            Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Resets the partner fields and hides the discount label until a loader shows it again.
    ''' Blanking the billing combo also blanks the shipping combo through its TextChanged handler.
    ''' </summary>
    Private Sub subVycistitFormular()
        Try
            TextBoxShopName.Text = ""
            TextBoxPerson.Text = ""
            TextBoxCompanyInvName.Text = ""
            TextBoxAddress.Text = ""
            TextBoxTown.Text = ""
            TextBoxZip.Text = ""
            ComboBoxCountryBilling.Text = ""
            TextBoxPhone.Text = ""
            TextBoxVAT.Text = ""
            TextBoxSD_Company.Text = ""
            TextBoxSD_Address.Text = ""
            TextBoxSD_Town.Text = ""
            TextBoxSD_ZIP.Text = ""
            ComboBoxCountryShiping.Text = ""
            LabelDiscount.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subVycistitFormular")
        End Try
    End Sub
    ''' <summary>
    ''' Reads every item of the country list and adds "code | name" to both combo boxes in the same
    ''' order. The matching order lets an index found in one combo be used in the other. Both combos
    ''' are cleared first, so repeated calls do not duplicate entries.
    ''' </summary>
    Private Sub subZjistitObsahSeznamuZeme()
        Try
            Dim PolozkySeznamuZeme As Microsoft.SharePoint.Client.ListItemCollection
            Dim Seznam As Microsoft.SharePoint.Client.List
            Seznam = SharepointContext.Web.Lists.GetByTitle("Billing_country_code")

            ComboBoxCountryBilling.Items.Clear()
            ComboBoxCountryShiping.Items.Clear()
            SharepointContext.Load(Seznam)
            SharepointContext.ExecuteQuery()

            ' RecursiveAll with no Where clause returns all items, including those inside folders.
            CQdotaz.ViewXml = "<View Scope='RecursiveAll'></View>"
            PolozkySeznamuZeme = Seznam.GetItems(CQdotaz)
            SharepointContext.Load(PolozkySeznamuZeme)
            SharepointContext.ExecuteQuery()
            ' The loop variable is the Polozka field, so after the loop the field holds the last
            ' country item.
            For Each Polozka In PolozkySeznamuZeme
                ComboBoxCountryBilling.Items.Add(Polozka("Billing_x0020_country_x0020_code") & " | " & Polozka("Billing_x0020_country_x0020_name"))
                ComboBoxCountryShiping.Items.Add(Polozka("Billing_x0020_country_x0020_code") & " | " & Polozka("Billing_x0020_country_x0020_name"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subZjistitObsahSeznamuZeme")
        End Try
    End Sub
    ''' <summary>
    ''' Prefers the partner's primary address: it first asks for KLIC_ODB2 = Tag with
    ''' SELECT_FIRST_DA = "1", and asks again without the flag only if nothing came back. If key 42
    ''' has three addresses and one is flagged, that one is shown. If none is flagged, the first of
    ''' all three is shown. If there is none at all, item 0 throws and the error is reported.
    ''' </summary>
    Private Sub subZjistitObsahSeznamuByznysDodaciAdresa()
        Try
            VybranySPseznam = SharepointContext.Web.Lists.GetByTitle("ZAKAZNICI_KOMPLET_BYZNYS_DODACI_ADRESA")
            SharepointContext.Load(VybranySPseznam)
            SharepointContext.ExecuteQuery()
            CQdotaz.ViewXml = "<View><Query><Where><And><Eq><FieldRef Name='KLIC_ODB2' /><Value Type='Number'>" & CInt(Tag) & "</Value></Eq><Eq><FieldRef Name='SELECT_FIRST_DA' /><Value Type='Text'>1</Value></Eq></And></Where></Query></View>"
            PolozkySeznamu = VybranySPseznam.GetItems(CQdotaz)
            SharepointContext.Load(PolozkySeznamu)
            SharepointContext.ExecuteQuery()
            If PolozkySeznamu.Count = 0 Then
                CQdotaz.ViewXml = "<View><Query><Where><Eq><FieldRef Name='KLIC_ODB2' /><Value Type='Number'>" & CInt(Tag) & "</Value></Eq></Where></Query></View>"
                PolozkySeznamu = VybranySPseznam.GetItems(CQdotaz)
                SharepointContext.Load(PolozkySeznamu)
                SharepointContext.ExecuteQuery()
            End If
            ' With the button in "CREATE PARTNER" mode, shop name and person keep whatever the
            ' form already holds.
            If ButtonVytvoritZakaznika.Tag <> "CREATE PARTNER" Then
                TextBoxShopName.Text = Trim(PolozkySeznamu(0)("INV_COMPANY"))
                TextBoxPerson.Text = Trim(PolozkySeznamu(0)("INV_PERSON"))
            End If

            If Trim(PolozkySeznamu(0)("SELECT_FIRST_DA")) = "1" Then CheckBoxPrimaryContact.Checked = True
            TextBoxCompanyInvName.Text = PolozkySeznamu(0)("Invoice_billing_name")
            TextBoxAddress.Text = Trim(PolozkySeznamu(0)("INV_STREET"))
            TextBoxTown.Text = Trim(PolozkySeznamu(0)("INV_TOWN"))
            TextBoxZip.Text = Trim(PolozkySeznamu(0)("INV_ZIPCODE"))
            Dim nIndex As Integer
            ' FindString matches the start of an item, case-insensitively. Items begin with the
            ' code, so a stored "AB" selects the first item starting with "AB". If nothing
            ' matches, the result is -1 and the combo stays blank. Setting the billing text also
            ' copies it to shipping through the TextChanged handler, so the shipping value is set
            ' after it.
            nIndex = ComboBoxCountryBilling.FindString(PolozkySeznamu(0)("COUNTRY"))
            If nIndex <> -1 Then ComboBoxCountryBilling.Text = ComboBoxCountryBilling.Items.Item(nIndex)

            TextBoxPhone.Text = Trim(PolozkySeznamu(0)("INV_PHONE"))
            TextBoxEmail.Text = Trim(PolozkySeznamu(0)("E_MAIL"))
            TextBoxVAT.Text = Trim(PolozkySeznamu(0)("dic"))

            TextBoxSD_Company.Text = Trim(PolozkySeznamu(0)("DA_COMPANY"))
            TextBoxSD_Address.Text = Trim(PolozkySeznamu(0)("DA_STREET"))
            TextBoxSD_Town.Text = Trim(PolozkySeznamu(0)("DA_TOWN"))
            TextBoxSD_ZIP.Text = Trim(PolozkySeznamu(0)("DA_ZIPCODE"))
            ' The index comes from the billing combo but is applied to the shipping combo. This
            ' works because both hold the same items in the same order.
            nIndex = ComboBoxCountryBilling.FindString(PolozkySeznamu(0)("DA_COUNTRY"))
            If nIndex <> -1 Then ComboBoxCountryShiping.Text = ComboBoxCountryShiping.Items.Item(nIndex)

            ' Shown the same way as the contacts discount: only when nonzero, and as an absolute
            ' value.
            If PolozkySeznamu(0)("DISCOUNT") <> 0 Then
                LabelDiscount.Visible = Enabled
                LabelDiscount.Text = If(PrelozitDoCZ, "Sleva ", "Discount ") & Math.Abs(PolozkySeznamu(0)("DISCOUNT")) & "%"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subZjistitObsahSeznamuByznysDodaciAdresa")
        End Try
    End Sub

    ''' <summary>
    ''' The create button is enabled only when all nine required values are non-empty. These are the
    ''' billing country, shop name, invoice company, address, town, zip, phone, email and VAT.
    ''' Contact person and shipping fields are optional. Errors are ignored, so a failure here
    ''' leaves the button as it was.
    ''' </summary>
    Private Sub subPovoleniTlacitkaVytvorit()
        On Error Resume Next
        If ComboBoxCountryBilling.Text = "" Or TextBoxShopName.Text = "" Or TextBoxCompanyInvName.Text = "" Or TextBoxAddress.Text = "" Or TextBoxTown.Text = "" Or TextBoxZip.Text = "" Or TextBoxPhone.Text = "" Or TextBoxEmail.Text = "" Or TextBoxVAT.Text = "" Then
            ButtonVytvoritZakaznika.Enabled = False
        Else
            ButtonVytvoritZakaznika.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Covers eight of the nine required fields. The billing country, the ninth, is handled by
    ''' ComboBoxCountryBilling_TextChanged.
    ''' </summary>
    Private Sub VyplneniVsechTextboxu(sender As Object, e As EventArgs) Handles TextBoxShopName.TextChanged, TextBoxCompanyInvName.TextChanged, TextBoxAddress.TextChanged, TextBoxTown.TextChanged, TextBoxZip.TextChanged, TextBoxPhone.TextChanged, TextBoxEmail.TextChanged, TextBoxVAT.TextChanged
        subPovoleniTlacitkaVytvorit()
    End Sub

End Class
