Imports System.Resources
Imports System.Reflection
Imports Microsoft.SharePoint.Client.Utilities
Imports Microsoft.SharePoint.Client
Imports System.Security

Module ModuleGlobal

    'Resourceke pro CZ a EN verzi:
    Public ReadOnly JazykEN As New System.Resources.ResourceManager("SeltaLio.jazyk-en", Assembly.GetExecutingAssembly())
    Public ReadOnly JazykCZ As New System.Resources.ResourceManager("SeltaLio.jazyk-cz", Assembly.GetExecutingAssembly())
    Public PrelozitDoCZ As Boolean = False 'default je EN verze
    Public SharePointURL As String = "https://company.sharepoint.example/sites/INTERNAL"
    ''' <summary>
    ''' KorenovaSlozka is read from the settings once, when the module is first used, and
    ''' strSlozkaObrazku is built from it at that same moment. A root of "C:\Data" gives
    ''' "C:\Data\ICO", and assigning KorenovaSlozka later does not change the icon folder.
    ''' </summary>
    Public KorenovaSlozka As String = My.Settings.KorenovaSlozka
    Public strSlozkaObrazku As String = KorenovaSlozka & "\ICO"

    ''' <summary>
    ''' SharepointContext and SharepointWeb are shared by every SharePoint routine below.
    ''' subPripojitSharepoint or fceKontrolaPristupNaSharepoint must run successfully before
    ''' subDownloadSoubor or subUploadSoubor use them.
    ''' </summary>
    Public SharepointContext As ClientContext
    Public SharepointWeb As Web

    Public strVystupniSoubor As String
    Public strJmenoSharepointSouboru As String
    Public strVystupniSouborHTML As String
    ''' <summary>
    ''' strVybranaAplikace, strDealerID and strJmenoUzivatele are written as metadata onto each file
    ''' uploaded by subUploadSoubor.
    ''' </summary>
    Public strVybranaAplikace As String 'sem se uloží DORBERIA,SILVER, nebo kód dealera
    Public bolDealerVerze As Boolean = False 'V RozpisuDoc() závisí zda bude zobrazena dealerská verze odkazů

    Public SouborStockStatus As String
    Public strCestaObrazku As String
    Public strKlicObrazku As String

    Public strVysledekDialogu As String

    Public strDealerPrvniRadek As String
    Public strDealerJmeno As String
    Public strDealerKlic As String
    Public strDealerID As String
    Public strDealerKlicPartnera As String
    Public strDealerKodCeny As String

    Public i As Integer
    Public strJmenoUzivatele As String 'uživatel počítače
    Public strDealerINI As String
    Public strJazykovaVerze As String 'CZ nebo SK
    Public strPartnerID As String

    Public DEMOVERZE As Boolean = False
    ''' <summary>
    ''' DatumExpedice starts as today's date with no time part and is stored in the DeliveryDate
    ''' column of each upload.
    ''' </summary>
    Public DatumExpedice As Date = Now.Date
    ''' <summary>
    ''' Copies the stored password into a SecureString one character at a time and forces TLS 1.2.
    ''' It then opens a context on SharePointURL and loads the web to prove the login works. On
    ''' failure only a message box appears, so the shared context may be assigned but unusable.
    ''' </summary>
    Public Sub subPripojitSharepoint()
        Try
            Dim strUsername, strPassword As String
            strUsername = My.Settings.JmenoINTERNAL
            strPassword = My.Settings.HesloINTERNAL
            Dim securePassword As New SecureString
            For Each c As Char In strPassword
                securePassword.AppendChar(c)
            Next
            ' ServicePointManager.SecurityProtocol is process-wide, so this also applies to every
            ' later HttpWebRequest made by the update and image downloads.
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
            SharepointContext = New ClientContext(SharePointURL)
            SharepointContext.Credentials = New SharePointOnlineCredentials(strUsername, securePassword)
            SharepointContext.RequestTimeout = 10 * 60 * 1000 '600'000 milisekund je deset minut
            SharepointWeb = SharepointContext.Web
            SharepointContext.Load(SharepointWeb)
            ' Load only queues the request; ExecuteQuery is the single round trip, so bad
            ' credentials or connection problems surface here.
            SharepointContext.ExecuteQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "subPripojitSharepoint")
        End Try
    End Sub

    ''' <summary>
    ''' Checks the given name and password with the same steps as subPripojitSharepoint, but against
    ''' the site root and with the default request timeout. Returns True on success and False after
    ''' a message on any failure. It overwrites the shared context, so later calls use this
    ''' root-site context until subPripojitSharepoint runs again.
    ''' </summary>
    Public Function fceKontrolaPristupNaSharepoint(strJmeno As String, strHeslo As String) As Boolean
        Try
            Dim securePassword As New SecureString
            For Each c As Char In strHeslo
                securePassword.AppendChar(c)
            Next
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
            SharepointContext = New ClientContext("https://company.sharepoint.example")
            SharepointContext.Credentials = New SharePointOnlineCredentials(strJmeno, securePassword)
            SharepointWeb = SharepointContext.Web
            SharepointContext.Load(SharepointWeb)
            SharepointContext.ExecuteQuery()
            Return True
        Catch ex As Exception
            MsgBox(If(PrelozitDoCZ, "Nelze se přihlásit.", "Cannot login to DORBERIA.") & vbCrLf &
                  If(PrelozitDoCZ, "Neplatné jméno/heslo nebo problém s internetovým připojením.", "Invalid Account or problem with internet connectivity.") & vbCrLf & vbCrLf &
                  If(PrelozitDoCZ, "FLOAT se spustí v DEMO režimu.", "FLOAT will run in DEMO mode."), vbOKOnly + vbInformation, "SELTALIO")
            ' The message announces DEMO mode, but this function does not set DEMOVERZE; the
            ' caller must act on the False result.
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Decides whether an update exists by comparing the local SeltaLio.exe write time with the
    ''' Last-Modified header at URLzdroje. Only when the remote file is newer does it download
    ''' NewVersion.exe and then SeltaLioAktualizace.exe from a derived URL. Returns True only when
    ''' both files were saved; any exception shows the "no updates" message and returns False.
    ''' </summary>
    Public Function fceKontrolaAktualizace(URLzdroje As String) As Boolean
        Try
            Dim targetFile As String = KorenovaSlozka & "\NewVersion.exe"
            'Pokud je NewVersion.exe z předcházející kontroly aktualizace  ve složce, smazat jej, protože je nová verze a zde ji stáhnu pod stejným názvem:
            If IO.File.Exists(targetFile) Then
                IO.File.Delete(targetFile)
                System.Windows.Forms.Application.DoEvents()
            End If
            Dim request As System.Net.HttpWebRequest
            Dim response As System.Net.HttpWebResponse
            request = DirectCast(Net.WebRequest.Create(URLzdroje), System.Net.HttpWebRequest)
            response = DirectCast(request.GetResponse(), System.Net.HttpWebResponse)

            Dim FileDateExePuvodni As Date = System.IO.File.GetLastWriteTime(KorenovaSlozka & "\SeltaLio.exe")
            Dim FileDateExeSharepoint As Date = response.LastModified
            ' Both times are formatted as yyyyMMddHHmm so that string comparison is chronological
            ' and seconds are ignored. A local file written in the same minute as the remote one
            ' therefore counts as up to date.
            If Format(FileDateExePuvodni, "yyyyMMddHHmm") >= Format(FileDateExeSharepoint, "yyyyMMddHHmm") Then
                response.Close()
                Return False
            End If
            If (response.StatusCode = System.Net.HttpStatusCode.OK OrElse response.StatusCode = System.Net.HttpStatusCode.MovedPermanently OrElse response.StatusCode = System.Net.HttpStatusCode.Found) AndAlso response.ContentType.StartsWith("application/", StringComparison.OrdinalIgnoreCase) Then

                Using responseStream = response.GetResponseStream()
                    Using fs = System.IO.File.OpenWrite(targetFile)
                        ' Reads in 4096-byte chunks until Read returns 0. The final Write with 0
                        ' bytes writes nothing, so the file ends up exactly the length of the
                        ' stream.
                        Dim buffer = New Byte(4095) {}
                        Dim bytesRead As Integer

                        Do
                            bytesRead = responseStream.Read(buffer, 0, buffer.Length)
                            fs.Write(buffer, 0, bytesRead)
                        Loop While (bytesRead <> 0)
                        fs.Close()
                    End Using
                    responseStream.Close()
                End Using
            Else
                ' Nothing was saved, so there is no update to start.
                response.Close()
                Return False
            End If

            'Ulozit jako NewVersion.exe:
            System.Windows.Forms.Application.DoEvents()


            'Stáhnout i soubor
            Dim targetFileAktualizace = KorenovaSlozka & "\SeltaLioAktualizace.exe"

            'Pokud je SeltaLioAktualizace.exe z předcházející kontroly aktualizace  ve složce, smazat jej, protože je nová verze a zde ji stáhnu pod stejným názvem:
            If IO.File.Exists(targetFileAktualizace) Then
                IO.File.Delete(targetFileAktualizace)
                System.Windows.Forms.Application.DoEvents()
            End If

            'Teď stáhnout i soubor aktualizace
            URLzdroje = URLzdroje.Replace("SeltaLio", "SeltaLioAktualizace")
            request = DirectCast(Net.WebRequest.Create(URLzdroje), System.Net.HttpWebRequest)
            response = DirectCast(request.GetResponse(), System.Net.HttpWebResponse)
            If (response.StatusCode = System.Net.HttpStatusCode.OK OrElse response.StatusCode = System.Net.HttpStatusCode.MovedPermanently OrElse response.StatusCode = System.Net.HttpStatusCode.Found) AndAlso response.ContentType.StartsWith("application/", StringComparison.OrdinalIgnoreCase) Then
                Using responseStream = response.GetResponseStream()
                    Using fs = System.IO.File.OpenWrite(targetFileAktualizace)
                        Dim buffer = New Byte(4095) {}
                        Dim bytesRead As Integer
                        Do
                            bytesRead = responseStream.Read(buffer, 0, buffer.Length)
                            fs.Write(buffer, 0, bytesRead)
                        Loop While (bytesRead <> 0)
                        fs.Close()
                    End Using
                    responseStream.Close()
                End Using
            Else
                ' Nothing was saved, so there is no update to start.
                response.Close()
                ' If this second download is rejected, NewVersion.exe from the first step stays on
                ' disk while the function reports False.
                Return False
            End If

            System.Windows.Forms.Application.DoEvents()
            Return True
        Catch ex As Exception
            MsgBox(If(PrelozitDoCZ, "Nejsou dostupné žádné aktualizace.", "No updates available."), vbInformation, If(PrelozitDoCZ, "Kontrola aktualizací", "Check for updates"))
            Return False

        End Try
    End Function
    ''' <summary>
    ''' Builds the web address from the AdresaObrazku setting, the size folder and the item number
    ''' with spaces removed. The local name keeps the spaces and appends the size unless it is
    ''' "ico". For "AB 12" with "ico", the request is …ico/mid-AB12.jpg and the file is
    ''' "&lt;folder&gt;\AB 12.jpg"; with "big" the file is "&lt;folder&gt;\AB 12big.jpg". The
    ''' strSlozkaObrazku parameter hides the module field of the same name.
    ''' </summary>
    Public Function fceStahnoutObrazek(ByVal strCisloSortimentu As String, ByVal strVelikost As String, ByVal strSlozkaObrazku As String) As String
        Try
            Dim strURL As String = My.Settings.AdresaObrazku & strVelikost & "/mid-" & Replace(strCisloSortimentu, " ", "") & ".jpg"
            Dim targetFile As String = strSlozkaObrazku & "\" & strCisloSortimentu & If(strVelikost = "ico", "", strVelikost) & ".jpg"
            ' An existing local file is reused without contacting the server, so a cached image is
            ' never refreshed.
            If IO.File.Exists(targetFile) Then
                GoTo Hotovo
            End If

            Dim request As System.Net.HttpWebRequest
            Dim response As System.Net.HttpWebResponse
            request = DirectCast(Net.WebRequest.Create(strURL), System.Net.HttpWebRequest)
            response = DirectCast(request.GetResponse(), System.Net.HttpWebResponse)

            ' When the response is not an image nothing is written, yet the same path is still
            ' returned below, so callers may receive a path to a file that does not exist.
            If (response.StatusCode = System.Net.HttpStatusCode.OK OrElse response.StatusCode = System.Net.HttpStatusCode.MovedPermanently OrElse response.StatusCode = System.Net.HttpStatusCode.Found) AndAlso response.ContentType.StartsWith("image", StringComparison.OrdinalIgnoreCase) Then

                Using responseStream = response.GetResponseStream()
                    Using fs = System.IO.File.OpenWrite(targetFile)
                        Dim buffer = New Byte(4095) {}
                        Dim bytesRead As Integer

                        Do
                            bytesRead = responseStream.Read(buffer, 0, buffer.Length)
                            fs.Write(buffer, 0, bytesRead)
                        Loop While (bytesRead <> 0)
                        fs.Close()
                    End Using
                    responseStream.Close()
                End Using
            End If
            ' The request and response are released whether or not the image was saved.
            request.Abort()
            response.Close()

