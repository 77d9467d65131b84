' Loads the product list from SharePoint into the catalogue grid DGSeznamKomplet and builds the
' category, season, style, sale and promo filter trees from the same items. subNacistSeznam picks
' the list by order type and calls subNastavitVsechnyTreeView("Vycistit") to seed the trees. For
' each item it adds a grid row and feeds the three tree helpers, then calls "Seradit" to sort. The
' AfterSelect handlers and the clear-filters button write the chosen node into the status-bar
' labels and call subFiltruj, so those labels hold the shared filter state. Price columns and
' category language both follow the price code in LabelKodCeny.
Imports ClosedXML.Excel

Imports Microsoft.SharePoint.Client

Partial Public Class FormOfferGenerator
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Fetches every item of the chosen list in one client-object round trip, then builds one grid
    ''' row and the tree entries per item, with the progress bar advancing once per item.
    ''' </summary>
    Private Sub subNacistSeznam()
        Try
            Cursor = Cursors.WaitCursor


            Dim listCollections As Microsoft.SharePoint.Client.ListItemCollection
            Dim current_item As Microsoft.SharePoint.Client.ListItem
            Dim oList As Microsoft.SharePoint.Client.List

            Dim query As New CamlQuery()


            Dim strAkce As String = If(DropDownButtonTypObjednavky.Text = "0", "BASIC@", "PREORDER@")
            Dim strKodCeny As String = LabelKodCeny.Text

            subNastavitVsechnyTreeView("Vycistit")

            ' Only "0" and "1" assign oList; any other text leaves it unset, so GetItems below
            ' raises and the Catch shows the message.
            Select Case DropDownButtonTypObjednavky.Text
                Case "0"
                    oList = SharepointContext.Web.Lists.GetByTitle("MODELY_000")

                    ' With LabelKomise visible, the commission node is added first and becomes the
                    ' default offer, with basic second. The label's Tag holds the node key and
                    ' Text holds the display text, as TreeViewPromo_AfterSelect also sets them.
                    If LabelKomise.Visible Then
                        ToolStripStatusLabelOffer.Tag = "COMMISSION"
                        TreeViewPromo.Nodes.Add(ToolStripStatusLabelOffer.Tag, PromoCOMMISSION, 6, 6)
                        ToolStripStatusLabelOffer.Text = PromoCOMMISSION
                        TreeViewPromo.Nodes.Add("BASIC@STANDARD", PromoBASIC, 6, 6)

                    Else
                        ToolStripStatusLabelOffer.Tag = "BASIC@STANDARD"
                        TreeViewPromo.Nodes.Add(ToolStripStatusLabelOffer.Tag, PromoBASIC, 6, 6)
                        ToolStripStatusLabelOffer.Text = PromoBASIC
                    End If

                Case "1"
                    oList = SharepointContext.Web.Lists.GetByTitle("MODELY_300")
                    ToolStripStatusLabelOffer.Tag = "PREORDER@STANDARD"
                    TreeViewPromo.Nodes.Add(ToolStripStatusLabelOffer.Tag, PromoPREORDER, 6, 6)
                    ToolStripStatusLabelOffer.Text = PromoPREORDER
            End Select

            ' Load only queues the request; Count and the item fields are readable only after
            ' ExecuteQuery returns.
            listCollections = oList.GetItems(CamlQuery.CreateAllItemsQuery)
            SharepointContext.Load(listCollections)
            SharepointContext.ExecuteQuery()

            ' Exit Sub inside the Try still runs Finally, so the cursor and progress bar are reset
            ' here too.
            If listCollections.Count = 0 Then
                MsgBox(If(PrelozitDoCZ, "Žádná zdrojová data.", "No source data."), MsgBoxStyle.Information, "SeltaLio")
                Exit Sub
            End If


            'vymaz
            ProgressBar.Value = 0
            ' The maximum equals the item count, so the single increment per loop pass ends
            ' exactly at the maximum.
            ProgressBar.Maximum = listCollections.Count

            Dim bInKomisi As Boolean = False

            Dim sSeznamSezon As String
            Dim sVOC, sDiscount, sMOC As String
            Dim sSleva As String
            Dim sCategory, sShortDesc As String
            Dim resultArrayItemy() As String

            For Each current_item In listCollections

                ' The returned path is kept in strCestaObrazku and is used for the row image and
                ' cell Tag further down.
                strCestaObrazku = fceStahnoutObrazek(Trim(current_item("Title")), "ico", strSlozkaObrazku)


                ' Season codes become localized names, e.g. "31,32" turns into SezonaLeto & "," &
                ' SezonaZima, which is split on commas again for the season tree.
                sSeznamSezon = Trim(current_item("SEASON"))
                sSeznamSezon = sSeznamSezon.Replace("31", SezonaLeto)
                sSeznamSezon = sSeznamSezon.Replace("32", SezonaZima)
                sSeznamSezon = sSeznamSezon.Replace("OutOfSeason", SezonaNeuvedena)

                ' The sale flag always compares the CZ basic and promo prices, whatever price code
                ' is active; equal prices give SlevaNE.
                sSleva = IIf(current_item("CZ_BUY_BASIC") = current_item("CZ_BUY_PROMO"), SlevaNE, SlevaANO)

                ' Any COM value other than "NE", including an empty one, marks the item as on
                ' commission.
                bInKomisi = If(current_item("COM") = "NE", False, True)

                ' VOC and SVC take Czech categories, NVC German, and anything else English. Empty
                ' level 2 or 3 names are skipped, so levels "A", "", "C" join to "A/C".
                Select Case LabelKodCeny.Text
                    Case "VOC", "SVC"
                        sCategory = current_item("Category1CZ")
                        If current_item("Category2CZ") <> "" Then sCategory &= "/" & current_item("Category2CZ")
                        If current_item("Category3CZ") <> "" Then sCategory &= "/" & current_item("Category3CZ")
                        sShortDesc = current_item("ShortDescCZ")
                    Case "NVC"
                        sCategory = current_item("Category1DE")
                        If current_item("Category2DE") <> "" Then sCategory &= "/" & current_item("Category2DE")
                        If current_item("Category3DE") <> "" Then sCategory &= "/" & current_item("Category3DE")
                        sShortDesc = current_item("ShortDescDE")
                    Case Else
                        sCategory = current_item("Category1EN")
                        If current_item("Category2EN") <> "" Then sCategory &= "/" & current_item("Category2EN")
                        If current_item("Category3EN") <> "" Then sCategory &= "/" & current_item("Category3EN")
                        sShortDesc = current_item("ShortDescEN")
                End Select


                ' VOC reads CZ prices, SVC reads SK prices, and every other code, NVC included,
                ' reads DE prices. A value CDec cannot convert raises, and the Catch then ends the
                ' whole load.
                Select Case strKodCeny
                    Case "VOC"
                        sVOC = CDec(current_item("CZ_BUY_BASIC")).ToString("F2")
                        sDiscount = CDec(current_item("CZ_BUY_PROMO")).ToString("F2")
                        sMOC = CDec(current_item("CZ_RRP_BASIC_DPH")).ToString("F2")
                    Case "SVC"
                        sVOC = CDec(current_item("SK_BUY_BASIC")).ToString("F2")
                        sDiscount = CDec(current_item("SK_BUY_PROMO")).ToString("F2")
                        sMOC = CDec(current_item("SK_RRP_BASIC_DPH")).ToString("F2")
                    Case Else
                        sVOC = CDec(current_item("DE_BUY_BASIC")).ToString("F2")
                        sDiscount = CDec(current_item("DE_BUY_PROMO")).ToString("F2")
                        sMOC = CDec(current_item("DE_RRP_BASIC_DPH")).ToString("F2")
                End Select


                ' Array positions follow the grid columns. Slot 0 is replaced by the image just
                ' below, and the Boolean commission flag is stored as its string form.
                resultArrayItemy = {Nothing, current_item("STYLE"), current_item("MODEL_NAME"), current_item("Title"), strKodCeny, sVOC, sDiscount, sMOC, sSeznamSezon, ToolStripStatusLabelOffer.Text, sSleva, sShortDesc, sCategory, bInKomisi, current_item("MATERIAL_DESC"), current_item("MATERIAL_CODE")}
                ' Rows.Add returns the new row index, so the With block edits the row just added.
                With DGSeznamKomplet.Rows(DGSeznamKomplet.Rows.Add(resultArrayItemy))
                    .Tag = Trim(current_item("Title"))
                    ' Image.FromFile keeps the image file open for as long as the Image object
                    ' lives.
                    .Cells(0).Value = System.Drawing.Image.FromFile(IO.Path.GetFullPath(strCestaObrazku))
                    .Cells(0).Tag = strCestaObrazku

                    ' Column 6 holds the discount price; it turns red under the same CZ price
                    ' comparison that sets sSleva.
                    .Cells(6).Style.ForeColor = If(current_item("CZ_BUY_BASIC") = current_item("CZ_BUY_PROMO"), Color.Black, Color.Red)
                End With

                subZjistitKategorii(sCategory, TreeViewCategory)
                subZjistitSezonu(sSeznamSezon.Split(","), TreeViewSeason)
                subZjistitStyl(current_item("STYLE"), current_item("MODEL_NAME"), current_item("Title"), TreeViewStyle)

                ' The sale tree holds each distinct sale value once, with node key equal to text,
                ' and that key is what TreeViewSale_AfterSelect passes on.
                If TreeViewSale.Nodes.ContainsKey(sSleva) = False Then TreeViewSale.Nodes.Add(sSleva, sSleva, 4, 4)

                LabelInfo.Text = If(PrelozitDoCZ, "přidávám položky ...", "adding items ....")

                ProgressBar.Value += 1
            Next

            ' These header indices refer to DGpolozky, not to the catalogue grid, and embed the
            ' price code, e.g. "Buying [VOC]".
            DGpolozky.Columns(6).HeaderText = "" & If(PrelozitDoCZ, "VOC [", "Buying [") & strKodCeny & "]"
            DGpolozky.Columns(7).HeaderText = "" & If(PrelozitDoCZ, "Sleva [", "Discount [") & strKodCeny & "]"
            DGpolozky.Columns(8).HeaderText = "" & If(PrelozitDoCZ, "Dop. MOC [", "RRP [") & strKodCeny & "]"

            tl8.Tag = strKodCeny

            ' Sorting runs once, after every item has added its nodes.
            subNastavitVsechnyTreeView("Seradit")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subNacistSeznam")
        Finally
            ' Runs after success, an empty list or an error alike; DoEvents lets the reset
            ' controls repaint before returning.
            Cursor = Cursors.Default
            ProgressBar.Value = 0
            LabelInfo.Text = ""
            Application.DoEvents()
        End Try
    End Sub


    ''' <summary>
    ''' Adds each distinct trimmed style as a top-level node keyed by its own text;
    ''' TreeViewStyle_AfterSelect acts only on top-level nodes.
    ''' </summary>
    Private Sub subZjistitStyl(strStyl As String, strNazev As String, strModel As String, ctlTreeView As TreeView)

        Try
            strStyl = Trim(strStyl)
            strNazev = Trim(strNazev)
            strModel = Trim(strModel)
            With ctlTreeView
                If .Nodes.ContainsKey(strStyl) = False Then .Nodes.Add(strStyl, strStyl, 2, 2)
            End With
        Catch ex As Exception
            MsgBox("Chyba " & ex.Message, MsgBoxStyle.Critical, "subZjistitStyl")
        End Try
    End Sub

    ''' <summary>
    ''' Builds up to three levels in which each node's key is its path prefix, e.g. "A/B/C" yields
    ''' nodes keyed "A", "A/B" and "A/B/C" with texts A, B and C. Four or more parts add nothing,
    ''' and Nothing exits at once.
    ''' </summary>
    Private Sub subZjistitKategorii(strKategorie As String, ctlTreeView As TreeView)
        Dim strCategory As String()

        Try
            If IsNothing(strKategorie) = True Then Exit Sub
            strCategory = strKategorie.Split("/")

            With ctlTreeView
                Select Case strCategory.Length
                    Case 1
                        If .Nodes.ContainsKey(strKategorie) = False Then .Nodes.Add(strKategorie, strKategorie, 2, 2)

                    Case 2
                        If .Nodes.ContainsKey(strCategory(0)) = False Then ctlTreeView.Nodes.Add(strCategory(0), strCategory(0), 2, 2)
                        ' Find searches every level, and the first match for the top-level key is
                        ' taken as the parent.
                        If .Nodes.Find(strKategorie, True).Count = 0 Then .Nodes.Find(strCategory(0), True)(0).Nodes.Add(strKategorie, strCategory(1), 2, 2)

                    Case 3
                        If .Nodes.ContainsKey(strCategory(0)) = False Then ctlTreeView.Nodes.Add(strCategory(0), strCategory(0), 2, 2)
                        If .Nodes.Find(strCategory(0) & "/" & strCategory(1), True).Count = 0 Then .Nodes.Find(strCategory(0), True)(0).Nodes.Add(strCategory(0) & "/" & strCategory(1), strCategory(1), 2, 2)
                        If .Nodes.Find(strKategorie, True).Count = 0 Then .Nodes.Find(strCategory(0) & "/" & strCategory(1), True)(0).Nodes.Add(strKategorie, strCategory(2), 2, 2)

                End Select
            End With

        Catch ex As Exception
            MsgBox("Chyba " & ex.Message, MsgBoxStyle.Critical, "subZjistitKategorii")
        End Try
    End Sub

    ''' <summary>
    ''' Adds each season token as a top-level node unless a top-level node already has the same
    ''' text. The icon is 1 for a "Zima" prefix, 0 for "Léto", else 2, and empty tokens and tokens
    ''' starting "[SEZONA" in any case are skipped.
    ''' </summary>
    Private Sub subZjistitSezonu(strPoleSezony As String(), ctlTreeView As TreeView)
        Dim iIcon As Integer
        Dim bFound As Boolean
        Dim TextNode As String

        Try
            If strPoleSezony Is Nothing Then Exit Sub

            bFound = False
            For i = 0 To strPoleSezony.Length - 1
                TextNode = Trim(strPoleSezony(i))
                ' The All_Vse root added earlier means this loop always runs and resets bFound for
                ' each token.
                For Each tn As TreeNode In ctlTreeView.Nodes
                    bFound = IIf(tn.Text = TextNode, True, False)
                    If bFound = True Then Exit For
                Next
                If bFound = True Then Continue For

                If TextNode.StartsWith("Zima") Then
                    iIcon = 1
                ElseIf TextNode.StartsWith("Léto") Then
                    iIcon = 0
                Else
                    iIcon = 2
                End If

                If TextNode <> "" And UCase(TextNode).StartsWith("[SEZONA") = False Then
                    ctlTreeView.Nodes.Add(TextNode, TextNode, iIcon, iIcon)
                End If

            Next

        Catch ex As Exception
            MsgBox("Chyba " & ex.Message, MsgBoxStyle.Critical, "subZjistitSezonu")
        End Try
    End Sub

    ''' <summary>
    ''' On Error Resume Next lets a missing selection skip the failing lines instead of stopping.
    ''' Each filter handler except the style one resets the style label, because the style filter
    ''' excludes the others.
    ''' </summary>
    Private Sub TreeViewCategory_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeViewCategory.AfterSelect
        On Error Resume Next

        ToolStripStatusLabelStyle.Text = All_Vse
        ' FullPath joins node texts with the TreeView's PathSeparator, not the "/" used in the
        ' node keys.
        ToolStripStatusLabelCategory.Text = TreeViewCategory.SelectedNode.FullPath
        subFiltruj()

    End Sub

    Private Sub TreeViewSeason_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeViewSeason.AfterSelect
        On Error Resume Next

        ToolStripStatusLabelStyle.Text = All_Vse
        ToolStripStatusLabelSeason.Text = TreeViewSeason.SelectedNode.Name
        subFiltruj()
    End Sub


    ''' <summary>
    ''' Both the text and the key are stored, matching how subNacistSeznam and the clear button set
    ''' the default offer.
    ''' </summary>
    Private Sub TreeViewPromo_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeViewPromo.AfterSelect
        On Error Resume Next

        ToolStripStatusLabelStyle.Text = All_Vse
        ToolStripStatusLabelOffer.Text = TreeViewPromo.SelectedNode.Text
        ToolStripStatusLabelOffer.Tag = TreeViewPromo.SelectedNode.Name
        subFiltruj()
    End Sub

    Private Sub TreeViewSale_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeViewSale.AfterSelect
        On Error Resume Next

        ToolStripStatusLabelStyle.Text = All_Vse
        ToolStripStatusLabelSale.Text = TreeViewSale.SelectedNode.Name
        subFiltruj()
    End Sub

    ''' <summary>
    ''' TextBoxStyle is emptied and the label set to "?" before checking, so a child-node selection
    ''' leaves the style label at "?".
    ''' </summary>
    Private Sub TreeViewStyle_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeViewStyle.AfterSelect
        On Error Resume Next
        TextBoxStyle.Text = ""
        ToolStripStatusLabelStyle.Text = "?"

        If TreeViewStyle.SelectedNode Is Nothing Or TreeViewStyle.SelectedNode.Level <> 0 Then Exit Sub

        ' Choosing a style resets category, season and sale to All_Vse, so only the style filter
        ' applies.
        ToolStripStatusLabelCategory.Text = All_Vse
        ToolStripStatusLabelSeason.Text = All_Vse
        ToolStripStatusLabelSale.Text = All_Vse
        ToolStripStatusLabelStyle.Text = TreeViewStyle.SelectedNode.Name
        subFiltruj()
    End Sub

    Private Sub ToolStripButtonClearFilters_Click(sender As Object, e As EventArgs) Handles ToolStripButtonClearFilters.Click
        On Error Resume Next
        ToolStripStatusLabelCategory.Text = All_Vse
        ToolStripStatusLabelSeason.Text = All_Vse
        ' The first promo node is the default offer chosen in subNacistSeznam, commission when
        ' LabelKomise was visible.
        ToolStripStatusLabelOffer.Text = TreeViewPromo.Nodes(0).Text
        ToolStripStatusLabelOffer.Tag = TreeViewPromo.Nodes(0).Name
        ToolStripStatusLabelStyle.Text = All_Vse
        ToolStripStatusLabelSale.Text = All_Vse
        subFiltruj()
    End Sub


    ''' <summary>
    ''' "Vycistit" adds an All_Vse root to the category, season, style and sale trees and resets
    ''' their labels; "Seradit" sorts those four trees. Any other value does nothing, and the promo
    ''' tree is filled in subNacistSeznam instead.
    ''' </summary>
    Private Sub subNastavitVsechnyTreeView(Co As String)

        Try
            Select Case Co
                Case "Vycistit"
                    TreeViewCategory.Nodes.Add(All_Vse, All_Vse, 3, 3)
                    ToolStripStatusLabelCategory.Text = All_Vse

                    TreeViewSeason.Nodes.Add(All_Vse, All_Vse, 3, 3)
                    ToolStripStatusLabelSeason.Text = All_Vse

                    TreeViewStyle.Nodes.Add(All_Vse, All_Vse, 3, 3)
                    ToolStripStatusLabelStyle.Text = All_Vse

                    TreeViewSale.Nodes.Add(All_Vse, All_Vse, 3, 3)
                    ToolStripStatusLabelSale.Text = All_Vse

                Case "Seradit"
                    TreeViewCategory.Sort()
                    TreeViewSeason.Sort()
                    TreeViewStyle.Sort()
                    TreeViewSale.Sort()
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subPripravitVsechnyTreeView")
        End Try

    End Sub

End Class
