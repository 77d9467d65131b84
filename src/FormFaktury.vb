' Lists one customer's unpaid invoices from the SharePoint list B2B_unpaid_invoices in a grid,
' lets the user edit the notes and promised payment date, and writes those two fields back. When
' the form is shown, it reads its Tag, the customer label text and the dealer checkbox to choose
' the query, so these must be set before showing. Each grid row's Tag keeps the list item Id,
' which the save button uses to find the item again. Dates in column 6 are entered through a
' DateTimePicker laid over the cell.
Imports Microsoft.SharePoint.Client

Public Class FormFaktury
    Private Sub FormFaktury_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' When PrelozitDoCZ is True, the captions are replaced by strings looked up by key in
        ' JazykCZ; otherwise the designer text stays.
        If PrelozitDoCZ = True Then 'preklad ceskeho jazyka
            Me.Text = JazykCZ.GetString("FormFaktury")
            ButtonAktualizovat.Text = JazykCZ.GetString("update_info")
            ButtonPokracovat.Text = JazykCZ.GetString("storno")
            LabelCustName.Text = JazykCZ.GetString("LabelCustName")
            LabelUnpaidInvoices.Text = JazykCZ.GetString("LabelUnpaidInvoices")
        End If
    End Sub

    Private Sub FormFaktury_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' Rows from an earlier fill are removed so they are not listed twice.
            DGInvoices.Rows.Clear()
            subSeznamFakturPoSplatnosti(Me.Tag, LabelCustomerName.Text, CheckBoxDealerVersion.Checked)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "FormFaktury_Shown")
        End Try
    End Sub

    Private Sub ButtonAktualizovat_Click(sender As Object, e As EventArgs) Handles ButtonAktualizovat.Click
        '================ AKTUALIZUJE INFO O NEZAPLACENYCH FAKTURACH V LISTU ==========================
        'na listu unpaid_invoices updatuje: info o faktuře (notes)
        Dim spList As List
        Dim objListItem As ListItem

        Try
            ' Exit Sub inside Try still runs the Finally block, so answering No also closes the
            ' form, without saving.
            If MsgBox(If(PrelozitDoCZ = True, "Aktualizovat informace k nezeaplaceným fakturám?", "Update informations about unpaid invoices?"), vbQuestion + vbYesNo, "SELTALIO") = vbNo Then Exit Sub
            spList = SharepointWeb.Lists.GetByTitle("B2B_unpaid_invoices")
            ' Each row is sent in its own ExecuteQuery call. If one row fails, the rows before it
            ' stay saved and the later rows are not sent.
            For Each row As DataGridViewRow In DGInvoices.Rows
                ' The Id was stored in row.Tag when the grid was filled.
                objListItem = spList.GetItemById(row.Tag)
                objListItem("notes") = row.Cells(5).Value
                ' An empty or Nothing cell compares equal to "" in VB, so the stored date is left
                ' unchanged; this path cannot clear a date.
                If row.Cells(6).Value <> "" Then objListItem("Will_be_Paid_DATE") = Date.ParseExact(row.Cells(6).Value, {"dd.MM.yyyy", "d"}, Globalization.CultureInfo.CurrentCulture, Globalization.DateTimeStyles.None)
                objListItem.Update()
                SharepointContext.ExecuteQuery()
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "ButtonAktualizovat_Click")
        Finally
            ' The form closes whether saving succeeded or failed; Close ends the dialog so that
            ' the forms it disabled are enabled again.
            Me.Close() : Me.Dispose()
        End Try
    End Sub

    Private Sub ButtonStorno_Click(sender As Object, e As EventArgs) Handles ButtonPokracovat.Click
        Try
            Me.Close() : Me.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "ButtonStorno_Click")
        End Try
    End Sub

    Private Sub DGInvoices_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DGInvoices.CellEnter
        ' The picker is hidden on every cell entry so it does not stay over another cell; RowIndex
        ' -1 is the header row.
        DateTimePicker1.Visible = False
        If e.RowIndex = -1 Then Exit Sub
        If e.ColumnIndex = 6 Then
            ' A new picker is placed over the cell on every entry into column 6, and the handlers
            ' attach to that new one; the previous one is released.
            DateTimePicker1.Dispose()
            DateTimePicker1 = New DateTimePicker
            DGInvoices.Controls.Add(DateTimePicker1)
            DateTimePicker1.Format = DateTimePickerFormat.Short
            ' Passing True clips the rectangle to the visible part of the cell, so the picker does
            ' not extend past the grid edge.
            Dim oRect As Rectangle = DGInvoices.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)
            DateTimePicker1.Size = New Size(oRect.Width, oRect.Height)
            DateTimePicker1.Location = New Point(oRect.X, oRect.Y)
            AddHandler DateTimePicker1.TextChanged, AddressOf DateTimePickerChange
            AddHandler DateTimePicker1.CloseUp, AddressOf DateTimePickerClose
        End If
    End Sub
    Private Sub DateTimePickerChange(sender As Object, e As EventArgs)
        ' The cell holds the short-date text of the current culture; saving parses it, or the
        ' dd.MM.yyyy text that the grid is loaded with.
        DGInvoices.CurrentCell.Value = DateTimePicker1.Text
    End Sub
    Private Sub DateTimePickerClose(sender As Object, e As EventArgs)
        ' The date picked is written even when it is the one shown, which changes no text.
        DateTimePickerChange(sender, e)
        DateTimePicker1.Visible = False
    End Sub

    Private Sub subSeznamFakturPoSplatnosti(strDealerID As String, strZakaznik As String, bolDealerversion As Boolean)
        'načtení nezaplacených faktur
        'vstup zadní řádky přečte z listu nezaplacené faktury
        'výstup načteny nezaplacene faktury a po splatnosti do DG
        'parametr KLIC_ODB a faktura po splatnosti
        Dim strRadekFaktury As String()
        Dim spList As List
        Dim polozkyListu As ListItemCollection
        Dim polozkalistu As ListItem
        Dim stringValuesNotes As FieldStringValues
        Dim camlQuery As CamlQuery
        Dim row As DataGridViewRow
        Dim decSuma As Decimal

        Try
            Me.Cursor = Cursors.WaitCursor
            spList = SharepointContext.Web.Lists.GetByTitle("B2B_unpaid_invoices")
            camlQuery = New CamlQuery
            decSuma = 0
            Application.DoEvents()

            Me.Cursor = Cursors.WaitCursor
            ' The dealer query matches Dealer_ID and Customer as text, escaped so that characters
            ' like < or & do not break the XML. The other query matches KLIC_ODB as a number, so a
            ' non-numeric Tag throws in CInt and ends in the message box.
            If bolDealerversion = True Then
                camlQuery.ViewXml = "<View Scope='RecursiveAll'><Query><Where><And><Eq><FieldRef Name ='Dealer_ID' /><Value Type='Text'>" & System.Security.SecurityElement.Escape(strDealerID) & "</Value></Eq><Eq><FieldRef Name ='Customer' /><Value Type='Text'>" & System.Security.SecurityElement.Escape(strZakaznik) & "</Value></Eq></And></Where><OrderBy><FieldRef Name ='After_due_date' Ascending='False' /></OrderBy></Query></View>"
            Else
                camlQuery.ViewXml = "<View Scope='RecursiveAll'><Query><Where><Eq><FieldRef Name ='KLIC_ODB' /><Value Type='Number'>" & CInt(strDealerID) & "</Value></Eq></Where><OrderBy><FieldRef Name ='After_due_date' Ascending='False' /></OrderBy></Query></View>"
            End If
            polozkyListu = spList.GetItems(camlQuery)
            SharepointContext.Load(polozkyListu)
            SharepointContext.ExecuteQuery()

            ' Each item costs one more round trip to load FieldValuesAsText, so n invoices take
            ' n+1 ExecuteQuery calls.
            For Each polozkalistu In polozkyListu
                ' The total uses the raw Unpaid values. For example, 100.5 and 20 give 120.50 in
                ' LabelSUM.
                decSuma += polozkalistu("Unpaid")
                stringValuesNotes = polozkalistu.FieldValuesAsText
                SharepointContext.Load(stringValuesNotes)
                SharepointContext.ExecuteQuery()
                ' Columns are 0 currency, 1 Paid, 2 Unpaid, 3 After_due_date, 4 Invoice_No, 5
                ' notes, 6 Will_be_Paid_DATE; save writes back only 5 and 6.
                strRadekFaktury = {polozkalistu("currency"), CDec(polozkalistu("Paid")).ToString("F2"), CDec(polozkalistu("Unpaid")).ToString("F2"), polozkalistu("After_due_date"), polozkalistu("Invoice_No"), stringValuesNotes("notes"), Format(polozkalistu("Will_be_Paid_DATE"), "dd.MM.yyyy")}
                row = DGInvoices.Rows(DGInvoices.Rows.Add(strRadekFaktury))
                row.Cells(3).Style.ForeColor = Color.Red
                row.Tag = polozkalistu.Id
            Next
            LabelCustomerName.Text = strZakaznik
            LabelSUM.Text = decSuma.ToString("F2")
            LabelNumber.Text = polozkyListu.Count
            Application.DoEvents()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "subKontrolaSplatnosti")
        Finally
            ' The wait cursor is reset even when loading fails.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
