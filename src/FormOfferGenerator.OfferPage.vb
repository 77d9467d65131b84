' Builds an HTML offer page from the product grid. A fixed head and style block comes first, then
' a header line read from form controls. Each row whose background is green becomes a block of
' table rows with images, price, model, text and colour swatches. Each block is collected in a
' scratch string and then appended to the page.
Imports System.Net.Mail
Imports ClosedXML.Excel
Imports Microsoft.SharePoint.Client
Imports System.IO

Partial Public Class FormOfferGenerator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The grid parameter is not read; rows always come from DGpolozky.
    ''' </summary>
    Private Function GridViewToHtmlTable2(ListViewSeznam As DataGridView) As String
        ' htmlSeznamDetailni starts as Nothing, and VB string concatenation treats that as empty,
        ' so the first += works without an initializer.
        Dim htmlSeznam As String = "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbNewLine,
            htmlSeznamDetailni As String
        Dim popis00, popis01, popis02, popis11, popis12, obrazek As String

        htmlSeznam += "<head>" & vbNewLine
        htmlSeznam += "<meta content = 'text/html; charset=utf-8' http-equiv='Content-Type' />" & vbNewLine
        htmlSeznam += "<title>SELTALIO</title>" & vbNewLine
        htmlSeznam += "<style type = 'text/css' >" & vbNewLine
        htmlSeznam += ".tabulka {Font-family:  'Segoe UI', Tahoma, Geneva, Verdana, sans-serif; font-size: small; color: #333333; width: 100%}" & vbNewLine
        htmlSeznam += ".bunka {Padding Top:   5px; Font-Size: small; Text-align: left; Font-family:  'Segoe UI', Tahoma, Geneva, Verdana, sans-serif;}" & vbNewLine
        htmlSeznam += ".bunkaCena {Padding Top: 5px; Font-Size: x-large;    Text-align: Left; Font-weight: bold; Font-family:  'Segoe UI', Tahoma, Geneva, Verdana, sans-serif;}" & vbNewLine
        htmlSeznam += ".bunkaModel {Padding Top: 5px; Font-Size: large; Text-align: Left; Font-weight: bold; color: #008000; Font-family:  'Segoe UI', Tahoma, Geneva, Verdana, sans-serif;}" & vbNewLine
        htmlSeznam += ".bunkaItem {Padding Top: 5px; Font-Size: small; Text-align: Left; Font-weight: bold;" & vbTab & "Font-family:  'Segoe UI', Tahoma, Geneva, Verdana, sans-serif;}" & vbNewLine
        htmlSeznam += "</style>" & vbNewLine
        htmlSeznam += "</head>" & vbNewLine


        htmlSeznam += "<body>" & vbNewLine
        htmlSeznam += "<span Class='tabulka'><img src='https://static.wixstatic.com/media/b48d5e_83c1827a5da8428083cab1e42b976267~mv2.png/v1/fill/w_622,h_200,al_c,usm_0.66_1.00_0.01/b48d5e_83c1827a5da8428083cab1e42b976267~mv2.png' width='290'/><br>"
        htmlSeznam &= "Offer Number: <strong>1</strong>" & "&nbsp;&nbsp;&nbsp;&nbsp; " & "Date: <strong>" & Now.ToShortDateString & "</strong>" & "&nbsp;&nbsp;&nbsp;&nbsp; " & "Stock: <strong>" & DropDownButtonSklad.Text & "</strong>"
        ' The type reads ORDER only when the dropdown text is exactly "0"; any other text,
        ' including empty, gives PREORDER. The discount text appears only while its label is
        ' visible.
        htmlSeznam &= "&nbsp;&nbsp;&nbsp;&nbsp; " & "Type: <strong>" & If(DropDownButtonTypObjednavky.Text = "0", "ORDER", "PREORDER") & "</strong>" & "&nbsp;&nbsp;&nbsp;&nbsp; " & "Note: <strong>" & TextBoxOptionalNote.Text & "</strong>" & "&nbsp;&nbsp;&nbsp;&nbsp; " & "<strong>" & If(LabelSleva.Visible, LabelSleva.Text, "") & "</strong></span><br /><br />"
        htmlSeznam += "<table cellspacing=10>" & vbNewLine & "<hr>"

        For Each r As DataGridViewRow In DGpolozky.Rows
            ' Only rows coloured green are output, so the row colour acts as the selection flag.
            If r.DefaultCellStyle.BackColor = Color.Green Then

                ' Turns the local icon path in cell 0's Tag into a web URL. Replace swaps every
                ' "ico", so other "ico" text in the path changes too.
                obrazek = (r.Cells(0).Tag.ToString.Replace(KorenovaSlozka & "\ICO\", "http://media.dorberia.com/ico/mid-").
                                 Replace("ico", "small"))
                popis01 = r.Tag
                htmlSeznam += "<tr>" & vbNewLine

                ' A rowspan of 7 keeps the main image beside the price, model, text, two detail
                ' lines, swatch line and gallery line that follow.
                htmlSeznamDetailni += "<td Class='bunka' rowspan='7'>"
                htmlSeznamDetailni += "<a href='" & obrazek.Replace("small", "large") & "' target='_blank'><img src='" & obrazek & "'></a>"

                ' Cell 8 holds the price, followed by the unit text from tl8.Tag.
                htmlSeznamDetailni += "<td Class='bunkaCena'>" & r.Cells(8).Value & " " & tl8.Tag & "<tr>"
                htmlSeznamDetailni += "<td Class='bunkaModel'>" & r.Cells(1).Value & "<tr>"
                htmlSeznamDetailni += "<td Class='bunkaItem'>" & popis01 & "<tr>"

                htmlSeznamDetailni += "<td Class='bunka'>" & r.Cells(4).Tag & "<tr>"
                htmlSeznamDetailni += "<td Class='bunka'>" & r.Cells(2).Tag & "<tr><td Class='bunka'>"

                If r.Cells(9).Tag IsNot Nothing Then
                    ' Cell 9's Tag holds semicolon-separated codes, and each code becomes a 32px
                    ' swatch linked to its large image.
                    Dim RetezecBarvy As String() = r.Cells(9).Tag.Split(";")
                    For Each B As String In RetezecBarvy

                        htmlSeznamDetailni &= "<a href = 'http://media.dorberia.com/large/mid-par_" & B & ".png' target='_blank'><img src='http://media.dorberia.com/small/mid-par_" & B & ".png'  height='32'></a>" & "&nbsp;&nbsp;"
                    Next
                End If

                htmlSeznamDetailni += "<tr><td Class='bunka' colspan='2'>"

                ' The row Tag needs at least three dash-separated parts or indexing throws. For
                ' example, "ABC-123-02" gives the prefix "ABC-123-" and the current picture
                ' "02.jpg".
                Dim RetezecPopis = popis01.Split("-")
                popis01 = RetezecPopis(0) & "-" & RetezecPopis(1) & "-"
                popis02 = RetezecPopis(2) & ".jpg"

                ' Lists the sibling pictures sharing the prefix in the local ICO folder, skipping
                ' names that contain "medium".
                For Each s As String In FileIO.FileSystem.GetFiles(KorenovaSlozka & "\ICO", FileIO.SearchOption.SearchTopLevelOnly, popis01 & "*.jpg")
                    If Not s.Contains("medium") Then

                        ' Part 2 of the file name, e.g. "02.jpg" of "ABC-123-02.jpg".
                        popis12 = IO.Path.GetFileName(s).Split("-")(2)
                        ' Swaps the current picture's suffix in the URL for the sibling's. The
                        ' result is a large link and an ico thumbnail.
                        popis11 = obrazek.Replace(popis02, popis12)
                        popis00 = (popis11.Replace("small", "large"))
                        popis11 = (popis11.Replace("small", "ico"))

                        htmlSeznamDetailni += "<a href ='" & popis00 & "' target='_blank'><img src='" & popis11 & "' ></a>&nbsp;&nbsp;"

                    End If
                Next
                htmlSeznamDetailni += "</tr><tr><td Class='bunka' colspan='2'><hr>"


                htmlSeznam += htmlSeznamDetailni

                htmlSeznam += "</tr>" & vbNewLine
                ' Clears the scratch buffer so the next green row does not repeat this row's
                ' markup.
                htmlSeznamDetailni = ""
            End If
        Next

        htmlSeznam += "</table>" & vbNewLine
        htmlSeznam += "</body>" & vbNewLine
        ' The generation timestamp is appended after the closing body tag in a fixed
        ' day/month/year 24-hour format.
        htmlSeznam += "<span Class=" & Chr(34) & " tabulka" & Chr(34) & "><br/><br/><br/>" & "Generated on: " & DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss") & "</span>" & vbNewLine
        htmlSeznam += "</html>"
        Return htmlSeznam
    End Function
End Class