Hotovo:
            fceStahnoutObrazek = targetFile
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & strCisloSortimentu & vbCrLf & My.Settings.AdresaObrazku & strVelikost & "/mid-" & strCisloSortimentu & ".jpg", vbCritical + vbOKOnly, "Chyba - fceStahnoutObrazek")
            ' The return value was never assigned on this path, so the function returns Nothing
            ' after the error message.
            GoTo Konec
        End Try
Konec:
    End Function
    ''' <summary>
    ''' Streams the file at the given server-relative URL through the shared context into a local
    ''' file. File.Create replaces any existing file of that name. Errors are only reported in a
    ''' message box, so the caller cannot tell whether the download succeeded.
    ''' </summary>
    Public Sub subDownloadSoubor(strServerRelativeURL As String, strStazenySoubor As String)
        Try
            Dim FileInfo As FileInformation = File.OpenBinaryDirect(SharepointContext, strServerRelativeURL)
            Dim localStream As System.IO.Stream = System.IO.File.Create(strStazenySoubor)
            Using (localStream)
                Using (FileInfo.Stream)
                    FileInfo.Stream.CopyTo(localStream)
                End Using
            End Using
            localStream.Close()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "subDownloadSoubor")
        End Try
    End Sub
    ''' <summary>
    ''' Asks for a confirmation email, offering the first line of HISTORY\email.ini (minus its
    ''' "email:" prefix) as the default, and saves the answer back. It then uploads the local file,
    ''' overwriting any same-named file in SharePointURL &amp; strSPSCesta. Finally it fills the
    ''' item's metadata from the parameters and module globals and commits it in a second round
    ''' trip.
    ''' </summary>
    Public Sub subUploadSoubor(strSPSCesta As String, strJmenoSouboru As String, strJmenoSharepointSouboru As String, Odberatel As String, Klic_odb As Integer, Kod_ceny As String, Sklad As String, TypObjednavky As String, ZpusobPlatby As String)
        Try
            Dim strEmail As String
            Dim soubor As String = KorenovaSlozka & "\HISTORY\email.ini"
            If System.IO.Directory.Exists(KorenovaSlozka & "\HISTORY") = False Then
                System.IO.Directory.CreateDirectory(KorenovaSlozka & "\HISTORY")
            End If
            If System.IO.File.Exists(soubor) Then
                Using vstupniSoubor As New System.IO.StreamReader(soubor)
                    strEmail = Trim(vstupniSoubor.ReadLine)
                    strEmail = strEmail.Replace("email:", "")
                End Using
            End If
            ' InputBox returns an empty string when cancelled; that empty value is still saved to
            ' the ini file and uploaded.
            strEmail = InputBox(If(PrelozitDoCZ, "Zadejte email pro potvrzení objednávky", "Please, enter your email for order confirmation"), "SELTALIO - EMAIL:", strEmail)
            Using novysoubor As New System.IO.StreamWriter(soubor, False)
                novysoubor.WriteLine("email:" & strEmail)
            End Using
            Dim folder As Folder = SharepointContext.Web.GetFolderByServerRelativeUrl(SharePointURL & strSPSCesta)
            Dim fcI As New FileCreationInformation
            fcI.Content = System.IO.File.ReadAllBytes(strJmenoSouboru)
            fcI.Url = strJmenoSharepointSouboru
            fcI.Overwrite = True
            Dim uploadFile As File = folder.Files.Add(fcI)
            SharepointContext.Load(uploadFile)
            ' The first ExecuteQuery creates the file on the server; only afterwards does
            ' ListItemAllFields refer to an existing list item whose columns can be set.
            SharepointContext.ExecuteQuery()
            Dim item As ListItem = uploadFile.ListItemAllFields
            item.Item("odberatel") = Odberatel
            item.Item("klic_odb") = Klic_odb
            item.Item("kod_ceny") = Kod_ceny
            item.Item("sklad") = Sklad
            item.Item("typ_obj") = TypObjednavky
            item.Item("Aplikace") = strVybranaAplikace
            item.Item("Dealer_ID") = strDealerID
            item.Item("Vytvoril") = strJmenoUzivatele
            item.Item("email") = strEmail
            item.Item("ZpusobPlatby") = ZpusobPlatby
            item.Item("DeliveryDate") = DatumExpedice

            ' An order whose price code is "INVALID" is uploaded already flagged as processed in
            ' the Zpracovano column.
            If Kod_ceny = "INVALID" Then
                item.Item("Zpracovano") = True
            End If
            item.Update()
            ' The second round trip commits all the column values set on the item above in one
            ' Update.
            SharepointContext.ExecuteQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "subUploadSoubor to Sharepoint")
        End Try
    End Sub
    ''' <summary>
    ''' Configures the default FormVyber instance and shows it modally. Tag carries the calling
    ''' form's name and GroupBoxInfo.Tag carries the mode ("STOCK" or "ORDER"), so the dialog can
    ''' tell what it is choosing for.
    ''' </summary>
    Public Sub subVyberSkladNeboTypObjednavky(strHodnoty() As String, strCo As String, strJmenoFormu As String)
        Dim strNadpis As String
        Try
            Dim strKomise As String = If(PrelozitDoCZ, " - Komise", " - Commission Stock")
            Dim strHlavniSklad As String = If(PrelozitDoCZ, "001 - Hlavní sklad", "001 - Main Stock")
            Select Case strCo
                Case "STOCK"
                    strNadpis = If(PrelozitDoCZ, "VÝBĚR SKLADU", "STOCK SELECTION")
                Case "ORDER"
                    strNadpis = If(PrelozitDoCZ, "VÝBĚR TYPU OBJEDNÁVKY", "ORDER SELECTION")
            End Select
            ' In STOCK mode strHodnoty must hold at least two codes. With 3 or 4 codes extra radio
            ' buttons are shown and the height grows by 40 per extra row; any other length keeps
            ' two buttons at height 220.
            With My.Forms.FormVyber
                .Tag = strJmenoFormu
                .Height = 220
                .GroupBoxInfo.Text = strNadpis
                .GroupBoxInfo.Tag = strCo
                Select Case strCo
                    Case "STOCK"
                        ' Code "001" is shown as the main stock and any other code gets the
                        ' commission suffix, e.g. "005" becomes "005 - Commission Stock" in
                        ' English.
                        .RadioButton1.Text = IIf(strHodnoty(0) = "001", strHlavniSklad, strHodnoty(0) & strKomise)
                        .RadioButton2.Text = IIf(strHodnoty(1) = "001", strHlavniSklad, strHodnoty(1) & strKomise)
                        Select Case strHodnoty.Length
                            Case 3
                                .Height = 260
                                .RadioButton3.Text = IIf(strHodnoty(2) = "001", strHlavniSklad, strHodnoty(2) & strKomise)
                                .RadioButton3.Visible = True
                            Case 4
                                .Height = 300
                                .RadioButton3.Text = IIf(strHodnoty(2) = "001", strHlavniSklad, strHodnoty(2) & strKomise)
                                .RadioButton3.Visible = True
                                .RadioButton4.Text = IIf(strHodnoty(3) = "001", strHlavniSklad, strHodnoty(3) & strKomise)
                                .RadioButton4.Visible = True
                        End Select
                    Case "ORDER"
                        .RadioButton1.Text = If(PrelozitDoCZ, "Běžná objednávka", "Reorder")
                        .RadioButton2.Text = If(PrelozitDoCZ, "Předobjednávka", "Preorder")
                End Select
                .ShowDialog()
            End With
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "subVyberSkladNBeboTypObjednavky")
        End Try
    End Sub
End Module

    ''' <summary>
    ''' Orders ListViewItem objects by the text of one sub-item, compared without regard to case.
    ''' The direction comes from Order, and SortColumn selects which sub-item is compared.
    ''' </summary>
    Public Class ListViewColumnSorter
        Implements IComparer

        Private ColumnToSort As Integer
        Private OrderOfSort As SortOrder
        Private ObjectCompare As CaseInsensitiveComparer

        ''' <summary>
        ''' The defaults are column 0 and SortOrder.None; with None, Compare returns 0 for every
        ''' pair until Order is set.
        ''' </summary>
        Public Sub New()

            ' Initialize the column to 0.
            ColumnToSort = 0

            ' Initialize the sort order to 'none'.
            OrderOfSort = SortOrder.None

            ' Initialize the CaseInsensitiveComparer object.
            ObjectCompare = New CaseInsensitiveComparer()
        End Sub
        ''' <summary>
        ''' Both arguments must be ListViewItem objects having a sub-item at ColumnToSort; index 0
        ''' is the item's own text.
        ''' </summary>
        Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare

            Dim compareResult As Integer
            Dim listviewX, listviewY As ListViewItem

            ' Cast the objects to be compared to ListViewItem.
            listviewX = CType(x, ListViewItem)
            listviewY = CType(y, ListViewItem)

            ' Compare the two items.
            compareResult = ObjectCompare.Compare(listviewX.SubItems(ColumnToSort).Text, listviewY.SubItems(ColumnToSort).Text)

            ' Calculate the return value.
            If (OrderOfSort = SortOrder.Ascending) Then
                Return compareResult
            ElseIf (OrderOfSort = SortOrder.Descending) Then
                ' Negating the result reverses the order for descending sorts.
                Return -compareResult
            Else
                Return 0
            End If

        End Function

        ''' <summary>
        ''' SortColumn is an index into SubItems, so 0 sorts by the item's own text.
        ''' </summary>
        Property SortColumn() As Integer
            Set(Value As Integer)
                ColumnToSort = Value
            End Set
            Get
                Return ColumnToSort
            End Get
        End Property
        Property Order() As SortOrder
            Set(Value As SortOrder)
                OrderOfSort = Value
            End Set
            Get
                Return OrderOfSort
            End Get
        End Property
    End Class
