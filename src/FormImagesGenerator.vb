' Loads a SharePoint document library chosen by the language setting, builds three filter trees
' (category, season, model) and a master list of items with icons, then shows a filtered copy of
' that list. Tree selections and the style text box write the current filter values into three
' status-bar labels, and subFiltrujListView rebuilds ListViewFilter from ListViewAll using those
' labels. Export walks the filtered list, downloads each item's zip into a fresh folder under
' KorenovaSlozka\IMAGES, extracts the photos and writes a per-item CSV plus a combined export.csv,
' then writes and opens an HTML listing. The export loop and fceStahnoutArchiv share the
' StreamWriter fields and the counter i, so CSVsouborExport must be open before any download runs.
Imports System.ComponentModel
Imports System.IO
Imports System.IO.Compression
Imports System.Net
Imports Microsoft.SharePoint.Client

Public Class FormImagesGenerator
    ''' <summary>
    ''' Title of the SharePoint list, set in the Shown handler. It is also the path prefix used to
    ''' skip PROMO entries and to strip category paths while loading.
    ''' </summary>
    Dim SeznamPodleJazyka As String

    ''' <summary>
    ''' Per-item CSV writer, opened and closed inside fceStahnoutArchiv for each downloaded archive.
    ''' </summary>
    Dim CSVsoubor As StreamWriter
    ''' <summary>
    ''' Combined export writer, opened by subExportujPolozky before its loop; fceStahnoutArchiv
    ''' appends every row to it as well.
    ''' </summary>
    Dim CSVsouborExport As StreamWriter
    Dim strJmenoCSVsouboru As String
    ''' <summary>
    ''' Text of the "no filter" node. subFiltrujListView treats a status label holding exactly this
    ''' text as matching every item.
    ''' </summary>
    Dim All_Vse As String = "[all]"

    Private Sub FormImagesGenerator_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Load runs before Shown, so the Czech text is in All_Vse before subZjistitObsahSeznamu
        ' uses it as the key and text of the root nodes.
        If PrelozitDoCZ Then
            All_Vse = "[všechno]"
            BackgroundImage = My.Resources.pozadi_float_CZ
            Text = JazykCZ.GetString("FormImagesGenerator")
            LabelItems.Text = JazykCZ.GetString("items")
            LabelCategory.Text = JazykCZ.GetString("category")
            LabelSeason.Text = JazykCZ.GetString("season")
            ButtonExportAll.Text = JazykCZ.GetString("ButtonExportAll")
            ButtonExportSelected.Text = JazykCZ.GetString("ButtonExportSelected")
            LabelSelected1.Text = JazykCZ.GetString("selected")
            LabelSelected2.Text = JazykCZ.GetString("selected")
            LabelSelected3.Text = JazykCZ.GetString("selected")
            LabelFilter1.Text = JazykCZ.GetString("filter")
        End If
    End Sub

    Private Sub FormImagesGenerator_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Me.Cursor = Cursors.WaitCursor
            ' In the demo build both export buttons stay disabled, so nothing can be downloaded.
            If DEMOVERZE Then ButtonExportSelected.Enabled = False
            If DEMOVERZE Then ButtonExportAll.Enabled = False

            LabelInfo.Text = "connecting to DORBERIA ..."
            ' Lets the label repaint before the blocking SharePoint connection starts.
            Application.DoEvents()
            SharePointURL = "https://brand.sharepoint.example"

            'prihlášení na Sharepoint
            subPripojitSharepoint()

            ' SK uses the Czech list, and any unlisted code falls back to the English list.
            Select Case strJazykovaVerze
                Case "CZ" : SeznamPodleJazyka = "BRANDCZ"
                Case "DE" : SeznamPodleJazyka = "BRANDDE"
                Case "EN" : SeznamPodleJazyka = "BRANDEN"
                Case "PL" : SeznamPodleJazyka = "BRANDPL"
                Case "SK" : SeznamPodleJazyka = "BRANDCZ"
                Case Else : SeznamPodleJazyka = "BRANDEN"
            End Select

            ' Fills the trees and ListViewAll, and sets all three filter labels to All_Vse, so the
            ' first filter pass copies every item.
            subZjistitObsahSeznamu(SeznamPodleJazyka)

            subFiltrujListView()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "FormImagesGenerator_Shown")
        Finally
            Application.DoEvents()
            ' Runs in Finally, so the main panel appears even when loading failed.
            SplitContainerHlavni.Visible = True
            Application.DoEvents()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub FormImagesGenerator_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' Disposes the form and returns to the start form.
        MyBase.Dispose()
        FormUvod.Show()
    End Sub

    Private Sub TextBoxStyle_TextChanged(sender As Object, e As EventArgs) Handles TextBoxStyle.TextChanged
        Try
            Dim s As String

            Application.DoEvents()
            'Posunout v seznamu
            s = UCase(TextBoxStyle.Text)

            ' Under five characters, only the highlights are reset and the model filter keeps its
            ' previous value. Typing "123" changes nothing; "12345" becomes the filter.
            If Len(s) < 5 Then
                For Each uzel As TreeNode In TreeViewModel.Nodes
                    uzel.BackColor = Color.WhiteSmoke
                Next
                Exit Sub
            End If
            ' The typed text becomes the model filter even when no node starts with it.
            ToolStripStatusLabelModel.Text = s
            Application.DoEvents()
            For Each uzel As TreeNode In TreeViewModel.Nodes
                If uzel.Text.StartsWith(s) Then
                    uzel.BackColor = Color.LightGreen
                    uzel.EnsureVisible()
                Else
                    uzel.BackColor = Color.WhiteSmoke
                End If
            Next

            subFiltrujListView()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TextBoxStyle_TextChanged")
        End Try
    End Sub

    Private Sub TreeViewModel_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeViewModel.AfterSelect
        On Error Resume Next
        ' Clearing the box raises TextChanged with empty text, which only resets highlights and
        ' exits, so no second filter pass runs.
        TextBoxStyle.Text = ""
        If TreeViewModel.SelectedNode Is Nothing Then Exit Sub
        ' For a root node FullPath is just its text, so selecting the "all" node puts All_Vse back
        ' and removes the model filter.
        ToolStripStatusLabelModel.Text = TreeViewModel.SelectedNode.FullPath
        subFiltrujListView()
    End Sub

    Private Sub TreeViewCategory_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeViewCategory.AfterSelect
        On Error Resume Next
        ' The selected path is used as a prefix against each item's category column, so a category
        ' also matches items whose category text continues past it.
        ToolStripStatusLabelCategory.Text = TreeViewCategory.SelectedNode.FullPath
        subFiltrujListView()
    End Sub

    Private Sub TreeViewSeason_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeViewSeason.AfterSelect
        On Error Resume Next
        ' The season filter is a substring test against the comma-joined season column, so an item
        ' listed under several seasons matches any one of them.
        ToolStripStatusLabelSeason.Text = TreeViewSeason.SelectedNode.FullPath
        subFiltrujListView()
    End Sub

    Private Sub LinkLabelHTMLfile_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelHTMLfile.LinkClicked
        ' Opens the last generated listing through the shell's default handler.
        Process.Start("file:///" & KorenovaSlozka & "/IMAGES/export.html")
    End Sub

    Private Sub ListViewFilter_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListViewFilter.MouseDoubleClick
        Try
            Dim item As ListViewItem = ListViewFilter.SelectedItems(0)

            If item IsNot Nothing Then
                ' The same per-item folder that the export creates and fills.
                Dim sourceFolder As String = KorenovaSlozka & "\IMAGES\" & item.Text
                If Directory.Exists(sourceFolder) Then
                    Process.Start(sourceFolder)
                Else
                    MsgBox(If(PrelozitDoCZ, "Složka ", "Folder ") & sourceFolder & vbNewLine & If(PrelozitDoCZ, "neexistuje.", "doesn't exist yet."), vbInformation + vbOKOnly, "SELTALIO")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ListViewFilter_MouseDoubleClick")
        End Try

    End Sub

    Private Sub ButtonExportAll_Click(sender As Object, e As EventArgs) Handles ButtonExportAll.Click
        subExportujPolozky(False)
    End Sub

    Private Sub ButtonExportSelected_Click(sender As Object, e As EventArgs) Handles ButtonExportSelected.Click
        subExportujPolozky(True)
    End Sub

    ''' <summary>
    ''' Downloads every filtered item, or only the selected ones when bolPouzeOznacene is True. Each
    ''' item gets a clean folder, its archive, its extracted photos and CSV rows, and then the HTML
    ''' listing is produced.
    ''' </summary>
    Private Sub subExportujPolozky(bolPouzeOznacene As Boolean)
        Try
            Dim strSlozkaObrazku As String
            Dim strCestaOZIP As String
            Dim SourceFileFullName As String
            Dim sourceFolderName As String
            Dim sourceFolder As String
            Dim outputFile As String
            Dim bolVseStazeno As Boolean = True

            Me.Cursor = Cursors.WaitCursor

            sourceFolder = KorenovaSlozka & "\IMAGES"
            outputFile = sourceFolder & "\export.html"
            SourceFileFullName = sourceFolder & "\export.csv"
            ' One step per list entry plus one, so the per-item increments stay within range even
            ' when every item is exported.
            ProgressBar.Maximum = ListViewFilter.Items.Count + 1

            If Not Directory.Exists(sourceFolder) Then
                Directory.CreateDirectory(sourceFolder)
            End If

            ' export.csv is recreated each time, so AppendText starts from an empty file.
            If IO.File.Exists(SourceFileFullName) Then
                IO.File.Delete(SourceFileFullName)
            End If

            CSVsouborExport = IO.File.AppendText(SourceFileFullName)
            CSVsouborExport.AutoFlush = True

            CSVsouborExport.WriteLine("VYCHOZI,SOUBOR,POPIS,OrderFld,CISLO_MODELU_ZKR")

            Application.DoEvents()
            For Each PolozkaListView As ListViewItem In ListViewFilter.Items
                ' And binds tighter than Or, so this reads (only-selected And selected) Or all:
                ' every item when bolPouzeOznacene is False, otherwise only the selected ones.
                If bolPouzeOznacene And (PolozkaListView.Selected) Or Not bolPouzeOznacene Then
                    sourceFolderName = PolozkaListView.Text
                    strSlozkaObrazku = sourceFolder & "\" & sourceFolderName
                    ProgressBar.Value += 1
                    LabelInfo.Text = If(PrelozitDoCZ, "stahuji ", "downloading ") & sourceFolderName & If(PrelozitDoCZ, " do: ", " to: ") & strSlozkaObrazku
                    Application.DoEvents()

                    ' Removing the folder recursively discards earlier photos, CSV and zip before
                    ' the new download.
                    If Directory.Exists(strSlozkaObrazku) Then
                        Directory.Delete(strSlozkaObrazku, True)
                    End If
                    Directory.CreateDirectory(strSlozkaObrazku)
                    ' Tag holds the item's image URL, copied from ListViewAll during filtering.
                    strCestaOZIP = fceStahnoutArchiv(PolozkaListView.Tag, sourceFolderName, strSlozkaObrazku)
                    ' A failed item has been reported, and the export is then not reported whole.
                    If strCestaOZIP Is Nothing Then bolVseStazeno = False

                End If
            Next

            CSVsouborExport.Flush()
            Application.DoEvents()
            ' Closed before the HTML step so the combined CSV is complete on disk.
            CSVsouborExport.Close()

            ProgressBar.Value = ProgressBar.Maximum
            LabelInfo.Text = "generating " & outputFile
            Application.DoEvents()
            ' Builds the HTML from the same filtered list with the same selection rule as the loop
            ' above.
            subGenerateHTML(outputFile, bolPouzeOznacene)
            LinkLabelHTMLfile.Text = If(PrelozitDoCZ, "Ukázat seznam stažených položek", "Show list of downloaded items")

            ' Only shown when no item's download returned Nothing.
            If bolVseStazeno Then MsgBox(If(PrelozitDoCZ, "Všechny položky úspěšně staženy.", "All items downloaded successfully."), vbOKOnly + vbInformation, "SELTALIO")

            Process.Start("file:///" & KorenovaSlozka & "/IMAGES/export.html")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subExportujPolozky")
        Finally
            ' A failed export releases export.csv too, so that the next one can replace it.
            If CSVsouborExport IsNot Nothing Then CSVsouborExport.Close()
            Me.Cursor = Cursors.Default
            ProgressBar.Value = 0
            LabelInfo.Text = ""
            Application.DoEvents()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds ListViewFilter from ListViewAll, keeping an item only when the category, season and
    ''' model tests all pass. The list is hidden while it is refilled and shown again in Finally.
    ''' </summary>
    Private Sub subFiltrujListView()
        Try
            Dim bolKategorie As Boolean
            Dim bolSezona As Boolean
            Dim bolModel As Boolean
            Dim novaPolozka As ListViewItem
            Dim strCategory As String
            Dim strSeason As String
            Dim strStyle As String

            Me.Cursor = Cursors.WaitCursor

            ' Filter values come from the status labels rather than the trees, so tree selections
            ' and the style box feed one shared set of values.
            strCategory = ToolStripStatusLabelCategory.Text
            strSeason = ToolStripStatusLabelSeason.Text
            strStyle = ToolStripStatusLabelModel.Text

            ProgressBar.Value = 0
            ProgressBar.Maximum = ListViewAll.Items.Count + 1
            ListViewFilter.Visible = False
            ListViewFilter.Items.Clear()
            Application.DoEvents()

            i = 0

            For Each PolozkaListView As ListViewItem In ListViewAll.Items
                If strCategory = All_Vse Then
                    bolKategorie = True
                Else
                    ' Prefix test: a filter "Shoes" keeps an item whose category is "Shoes/Boots".
                    bolKategorie = IIf(PolozkaListView.SubItems(1).Text.StartsWith(strCategory), True, False)
                End If

                If strSeason = All_Vse Then
                    bolSezona = True
                Else
                    ' Substring test: a filter "summer" keeps an item whose season column is
                    ' "spring, summer".
                    bolSezona = IIf(PolozkaListView.SubItems(2).Text.Contains(strSeason), True, False)
                End If

                If strStyle = All_Vse Then
                    bolModel = True
                Else
                    ' The model filter compares only the text after the first hyphen of the item
                    ' name, so "AB-1234-X" is tested as "1234". A name without a hyphen has no
                    ' model and does not match.
                    bolModel = If(If(PolozkaListView.SubItems(0).Text.Split("-").ElementAtOrDefault(1), "").StartsWith(strStyle), True, False)
                End If

                If bolKategorie And bolSezona And bolModel Then
                    ' The item text serves as both key and image key, matching the ImageListItems
                    ' key added during loading.
                    novaPolozka = ListViewFilter.Items.Add(PolozkaListView.Text, PolozkaListView.Text)
                    ' Copying the Tag keeps the download URL available to the export.
                    novaPolozka.Tag = PolozkaListView.Tag
                    With novaPolozka.SubItems
                        .Add(PolozkaListView.SubItems(1).Text)
                        .Add(PolozkaListView.SubItems(2).Text)
                        .Add(PolozkaListView.SubItems(3).Text)
                        .Add(PolozkaListView.SubItems(4).Text)
                    End With
                End If

                ProgressBar.Value += 1
                LabelInfo.Text = If(PrelozitDoCZ, "nahrávám ", "loading ") & strCategory & " | " & strSeason & " | " & strStyle
                Application.DoEvents()
                i += 1
            Next

            LabelItems.Text = ListViewFilter.Items.Count & If(PrelozitDoCZ, " položek", " Items")
            ToolStripStatusLabelFilter1.Text = If(PrelozitDoCZ, "KATEGORIE: ", "CATEGORY: ") & strCategory
            ToolStripStatusLabelFilter2.Text = If(PrelozitDoCZ, "SEZÓNA: ", "SEASON: ") & strSeason
            ToolStripStatusLabelFilter3.Text = "MODEL: " & strStyle

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subFiltrujListView")
        Finally
            Me.Cursor = Cursors.Default
            ListViewFilter.Visible = True
            ProgressBar.Value = 0
            LabelInfo.Text = ""
            Application.DoEvents()
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the list's metadata in one round trip and all of its entries in a second one.
    ''' Folders become category nodes and files become master-list items with icons, seasons and
    ''' models. Entries under the list's PROMO path are skipped.
    ''' </summary>
    Private Sub subZjistitObsahSeznamu(strNazevSeznamu As String)
        Try
            Me.Cursor = Cursors.WaitCursor

            ' Each tree gets its "all" node first, with image index 3 and key equal to its text.
            TreeViewCategory.Nodes.Add(All_Vse, All_Vse, 3, 3)
            ToolStripStatusLabelCategory.Text = All_Vse
            TreeViewSeason.Nodes.Add(All_Vse, All_Vse, 3, 3)
            ToolStripStatusLabelSeason.Text = All_Vse
            TreeViewModel.Nodes.Add(All_Vse, All_Vse, 3, 3)
            ToolStripStatusLabelModel.Text = All_Vse
            LabelInfo.Text = "loading items ..."
            Application.DoEvents()

            Dim collListItems As ListItemCollection
            Dim oListItem As ListItem
            Dim oCamlDotaz As CamlQuery = New CamlQuery

            Dim oList = SharepointContext.Web.Lists.GetByTitle(strNazevSeznamu)
            SharepointContext.Load(oList)
            SharepointContext.ExecuteQuery()
            ListViewAll.Tag = "/" & oList.EntityTypeName

            ' RecursiveAll returns folders and files at every depth. A nested folder can only be
            ' added to the category tree after its parent folder has been added.
            oCamlDotaz.ViewXml = "<View Scope='RecursiveAll'></View>"
            collListItems = oList.GetItems(oCamlDotaz)
            SharepointContext.Load(collListItems)
            SharepointContext.ExecuteQuery()
            ProgressBar.Maximum = collListItems.Count
            For Each oListItem In collListItems
                ' FileRef is the server-relative path, and the prefix comparison is
                ' case-sensitive.
                If Not oListItem("FileRef").ToString.StartsWith("/" & SeznamPodleJazyka & "/PROMO") Then
                    Select Case oListItem.FileSystemObjectType.ToString
                        Case "Folder"
                            ' Strips the list prefix, so "/<list>/Shoes/Boots" is passed on as
                            ' "Shoes/Boots".
                            subPridatKategorii(oListItem("FileRef").ToString.Replace("/" & SeznamPodleJazyka & "/", ""))
                        Case "File"
                            ' The file name without ".PNG" (case-sensitive) becomes the item key,
                            ' its text, its image key and later its export folder name.
                            strKlicObrazku = oListItem("FileLeafRef").ToString.Replace(".PNG", "")
                            strCestaObrazku = fceStahnoutObrazek(strKlicObrazku, "ico", strSlozkaObrazku)
                            ImageListItems.Images.Add(strKlicObrazku, Image.FromFile(IO.Path.GetFullPath(strCestaObrazku)))
                            subPridatSezonu(oListItem("Season"))
                            ' ContainsKey prevents duplicate model nodes. The same value is used
                            ' as both key and text.
                            If Not TreeViewModel.Nodes.ContainsKey(oListItem("Model")(0)) Then
                                TreeViewModel.Nodes.Add(oListItem("Model")(0), oListItem("Model")(0), 2, 2)
                            End If
                            ' Column order is category, seasons, title, description, image URL.
                            ' The filter and the HTML builder read these positions by index.
                            Dim p As ListViewItem = ListViewAll.Items.Add(strKlicObrazku, strKlicObrazku, strKlicObrazku)
                            With p
                                Debug.Print(oListItem("Category"))
                                .SubItems.Add(oListItem("Category"))
                                .SubItems.Add(fceSezony(oListItem("Season")))
                                .SubItems.Add(oListItem("Title"))
                                .SubItems.Add(oListItem("Description"))
                                .SubItems.Add(oListItem("Images").Url)
                                p.Tag = oListItem("Images").Url
                            End With
                    End Select
                End If

                ProgressBar.Value += 1
                LabelInfo.Text = (If(PrelozitDoCZ, "nahrávám ", "scanning ")) & strKlicObrazku
                Application.DoEvents()
                i += 1
            Next

            ' Sorted once, after every node has been added.
            TreeViewCategory.Sort()
            TreeViewSeason.Sort()
            TreeViewModel.Sort()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subZjistitObsahSeznamu")
        Finally
            Me.Cursor = Cursors.Default
            ProgressBar.Value = 0
            LabelInfo.Text = ""
            Application.DoEvents()
        End Try
    End Sub


    ''' <summary>
    ''' Adds a category path of up to three levels. The full path is the node key and the last
    ''' segment is its text. "Shoes/Boots" splits into 2 parts, so the parent is found by key
    ''' "Shoes" and the child is added with key "Shoes/Boots" and text "Boots". Deeper paths are
    ''' ignored.
    ''' </summary>
    Private Sub subPridatKategorii(strKategorie As String)
        Dim ListOfwords() As String
        Try
            ListOfwords = strKategorie.Split("/")
            With TreeViewCategory
                Select Case ListOfwords.Length
                    Case 1
                        If Not .Nodes.ContainsKey(strKategorie) Then .Nodes.Add(strKategorie, ListOfwords(0))
                    Case 2
                        If Not .Nodes.ContainsKey(strKategorie) Then .Nodes.Find(ListOfwords(0), True)(0).Nodes.Add(strKategorie, ListOfwords(1))
                    Case 3
                        If Not .Nodes.ContainsKey(strKategorie) Then .Nodes.Find(ListOfwords(0) & "/" & ListOfwords(1), True)(0).Nodes.Add(strKategorie, ListOfwords(2))
                End Select

            End With
        Catch ex As Exception
            MsgBox("Chyba " & ex.Message, MsgBoxStyle.Critical, "subPridatKategorii")
        End Try

    End Sub

    ''' <summary>
    ''' Adds every season value that no root node of the season tree already shows. Values beginning
    ''' with "winter" get icon 0 and all others get icon 1.
    ''' </summary>
    Private Sub subPridatSezonu(strPoleSezony() As String)
        Try
            Dim SezonaNalezena As Boolean
            Dim ikonka As Integer

            If strPoleSezony IsNot Nothing Then
                SezonaNalezena = False
                For i = 0 To strPoleSezony.Length - 1
                    For Each item As TreeNode In Me.TreeViewSeason.Nodes
                        ' Reassigned on each node and the loop exits on a match, so after the loop
                        ' the flag only tells whether the last node checked matched.
                        SezonaNalezena = IIf(item.Text = strPoleSezony(i), True, False)
                        If SezonaNalezena Then Exit For
                    Next

                    If Not SezonaNalezena Then
                        ikonka = IIf(strPoleSezony(i).StartsWith("winter"), 0, 1)
                        TreeViewSeason.Nodes.Add(strPoleSezony(i), strPoleSezony(i), ikonka, ikonka)
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox("Chyba " & ex.Message, MsgBoxStyle.Critical, "subPridatSezonu")
        End Try
    End Sub

    ''' <summary>
    ''' Joins seasons with ", ": {"spring","summer"} gives "spring, summer". Nothing in gives
    ''' Nothing out. The function name is the accumulator, and concatenation treats its initial
    ''' Nothing as empty.
    ''' </summary>
    Private Function fceSezony(strPoleSezony() As String) As String
        If strPoleSezony Is Nothing Then Return Nothing
        For i = 0 To strPoleSezony.Length - 1
            fceSezony += IIf(i = 0, "", ", ") & strPoleSezony(i)
        Next
        Return fceSezony
    End Function

    ''' <summary>
    ''' Downloads one item's archive next to its photos, extracts every entry as a numbered JPG and
    ''' writes one CSV row per photo to both writers. Returns the zip path, or Nothing after any
    ''' exception, which the export loop counts as a failure.
    ''' </summary>
    Private Function fceStahnoutArchiv(URLzdroje As String, strCisloSortimentu As String, strSlozkaObrazku As String) As String
        Try
            Dim strCestaCilova As String
            Dim RadekCSV As String
            Dim strCestaZip As String = strSlozkaObrazku & "\" & strCisloSortimentu & ".zip"
            ' The list stores PNG URLs, and the archive is requested at the same path ending in
            ' ".jpg". The replacement is case-sensitive.
            URLzdroje = URLzdroje.Replace(".png", ".jpg")

            Dim request As HttpWebRequest = CType(HttpWebRequest.Create(URLzdroje), HttpWebRequest)
            Dim response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)

            ' Only 200, 301 or 302 responses with a zip content type are saved. Otherwise no file
            ' is written, ZipFile.OpenRead below fails, and the Catch reports the item.
            If (response.StatusCode = HttpStatusCode.OK OrElse response.StatusCode = HttpStatusCode.MovedPermanently OrElse response.StatusCode = HttpStatusCode.Found) AndAlso response.ContentType.StartsWith("application/zip", StringComparison.OrdinalIgnoreCase) Then
                Using responseStream = response.GetResponseStream()
                    Using stream = IO.File.OpenWrite(strCestaZip)
                        Dim buffer = New Byte(4095) {}
                        Dim bytesRead As Integer
                        Do
                            ' The last read returns 0 and writes nothing, which ends the loop.
                            bytesRead = responseStream.Read(buffer, 0, buffer.Length)
                            stream.Write(buffer, 0, bytesRead)
                        Loop While bytesRead <> 0
                        stream.Close()
                    End Using
                    responseStream.Close()
                End Using
            End If
            response.Close()

            ' The per-item CSV sits beside the zip with the same base name.
            strJmenoCSVsouboru = strCestaZip.Replace(".zip", ".csv")
            If IO.File.Exists(strJmenoCSVsouboru) Then
                IO.File.Delete(strJmenoCSVsouboru)
            End If

            CSVsoubor = IO.File.AppendText(strJmenoCSVsouboru)
            CSVsoubor.AutoFlush = True

            CSVsoubor.WriteLine("VYCHOZI,SOUBOR,POPIS,OrderFld,CISLO_MODELU_ZKR")

            ' Restarted so the photo numbers and the TRUE flag begin at 1 for each archive.
            i = 0
            Using objZipArchive As ZipArchive = ZipFile.OpenRead(strCestaZip)
                For Each objZipArchiveEntry As ZipArchiveEntry In objZipArchive.Entries
                    i += 1
                    strCestaCilova = strSlozkaObrazku & "\" & strCisloSortimentu & "_" & i
                    ' Entries are saved by position rather than by their own names, and existing
                    ' files are overwritten.
                    objZipArchiveEntry.ExtractToFile(strCestaCilova & ".jpg", True)
                    ' One CSV row per photo. The first column is TRUE only for the first entry,
                    ' and the literal "C:\SeltaLio\" prefix is removed from the path. Example:
                    ' "C:\SeltaLio\IMAGES\AB-12\AB-12_1.jpg" becomes
                    ' "TRUE,IMAGES\AB-12\AB-12_1.jpg,AB-12_1,1,AB-12". Any other root stays
                    ' absolute.
                    RadekCSV = If(i = 1, "TRUE,", "FALSE,") & strCestaCilova.Replace("C:\SeltaLio\", "") & ".jpg," & strCisloSortimentu & "_" & i & "," & i & "," & strCisloSortimentu
                    CSVsoubor.WriteLine(RadekCSV)
                    CSVsouborExport.WriteLine(RadekCSV)
                Next
            End Using

            Application.DoEvents()
            CSVsoubor.Flush()
            Application.DoEvents()
            CSVsoubor.Close()

            'zip se nemaže, slouží jako archiv

            Return strCestaZip
        Catch ex As Exception
            ' Releases the per-item CSV so that a later attempt can delete and recreate it.
            If CSVsoubor IsNot Nothing Then CSVsoubor.Close()
            MsgBox(ex.Message & vbNewLine & strCisloSortimentu & vbNewLine & URLzdroje, MsgBoxStyle.Critical, "Chyba - fceStahnoutArchiv")
        End Try
    End Function

    ''' <summary>
    ''' Replaces the HTML file with the generated page. When the generated text is empty, the old
    ''' file is gone and no new one is written.
    ''' </summary>
    Private Sub subGenerateHTML(strOutputFile As String, bolPouzeOznacene As Boolean)
        Try
            If IO.File.Exists(strOutputFile) Then
                IO.File.Delete(strOutputFile)
                Application.DoEvents()
            End If
            Dim contents = ListViewToHtmlTable(ListViewFilter, bolPouzeOznacene)
            If contents = "" Then Exit Sub
            My.Computer.FileSystem.WriteAllText(strOutputFile, contents, False)
            Application.DoEvents()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subGenerateHTML")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a standalone page with inline CSS and one table row per exported item. Rows are read
    ''' from ListViewFilter using the export's selection rule. Each row holds a linked thumbnail
    ''' cell and a cell with title, item name and description.
    ''' </summary>
    Private Function ListViewToHtmlTable(ListViewSeznam As ListView, bolPouzeOznacene As Boolean) As String
        Dim pocet As Integer
        Dim shtml = "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf
        shtml &= "<head>" & vbCrLf
        shtml &= "<meta content = 'text/html; charset=utf-8' http-equiv='Content-Type' />" & vbCrLf
        shtml &= "<title>SELTALIO</title>" & vbCrLf
        shtml &= "<style type = 'text/css' >" & vbCrLf
        shtml &= ".tabulka {font-family: Tahoma;font-size: 12pt;color: #333333;text-align: left;width: 100%;}" & vbCrLf
        shtml &= ".obrazek {Color:  #808080;text-align: left;width: 80px;height: 135px;margin-bottom: 10px;}" & vbCrLf
        shtml &= ".bunka {border-bottom-style: dotted;border-bottom-width: 1px;border-bottom-color: #CCCCCC;padding-top: 10px;padding-bottom: 10px; padding-left: 20px}" & vbCrLf
        shtml &= "</style>" & vbCrLf
        shtml &= "</head>" & vbCrLf
        shtml &= "<body>" & vbCrLf
        shtml &= "<table Class='tabulka'>" & vbCrLf

        Dim bunky As String = ""
        For Each PolozkaListView As ListViewItem In ListViewFilter.Items
            If bolPouzeOznacene And (PolozkaListView.Selected) Or Not bolPouzeOznacene Then
                shtml &= "<tr>" & vbCrLf
                'lower resolution image
                bunky &= "<td Class='bunka'>" & vbCrLf
                ' The link target is the bare item name, a relative path that resolves to the
                ' item's folder beside export.html. The thumbnail is loaded from a remote media
                ' server.
                bunky &= "<a href = '" & PolozkaListView.Text & "' target='_blank'><img src = 'http://media.brand.example/small/mid-" & PolozkaListView.Text & ".jpg?bg=w' Class='obrazek' /></a>"

                bunky &= "<td Class='bunka'>" & vbCrLf
                ' Columns 3 and 4 are title and description, as added during loading.
                bunky &= PolozkaListView.SubItems(3).Text & "<br /><strong><font size='6'>" & PolozkaListView.Text & "</font></strong><br /><br />" & PolozkaListView.SubItems(4).Text

                shtml &= bunky
                shtml &= "</tr>" & vbCrLf
                ' Emptied after each row so that the next row starts with no cells.
                bunky = ""
            End If
        Next

        Select Case pocet
            Case 1 To 4
                shtml &= "<tr>" & vbCrLf
                shtml &= bunky
                shtml &= "</tr>" & vbCrLf
        End Select

        shtml &= "</table>" & vbCrLf
        shtml &= "</body>" & vbCrLf
        ' Adds a timestamp in day/month/year order after the table.
        shtml &= "<span Class=""tabulka""><br /><br /><br /><em>Generated on: " & DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss") & "</em></span>" & vbCrLf
        shtml &= "</html>"
        Return shtml

    End Function
End Class
