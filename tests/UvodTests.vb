Imports SeltaLio

''' <summary>FormUvod's jobs: start, update check, sign-in and language, records, invoices, INI.</summary>
Public Class UvodTests

    ''' <summary>An update server whose SeltaLio.exe (or .txt, served as text) is newer or older than the one in the root.</summary>
    Private Shared Sub UpdateServer(newer As Boolean, Optional extension As String = ".exe")
        ' The update folder is a sibling of Root, so any NewVersion.exe or SeltaLioAktualizace.exe
        ' found in Root afterwards can only have arrived through the update check.
        Dim folder = Path.Combine(Root, "..", "update")
        Directory.CreateDirectory(folder)
        ' The program and its updater are published under the same extension, and each file's text
        ' is "published " plus its own name, so tests can tell which downloaded file came from
        ' which source.
        For Each name In {"SeltaLio" & extension, "SeltaLioAktualizace" & extension}
            IO.File.WriteAllText(Path.Combine(folder, name), "published " & name)
            ' Only the timestamp differs between newer and older releases: newer:=True stamps both
            ' files one day after the current time, newer:=False one day before.
            IO.File.SetLastWriteTime(Path.Combine(folder, name), Now.AddDays(If(newer, 1, -1)))
        Next
        ' The setting points at the program file alone, yet the update check test expects the
        ' updater beside it to be fetched as well.
        Setting("AdresaAktualizace", Serve(folder) & "SeltaLio" & extension)
    End Sub

    Private Shared Sub WriteIni(name As String, ParamArray lines As String())
        ' Each argument becomes one line, for example "klic_odb:1001", and a file of the same name
        ' already in Root is overwritten.
        IO.File.WriteAllLines(Path.Combine(Root, name), lines)
    End Sub

    <Fact>
    Sub StartShowsFormUvodSignedInFromTheIni()
        NewRoot("SeltaLio.ini")
        ' The server holds an older release, so starting must not download anything, which the
        ' check for NewVersion.exe below confirms.
        UpdateServer(newer:=False)
        Run(Sub()
                Dim main = StartProgram()
                Assert.True(main.Visible)
                ' Once signed in, all four application buttons must be both visible and enabled.
                Assert.All({main.ButtonOrderUpload, main.ButtonB2Bplatform, main.ButtonDownloadImages, main.ButtonOfferGenerator}, Sub(b) Assert.True(b.Visible AndAlso b.Enabled))
                Assert.Equal("NAHRÁT SOUBOR OBJEDNÁVKY", main.ButtonOrderUpload.Text)
                Assert.Equal("shop@partner.example", main.TextBoxName.Text)
                Assert.Equal("Heslo123", main.TextBoxPassword.Text)
                ' The text after " - " follows the INI's price code, as the price-code theory
                ' below shows for VOC, EVC and XYZ.
                Assert.EndsWith(" - CZ", main.LabelVerze.Text)
                Assert.False(DEMOVERZE)
            End Sub)
        ' An empty message list means sign-in and the update check finished without raising any
        ' message.
        Assert.Empty(Messages)
        Assert.False(IO.File.Exists(Path.Combine(Root, "NewVersion.exe")))
        ' The service accounts come from the config file; the program holds none of them.
        Dim program = BitConverter.ToString(IO.File.ReadAllBytes(GetType(FormUvod).Assembly.Location))
        For Each account In {"user@company.example", "<password>", "user@tenant.example", "YOUR_PASSWORD", "<username>", "<PASSWORD>"}
            Assert.DoesNotContain(BitConverter.ToString(Text.Encoding.Unicode.GetBytes(account)), program)
        Next
    End Sub

    <Fact>
    Sub UpdateCheckDownloadsOnlyANewerRelease()
        NewRoot()
        UpdateServer(newer:=False)
        ' With an older release on the server, the check returns False and writes nothing into
        ' Root.
        Assert.False(fceKontrolaAktualizace(Global.SeltaLio.My.MySettings.Default.AdresaAktualizace))
        Assert.False(IO.File.Exists(Path.Combine(Root, "NewVersion.exe")))

        UpdateServer(newer:=True)
        ' A newer release makes the check return True. It saves the program as NewVersion.exe and
        ' the updater under its own name, each holding the published text.
        Assert.True(fceKontrolaAktualizace(Global.SeltaLio.My.MySettings.Default.AdresaAktualizace))
        Assert.Equal("published SeltaLio.exe", IO.File.ReadAllText(Path.Combine(Root, "NewVersion.exe")))
        Assert.Equal("published SeltaLioAktualizace.exe", IO.File.ReadAllText(Path.Combine(Root, "SeltaLioAktualizace.exe")))

        ' A newer release with a .txt name, served as text, still yields False and no
        ' NewVersion.exe.
        UpdateServer(newer:=True, extension:=".txt")
        Assert.False(fceKontrolaAktualizace(Global.SeltaLio.My.MySettings.Default.AdresaAktualizace))
        Assert.False(IO.File.Exists(Path.Combine(Root, "NewVersion.exe")))
    End Sub

    ''' <summary>
    ''' Each row gives a price code, the expected version label, whether the platform button is
    ''' enabled and the upload caption. With the unknown code XYZ the label has no language suffix,
    ''' the platform is disabled and the caption is English.
    ''' </summary>
    <Theory>
    <InlineData("VOC", "v.0223 - CZ", True, "NAHRÁT SOUBOR OBJEDNÁVKY")>
    <InlineData("EVC", "v.0223 - EN", True, "UPLOAD ORDER-FILE")>
    <InlineData("XYZ", "v.0223", False, "UPLOAD ORDER-FILE")>
    Sub PriceCodeSetsVersionLanguageAndPlatformButton(code As String, version As String, platform As Boolean, caption As String)
        NewRoot()
        ' INI lines take the form key:value. The odberatel value holds name, e-mail and password,
        ' separated by commas.
        WriteIni("SeltaLio.ini", "odberatel:Shop,shop@partner.example,Heslo123", "klic_odb:1001", "kod_ceny:" & code)
        Run(Sub()
                Dim main = StartProgram()
                Assert.Equal(version, main.LabelVerze.Text)
                Assert.Equal(platform, main.ButtonB2Bplatform.Enabled)
                Assert.Equal(caption, main.ButtonOrderUpload.Text)
                Assert.Equal("1001", strPartnerID)
            End Sub)
    End Sub

    <Fact>
    Sub DealerIniSignsInWithTheDealerAccount()
        ' With Dealer.ini in the root beside SeltaLio.ini, the name box and the dealer globals
        ' come from the dealer account, and the program still runs in full mode.
        NewRoot("SeltaLio.ini", "Dealer.ini")
        Run(Sub()
                Dim main = StartProgram()
                Assert.Equal("dealer@partner.example", main.TextBoxName.Text)
                Assert.Equal("9001", strDealerKlic)
                Assert.Equal("Dealer Brno", strJmenoUzivatele)
            End Sub)
        Assert.False(DEMOVERZE)
    End Sub

    <Fact>
    Sub WrongPasswordEndsInDemoMode()
        NewRoot()
        WriteIni("SeltaLio.ini", "odberatel:Shop,shop@partner.example,wrong", "klic_odb:1001", "kod_ceny:EVC")
        Run(Sub()
                Dim main = StartProgram()
                ' A failed sign-in clears the name box and writes "DEMO version" into the password
                ' box, yet with price code EVC the platform button stays enabled.
                Assert.Equal("", main.TextBoxName.Text)
                Assert.Equal("DEMO version", main.TextBoxPassword.Text)
                Assert.True(main.ButtonB2Bplatform.Enabled)
            End Sub)
        Assert.True(DEMOVERZE)
        ' Exactly six messages must start with "Cannot login", so a change in that count fails the
        ' test.
        Assert.Equal(6, Messages.Where(Function(m) m.StartsWith("Cannot login")).Count())
    End Sub

    <Fact>
    Sub MissingIniRunsInDemoMode()
        NewRoot()
        Run(Sub()
                Dim main = StartProgram()
                Assert.Equal("DEMO version", main.TextBoxPassword.Text)
            End Sub)
        Assert.True(DEMOVERZE)
        ' A missing INI raises exactly this one message and no other.
        Assert.Equal({"Missing INI file - FLOAT will run in DEMO mode."}, Messages)
    End Sub

    <Fact>
    Sub ApplicationButtonRecordsItsUse()
        NewRoot("SeltaLio.ini")
        ' Every dialog is closed at once, so the click on the offer generator returns and only its
        ' usage record remains to check.
        OnDialog = Function(f)
                       f.Close()
                       Return True
                   End Function
        Run(Sub() StartProgram().ButtonOfferGenerator.PerformClick())
        ' Single requires exactly one FLOAT_USERS item for the one click.
        Dim record = ListItems("sites/INTERNAL", "FLOAT_USERS").Single()
        Assert.Equal("Obchod Praha", record("Title"))
        Assert.Equal("v.0223 - CZ", record("Verze"))
        Assert.Equal("OfferGenerator", record("Aplikace"))
    End Sub

    <Fact>
    Sub UnpaidInvoicesAreListedAndTheirNotesAndDatesSaved()
        NewRoot("SeltaLio.ini")
        Dim shown As FormFaktury = Nothing
        OnDialog = Function(f)
                       If TypeOf f IsNot FormFaktury Then f.Close() : Return True
                       shown = f
                       ' Returning False while LabelSUM still reads "..." means the invoice data
                       ' has not been shown yet, and the assertions run only after it has.
                       If shown.LabelSUM.Text = "..." Then Return False
                       With shown
                           Assert.Equal("15500.50", .LabelSUM.Text)
                           Assert.Equal("2", .LabelNumber.Text)
                           ' The first grid row is compared cell by cell, in column order, as
                           ' seven strings.
                           Assert.Equal({"CZK", "1000.00", "3000.00", "45", "FV2026-0102", "platba odeslána", "20.12.2026"},
                                        .DGInvoices.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)))
                           ' Cells 5 and 6 of the second row hold the note and the date in
                           ' dd.MM.yyyy form, and they are edited before the update button is
                           ' clicked.
                           .DGInvoices.Rows(1).Cells(5).Value = "zaplatíme v pátek"
                           .DGInvoices.Rows(1).Cells(6).Value = "24.12.2026"
                           .ButtonAktualizovat.PerformClick()
                       End With
                       Return True
                   End Function
        Run(Sub() StartProgram().ButtonOrderUpload.PerformClick())
        Assert.NotNull(shown)
        Dim items = ListItems("sites/INTERNAL", "B2B_unpaid_invoices")
        ' List order differs from grid order: grid row 1 became item 0, so 24.12.2026 is stored as
        ' 2026-12-24T00:00:00, while item 1 keeps row 0's note and 20.12.2026.
        Assert.Equal("zaplatíme v pátek", items(0)("notes"))
        Assert.Equal("2026-12-24T00:00:00", items(0)("Will_be_Paid_DATE"))
        Assert.Equal("platba odeslána", items(1)("notes"))
        Assert.Equal("2026-12-20T00:00:00", items(1)("Will_be_Paid_DATE"))
        ' The confirmation question must have been shown on the way to saving.
        Assert.Contains("Aktualizovat informace k nezeaplaceným fakturám?", Messages)
    End Sub

    <Fact>
    Sub UpdateIniReplacesSeltaLioIniAndReadsIt()
        NewRoot("SeltaLio.ini")
        ' The chosen file lies outside Root, so the copy into Root can be checked separately from
        ' the original.
        Dim chosen = Path.Combine(Root, "..", "Laden Wien.ini")
        IO.File.WriteAllLines(chosen, {"odberatel:Laden Wien,shop@partner.example,Heslo123", "klic_odb:1003", "kod_ceny:NVC"})
        OnDialog = Function(f)
                       ' In the chosen file's folder the dialog lists it among the INI files.
                       ChooseFile(f, Path.GetDirectoryName(chosen))
                       Application.DoEvents()
                       Assert.Contains("Laden Wien.ini", f.Controls.OfType(Of ListView)().Single().Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                       Return ChooseFile(f, chosen)
                   End Function
        Run(Sub()
                Dim main = StartProgram()
                main.ButtonUpdateINI.PerformClick()
                Application.DoEvents()
                ' Price code NVC from the new INI gives the DE suffix.
                Assert.Equal("v.0223 - DE", main.LabelVerze.Text)
            End Sub)
        ' SeltaLio.ini must now hold exactly the chosen file's text, and strPartnerID must come
        ' from its klic_odb line.
        Assert.Equal(IO.File.ReadAllText(chosen), IO.File.ReadAllText(Path.Combine(Root, "SeltaLio.ini")))
        Assert.Equal("1003", strPartnerID)
    End Sub

    <Fact>
    Sub OrderPlatformRecordsChecksInvoicesAndEnds()
        NewRoot("SeltaLio.ini")
        ' The platform button runs in a child process. Its exit code must be 0, and its output
        ' must mention FormFaktury.
        Dim child = RunChild("ButtonB2Bplatform")
        Assert.Equal(0, child.ExitCode)
        Assert.Contains("FORM:FormFaktury", child.Output)
        Assert.Equal("OrderGenerator", ListItems("sites/INTERNAL", "FLOAT_USERS").Single()("Aplikace"))
    End Sub

    <Fact>
    Sub QuitAsksAndEnds()
        NewRoot("SeltaLio.ini")
        ' Quitting must show the confirmation text in the child's output and exit with code 0.
        Dim child = RunChild("ButtonESC")
        Assert.Equal(0, child.ExitCode)
        Assert.Contains("Opravdu ukončit SELTALIO ?", child.Output)
    End Sub

End Class
