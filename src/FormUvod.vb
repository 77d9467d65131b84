Imports Microsoft.SharePoint.Client
Imports System.IO

Public Class FormUvod

    Private Sub FormUvod_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' When fceKontrolaAktualizace returns True for the configured address, the updater
            ' executable in KorenovaSlozka is started and End stops this process at once, so none
            ' of the setup below runs.
            If fceKontrolaAktualizace(My.Settings.AdresaAktualizace) Then
                Process.Start(KorenovaSlozka & "\SeltaLioAktualizace.exe")
                End
                Me.Dispose()
            End If


            ' Keeps the designer text of the version label in Tag, so subZjistitUzivateleAJazyk
            ' builds the label from that base each time. With base text "X", a first call gives "X
            ' - CZ" and a later call from ButtonUpdateINI_Click gives "X - DE", not "X - CZ - DE".
            LabelVerze.Tag = LabelVerze.Text

            'nastavení jazyka, přihlášleného uživatele a lienc pro danou verzi
            subZjistitUzivateleAJazyk()

            ' The SK language code comes from the SVC price code, so Slovak customers also get the
            ' Czech captions.
            If strJazykovaVerze = "CZ" Or strJazykovaVerze = "SK" Then
                PrelozitDoCZ = True
            End If

            'pokud překlad do češtiny 
            If PrelozitDoCZ = True Then
                ' Captions are only replaced here, in Load, so the designer's English texts stay
                ' unless the language was CZ or SK at startup.
                LabelVyberAplikace.Text = JazykCZ.GetString("vyberte_aplikaci")
                ButtonB2Bplatform.Text = JazykCZ.GetString("order_generator")
                ButtonOrderUpload.Text = JazykCZ.GetString("order_upload")
                ButtonDownloadImages.Text = JazykCZ.GetString("download_images")
                ButtonOfferGenerator.Text = JazykCZ.GetString("offer_generator")
                ButtonESC.Text = JazykCZ.GetString("quit_app")
                ButtonOpenSharepoint.Text = JazykCZ.GetString("open_sp")
                ButtonUpdateINI.Text = JazykCZ.GetString("update_ini")
            End If 'pokud překlad do češtiny


        Catch ex As Exception
            ' Any exception is only reported, and the form still opens with whatever state was set
            ' before the failure.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "FormUvod_Load")
        End Try
    End Sub

    Private Sub FormUvod_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Every failing statement below is skipped silently: a locked image folder or a failed
        ' dispose does not stop the form from showing.
        On Error Resume Next

        'pokud neexistuje adresář pro obrázky vytvořit
        If Not Directory.Exists(strSlozkaObrazku) Then
            Directory.CreateDirectory(strSlozkaObrazku)
        Else
            'pokud vznikl adresář jiný den než dnes tak vymazat a vytvořit
            If Directory.GetCreationTime(strSlozkaObrazku).ToShortDateString <> Today.ToShortDateString Then
                Directory.Delete(strSlozkaObrazku, True)
                Directory.CreateDirectory(strSlozkaObrazku)
            End If
        End If

        Application.DoEvents()

        'uvoní oknomen kvůli vzniku sessions do SP
        FormOrderUpload.Dispose()
        ' These are the VB default form instances, and My.Forms creates a fresh instance on the
        ' next access after Dispose. The later Show calls therefore get new forms.
        FormOrderGenerator.Dispose()
        FormImagesGenerator.Dispose()

    End Sub

    ''' <summary>
    ''' The button handlers follow one pattern: hide the menu, set strVybranaAplikace, log the
    ''' choice through subZapsatEvidenciAplikace, then open the tool. Logging errors are caught
    ''' inside that sub, so the tool still opens.
    ''' </summary>
    Private Sub ButtonOrderUpload_Click(sender As Object, e As EventArgs) Handles ButtonOrderUpload.Click
        Try
            Me.Hide()
            strVybranaAplikace = "OrderUpload"
            subZapsatEvidenciAplikace("OrderUpload")

            'kontrola nezaplacených skladovných
            subZjistiNezaplacenefaktury()
            ' subZjistiNezaplacenefaktury may show a modal dialog first. ShowDialog blocks, so
            ' this form appears only after that dialog is closed.
            FormOrderUpload.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ButtonOK_Click")
        End Try
    End Sub


    ''' <summary>
    ''' Unlike the other tools, this one opens a web app in the browser with strPartnerID from the
    ''' main INI. The Finally block then disposes the menu and ends the process, whether or not the
    ''' launch worked.
    ''' </summary>
    Private Sub ButtonB2Bplatform_Click(sender As Object, e As EventArgs) Handles ButtonB2Bplatform.Click
        Try
            Me.Hide()
            strVybranaAplikace = "OrderGenerator"
            subZapsatEvidenciAplikace("OrderGenerator")

            'kontrola nezaplacených skladovných
            subZjistiNezaplacenefaktury()

            'float jako Powerapp
            Process.Start("https://apps.powerapps.com/play/APP_ID_PLACEHOLDER?tenantId=TENANT_ID_PLACEHOLDER&skipAppMetadata=false&PID=" & strPartnerID)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ButtonOK_Click")

        Finally
            Me.Dispose()
            End
        End Try
    End Sub

    ''' <summary>
    ''' This handler and the offer handler skip the unpaid invoice check.
    ''' </summary>
    Private Sub ButtonDownloadImages_Click(sender As Object, e As EventArgs) Handles ButtonDownloadImages.Click
        Try
            Me.Hide()
            strVybranaAplikace = "ImagesGenerator"
            subZapsatEvidenciAplikace("ImagesGenerator")
            FormImagesGenerator.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ButtonOK_Click")
        End Try
    End Sub

    Private Sub ButtonOfferGenerator_Click(sender As Object, e As EventArgs) Handles ButtonOfferGenerator.Click
        Try
            Me.Hide()
            strVybranaAplikace = "OfferGenerator"
            subZapsatEvidenciAplikace("OfferGenerator")
            FormOfferGenerator.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ButtonOK_Click")
        End Try
    End Sub

    Private Sub ButtonESC_Click(sender As Object, e As EventArgs) Handles ButtonESC.Click
        ' Only Yes ends the process. No leaves the menu open. The prompt language follows
        ' PrelozitDoCZ.
        If MsgBox(If(PrelozitDoCZ = True, "Opravdu ukončit SELTALIO ?", "Are you sure to quit SELTALIO ?"), vbYesNo + vbQuestion, "SELTALIO") = MsgBoxResult.Yes Then
            Me.Dispose()
            End
        End If

    End Sub

    ''' <summary>
    ''' Replaces the main INI with a file the user picks and rereads it. If the dialog is cancelled,
    ''' nothing changes. If Dealer.ini exists, account data still comes from it, and only the
    ''' partner ID and price code come from the new file. Captions are not retranslated, because
    ''' that happens only in Load.
    ''' </summary>
    Private Sub ButtonUpdateINI_Click(sender As Object, e As EventArgs) Handles ButtonUpdateINI.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            OpenFileDialog1.FileName = "*.ini"
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                Dim zdrojINI As String = OpenFileDialog1.FileName
                'nejprve vymazat SeltaLio.ini
                If System.IO.File.Exists(KorenovaSlozka & "\SeltaLio.ini") Then
                    System.IO.File.Delete(KorenovaSlozka & "\SeltaLio.ini")
                    Application.DoEvents()
                End If
                'přesun
                FileCopy(zdrojINI, KorenovaSlozka & "\SeltaLio.ini")
                Application.DoEvents()
                'načíst hodnoty přes subZjistitUzivateleAJazyk
                subZjistitUzivateleAJazyk()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ButtonUpdateINI_Click")
        Finally
            ' Finally restores the cursor even when the copy or the reread throws.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ButtonOpenSharepoint_Click(sender As Object, e As EventArgs) Handles ButtonOpenSharepoint.Click
        Process.Start("https://tenant.sharepoint.example")
    End Sub

    ''' <summary>
    ''' Does nothing when Dealer.ini exists. Otherwise it queries B2B_unpaid_invoices for rows whose
    ''' KLIC_ODB equals the dealer key. With zero rows it returns quietly. With one or more it shows
    ''' FormFaktury modally for that dealer.
    ''' </summary>
    Private Sub subZjistiNezaplacenefaktury()

        Try

            'do neprodavaného zboží se může dostat přes Dealer.ini ukrytím nezabalí se do INI pro FLOAT a vyřešeno
            If Not System.IO.File.Exists(KorenovaSlozka & "\Dealer.ini") Then
                ' Runs on SharepointContext as left by subZapsatEvidenciAplikace, which both
                ' calling handlers run just before.
                Dim oList As List = SharepointContext.Web.Lists.GetByTitle("B2B_unpaid_invoices")
                ' CInt normalises the key, so "00123" is sent as 123. A non-numeric key throws,
                ' and the Catch below reports it. RecursiveAll also matches items stored in
                ' folders.
                Dim oQuery As New CamlQuery() With {
                .ViewXml = "<View Scope='RecursiveAll'><Query><Where><Eq><FieldRef Name='KLIC_ODB'/><Value Type='Number'>" & CStr(CInt(strDealerKlic)) & "</Value></Eq></Where></Query></View>"
                    }
                Dim oListItems As ListItemCollection = oList.GetItems(oQuery)
                SharepointContext.Load(oListItems)
                SharepointContext.ExecuteQuery()

                If oListItems.Count = 0 Then Exit Sub
                FormFaktury.Tag = strDealerKlic
                ' The label reads as "name [key]", for example "A [123]".
                FormFaktury.LabelCustomerName.Text = strJmenoUzivatele & " [" & strDealerKlic & "]"
                FormFaktury.CheckBoxDealerVersion.Checked = False 'nepřihlašovat k Velkoobchodu
                FormFaktury.ShowDialog()

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subZjistiNezaplacenefaktury")
        End Try

    End Sub

    ''' <summary>
    ''' Reads the account from Dealer.ini if present, else from the main INI. Reads the partner ID
    ''' and price code always from the main INI. Then tries to sign in to SharePoint and falls back
    ''' to DEMO mode on any failure.
    ''' </summary>
    Private Sub subZjistitUzivateleAJazyk()

        Dim strJmeno As String
        Dim strHeslo As String
        Try
            Dim zdrojINI As String
            If System.IO.File.Exists(KorenovaSlozka & "\Dealer.ini") Then
                zdrojINI = KorenovaSlozka & "\Dealer.ini"
            Else
                zdrojINI = KorenovaSlozka & "\SeltaLio.ini"
            End If

            Using sr As New StreamReader(zdrojINI)
                strDealerPrvniRadek = Trim(sr.ReadLine)
                'v ini MUSÍ být uloženo JMENO, HESLO a KLIC ve formě {odberatel : JMENO, HESLO} a {klic_odb : KLÍČ}
                If strDealerPrvniRadek.Contains(",") Then
                    ' With first line "odberatel:A, u, p", element 0 "A" is the display name, 1
                    ' "u" the login and 2 "p" the password. Fewer than three fields throws and
                    ' lands in the Catch, which switches to DEMO mode.
                    Dim strDealerRozdel() As String = Split(strDealerPrvniRadek.Replace("odberatel:", ""), ",")
                    strJmenoUzivatele = Trim(strDealerRozdel(0)) 'jméno uživatele pro evidenci přihlášení do FLOAT
                    strJmeno = Trim(strDealerRozdel(1))
                    strHeslo = Trim(strDealerRozdel(2))
                    TextBoxName.Text = strJmeno
                    TextBoxPassword.Text = strHeslo
                    ' If the second line is missing, ReadLine returns Nothing and Replace throws,
                    ' which also leads to DEMO mode.
                    strDealerKlic = Trim(sr.ReadLine.Replace("klic_odb:", ""))
                Else
                    MsgBox(If(PrelozitDoCZ = True, "Chybí informace o účtu pro přihlášení", "Missing account informations"), vbInformation, "SELTALIO")
                    End
                End If
            End Using

            'číst licenci a jazyk, v případě dat. vzorků není další radek (titulek) a objeví se nespávná licence, ale nezáleží na tom tak se načte,  
            Using sr As New StreamReader(KorenovaSlozka & "\SeltaLio.ini")
                'přeskoč první řádek s titulkem
                sr.ReadLine()
                strPartnerID = Trim(sr.ReadLine.Replace("klic_odb:", ""))
                strDealerKodCeny = Trim(sr.ReadLine.Replace("kod_ceny:", ""))

                ' Each known price code sets the language, appends it to the version label and
                ' enables the B2B button. An unknown code gives EN, disables the button and leaves
                ' the label unchanged.
                Select Case strDealerKodCeny
                    Case "VOC"
                        strJazykovaVerze = "CZ"
                        LabelVerze.Text = LabelVerze.Tag + " - " + strJazykovaVerze
                        ButtonB2Bplatform.Enabled = True
                    Case "NVC"
                        strJazykovaVerze = "DE"
                        LabelVerze.Text = LabelVerze.Tag + " - " + strJazykovaVerze
                        ButtonB2Bplatform.Enabled = True
                    Case "EVC"
                        strJazykovaVerze = "EN"
                        LabelVerze.Text = LabelVerze.Tag + " - " + strJazykovaVerze
                        ButtonB2Bplatform.Enabled = True
                    Case "PVC"
                        strJazykovaVerze = "PL"
                        LabelVerze.Text = LabelVerze.Tag + " - " + strJazykovaVerze
                        ButtonB2Bplatform.Enabled = True
                    Case "SVC"
                        strJazykovaVerze = "SK"
                        LabelVerze.Text = LabelVerze.Tag + " - " + strJazykovaVerze
                        ButtonB2Bplatform.Enabled = True
                    Case Else
                        strJazykovaVerze = "EN"
                        ButtonB2Bplatform.Enabled = False
                End Select

            End Using

            'pokud se přihlášení do SP ani po opakovaných pokusech nepodaří tak vyhozen na DEMO-VERZI
            For x As Byte = 0 To 5
                ' Byte 0 To 5 makes six attempts. The first success returns and leaves DEMOVERZE
                ' untouched.
                If fceKontrolaPristupNaSharepoint(strJmeno, strHeslo) = True Then
                    Exit Sub
                End If
            Next

            ' After six failures, the B2B button is enabled even if an unknown price code disabled
            ' it above.
            TextBoxName.Text = ""
            TextBoxPassword.Text = "DEMO version"
            ButtonB2Bplatform.Enabled = True
            DEMOVERZE = True

        Catch ex As Exception
            ' Any exception, such as a missing file or a short line, ends here with English
            ' language and DEMO mode.
            MsgBox(If(PrelozitDoCZ = True, "Chybí soubor INI - FLOAT se spustí v DEMO režimu", "Missing INI file - FLOAT will run in DEMO mode."), vbInformation, "SELTALIO")
            TextBoxPassword.Text = "DEMO version"
            ButtonB2Bplatform.Enabled = True
            strJazykovaVerze = "EN"
            DEMOVERZE = True
        End Try

    End Sub

    ''' <summary>
    ''' Points the global SharePointURL at the fixed internal site before connecting. It then adds
    ''' one FLOAT_USERS item per launch. Verze holds the label text, including any language suffix.
    ''' </summary>
    Private Sub subZapsatEvidenciAplikace(VybranaAplikace As String)
        Try
            SharePointURL = "https://tenant.sharepoint.example/sites/INTERNAL"
            subPripojitSharepoint()
            Dim oList As List = SharepointWeb.Lists.GetByTitle("FLOAT_USERS")
            Dim itemCreateInfo As New ListItemCreationInformation()
            Dim oListItem As ListItem = oList.AddItem(itemCreateInfo)
            oListItem("Title") = strJmenoUzivatele
            oListItem("Verze") = LabelVerze.Text
            oListItem("Aplikace") = VybranaAplikace
            oListItem.Update()
            ' Nothing reaches the server until ExecuteQuery. Failures are shown here and not
            ' rethrown to the caller.
            SharepointContext.ExecuteQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subZapsatEvidenciAplikace")
        End Try

    End Sub

End Class
