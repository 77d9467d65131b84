' Lists partner address records from a SharePoint list in a grid and lets the user open one for
' update, use one as a template for a new partner, or flag selected ones as deleted. The form's
' Tag, set before it is shown, picks the query: an "email:" prefix searches by e-mail,
' "novy_zakaznik" lists templates, and any other value is taken as a dealer ID. Each grid row
' keeps the SharePoint item Id in its Tag and the KLIC_ODB2 key in column 12, and the update and
' delete buttons read them back from there. When a query returns nothing, this form disposes
' itself and opens FormNovyZakaznik instead.
Imports Microsoft.SharePoint.Client

Public Class FormExistujiciZakaznik
    ''' <summary>
    ''' Current list item, shared by the loading loop and the delete handler.
    ''' </summary>
    Dim Polozka As ListItem
    ''' <summary>
    ''' List handle built when the form is constructed; client object model calls only reach the
    ''' server on ExecuteQuery, and the same handle serves both queries and GetItemById.
    ''' </summary>
    Dim VybranySPseznam As List = SharepointContext.Web.Lists.GetByTitle("ZAKAZNICI_KOMPLET_BYZNYS_DODACI_ADRESA")
    Private Sub FormExistujiciZakaznik_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Try
            ' Disposing the default instance makes the next reference to FormNovyZakaznik build a
            ' fresh form.
            FormNovyZakaznik.Dispose()
            subSeznamZakazniku(Me.Tag) ' Me.Tag definuje parametry vyberu seznamu zakazniku
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "FormExistujiciZakaznik_Shown")
        End Try
    End Sub
    Private Sub subSeznamZakazniku(ParametrVyberu As String)

        Try
            Dim VybranyEnumListitem As ListItemCollection
            Dim CamlQuery As New CamlQuery

            ' Hiding and clearing the grid, then DoEvents, repaints the form before the blocking
            ' server call.
            DGCustomers.Visible = False : DGCustomers.Rows.Clear() : Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor

            Dim ParametrVyberuWork As String

            ' ParametrVyberuWork stays Nothing unless one of the two markers matches, and Nothing
            ' falls to Case Else, so any plain value is treated as a dealer ID.
            If ParametrVyberu.StartsWith("email:") Then ParametrVyberuWork = "HledatEmail"
            If ParametrVyberu = "novy_zakaznik" Then ParametrVyberuWork = "NovyZakaznik"

            Select Case ParametrVyberuWork

                Case "HledatEmail"
                    ParametrVyberu = ParametrVyberu.Replace("email:", "")
                    Me.Text = "Existing Partners with email: " + ParametrVyberu
                    ' Escape keeps characters such as < and & from breaking the CAML XML; the
                    ' descending sort puts records with SELECT_FIRST_DA set first.
                    CamlQuery.ViewXml = "<View><Query><Where><Eq><FieldRef Name='E_MAIL' /><Value Type='Text'>" + System.Security.SecurityElement.Escape(ParametrVyberu) + "</Value></Eq></Where><OrderBy><FieldRef Name='SELECT_FIRST_DA' Ascending='False' /></OrderBy></Query></View>"
                Case "NovyZakaznik"
' Also reached from an empty e-mail search; ParametrVyberu then holds the bare e-mail, which goes
' into the button Tag and is prefilled into the new partner form.
TryAgain:
                    Me.Text = "Available templates for new Partner: "
                    ' 23.1.2024:
                    CamlQuery.ViewXml = "<View><Query><Where><Eq><FieldRef Name='AddressTemplate' /><Value Type='Boolean'>1</Value></Eq></Where></Query></View>"
                    ButtonAktualizovat.Width = 420 ' AS PLAY AREA
                    ' ButtonAktualizovat_Click tests this caption to choose between creating and
                    ' updating.
                    ButtonAktualizovat.Text = "CREATE PARTNER" : ButtonAktualizovat.Tag = ParametrVyberu
                    ButtonOdstranit.Visible = False : CheckBoxUseTemplate.Visible = True
                    Application.DoEvents()

                Case Else  ' IDdealera
                    Me.Text = "Existing Partners for dealerID: " + ParametrVyberu
                    CamlQuery.ViewXml = "<View><Query><Where><Eq><FieldRef Name='DEALER_ID' /><Value Type='Text'>" + System.Security.SecurityElement.Escape(ParametrVyberu) + "</Value></Eq></Where><OrderBy><FieldRef Name='INV_COMPANY' Ascending='True' /></OrderBy></Query></View>"
            End Select
            VybranyEnumListitem = VybranySPseznam.GetItems(CamlQuery)
            SharepointContext.Load(VybranyEnumListitem) : SharepointContext.ExecuteQuery()
            If VybranyEnumListitem.Count = 0 Then
                ' NO DATA
                Select Case ParametrVyberuWork
                    Case "HledatEmail"
                        If MsgBox(If(PrelozitDoCZ = True, "Neexistuje partner s emailem: ", "No existing Partner with email address: ") + ParametrVyberu + vbCrLf + If(PrelozitDoCZ = True, "Vytvořte nového.", "Please, create new one."), MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, "SELTALIO") = MsgBoxResult.Cancel Then Exit Sub

                        ' ParametrVyberuWork is still "HledatEmail" after the jump, so an empty
                        ' template result shows the e-mail prompt again.
                        GoTo TryAgain
                    Case "NovyZakaznik"
                        MsgBox(If(PrelozitDoCZ = True, "Nejsou dostupné žádné šablony.", "No templates available.") + vbCrLf + If(PrelozitDoCZ = True, "Vytvořte nového partnera.", "Please, create new Partner."), MsgBoxStyle.Information, "SELTALIO")
                    Case Else  ' IDdealera
                End Select
                ' Templates and dealer IDs with no match skip straight to a modal new-partner
                ' dialog tagged "novy_zakaznik".
                Me.Dispose()
                FormNovyZakaznik.Text = "Create new Partner"
                FormNovyZakaznik.Tag = "novy_zakaznik"
                FormNovyZakaznik.ShowDialog()
            End If
            ' The bar's maximum equals the item count so the +1 per item ends full; with 25 items
            ' the title gains " | 25".
            ProgressBar.Maximum = VybranyEnumListitem.Count : Me.Text = Me.Text & " | " & VybranyEnumListitem.Count
            For Each Polozka In VybranyEnumListitem
                ProgressBar.Value += 1
                ' Column order matters: index 12 (KLIC_ODB2) is read back by
                ' ButtonAktualizovat_Click.
                Dim DSprovozovna As String() = New String() {Polozka.Item("INV_COMPANY"), Polozka.Item("INV_PERSON"), Polozka.Item("Invoice_billing_name"), Polozka.Item("INV_STREET"), Polozka.Item("INV_TOWN"), Polozka.Item("INV_ZIPCODE"), Polozka.Item("INV_PHONE"), Polozka.Item("E_MAIL"), Polozka.Item("DA_COMPANY"), Polozka.Item("DA_STREET"), Polozka.Item("DA_TOWN"), Polozka.Item("DA_ZIPCODE"), Polozka.Item("KLIC_ODB2")}
                Dim RowDataGrid As DataGridViewRow = DGCustomers.Rows(DGCustomers.Rows.Add(DSprovozovna))
                ' Only rows with VALIDforFLOAT = 1 are coloured: red when SELECT_FIRST_DA is also
                ' 1, green otherwise; other rows keep the default colour.
                If Polozka.Item("VALIDforFLOAT") = 1 Then RowDataGrid.DefaultCellStyle.ForeColor = If(Polozka.Item("SELECT_FIRST_DA") = 1, Color.Red, Color.Green)

                ' The item Id lets the delete handler find the record again with GetItemById.
                RowDataGrid.Tag = Polozka.Id
            Next Polozka
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "subSeznamZakazniku")
        Finally
            ' Finally also runs after Exit Sub on Cancel, so the grid is shown and the cursor
            ' reset on every path.
            DGCustomers.Visible = True : ProgressBar.Value = 0 : Application.DoEvents()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ButtonAktualizovat_Click(sender As Object, e As EventArgs) Handles ButtonAktualizovat.Click

        Try
            With FormNovyZakaznik
                .Panel1.Visible = True
                If ButtonAktualizovat.Text = "CREATE PARTNER" Then
                    .Text = "Create new Partner"
                    ' SelectedRows(0) throws when no row is selected; the Catch below reports it.
                    .Tag = If(CheckBoxUseTemplate.Checked = True, DGCustomers.SelectedRows(0).Cells(12).Value, "novy_zakaznik")
                    .ButtonVytvoritZakaznika.Text = "CREATE PARTNER"
                    .TextBoxEmail.Text = ButtonAktualizovat.Tag
                    .CheckBoxPrimaryContact.Visible = False
                Else
                    .Text = "Update Partner Data"
                    .Tag = DGCustomers.SelectedRows(0).Cells(12).Value
                    .ButtonVytvoritZakaznika.Text = "UPDATE PARTNER DATA"
                    .ButtonVytvoritZakaznika.Enabled = True
                    ' ShowDialog fails on a form that is already visible, so it is hidden first.
                    .Visible = False
                End If
                .ShowDialog()
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ButtonAktualizovat_Click")
        End Try
    End Sub

    Private Sub ButtonOdstranit_Click(sender As Object, e As EventArgs) Handles ButtonOdstranit.Click
        Dim CountOfRows As Integer
        Try
            CountOfRows = DGCustomers.SelectedRows.Count
            ' The count is taken before the loop and is what the final message reports.
            If MsgBox(If(PrelozitDoCZ = True, "Opravdu chcete odstranit ", "Are you sure to remove ") & CountOfRows & If(PrelozitDoCZ = True, " vybrané řádky ?", " selected items ?"), MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "SELTALIO") = MsgBoxResult.No Then Exit Sub
            For Each RadekDatagridview As DataGridViewRow In DGCustomers.Rows
                If RadekDatagridview.Selected = True Then
                    ' Each selected row costs its own server round trip; an error midway leaves
                    ' rows already processed flagged.
                    Polozka = VybranySPseznam.GetItemById(RadekDatagridview.Tag)
                    ' A soft delete: the item stays in the list with DA_DELETE set.
                    Polozka.Item("DA_DELETE") = True

                    ' Update list item
                    Polozka.Update()

                    ' Execute query
                    SharepointContext.ExecuteQuery()

                    Application.DoEvents()
                    RadekDatagridview.Cells(0).Style.BackColor = Color.Red
                    RadekDatagridview.Cells(1).Style.BackColor = Color.Red
                    ' The row is hidden rather than removed, because removing it while For Each
                    ' walks Rows would disturb the enumeration.
                    RadekDatagridview.Visible = False
                End If
            Next RadekDatagridview
            MsgBox(CountOfRows & " selected items were deleted", MsgBoxStyle.Information, "SELTALIO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ButtonOdstranit_Click")
        End Try

    End Sub

    Private Sub ButtonQuit_Click(sender As Object, e As EventArgs) Handles ButtonQuit.Click
    End Sub
End Class
