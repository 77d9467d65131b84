''' <summary>
''' A dialog that asks for either a warehouse or an order kind and writes the choice onto one of
''' three other forms. The shared strVybranaAplikace picks the target form ("OrderGenerator",
''' "OfferGenerator" or "OrderUpload"), and the string in GroupBoxInfo.Tag ("STOCK" or "ORDER")
''' picks which value is written, so both must be set before the button is clicked. For OrderUpload,
''' toggling RadioButton2 shows extra season and date controls, and the button then stores the
''' picked date in the shared DatumExpedice.
''' </summary>
Public Class FormVyber
    'vyberovy formular
    Private Sub FormVyber_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'preklad
        If PrelozitDoCZ Then
            ' Captions are replaced only when PrelozitDoCZ is set; otherwise the designer texts
            ' stay.
            ButtonVyber.Text = JazykCZ.GetString("continue")
            GroupBoxDeliveryDate.Text = JazykCZ.GetString("deliverydate")
            GroupBoxSeason.Text = JazykCZ.GetString("season_prices")
            RadioButton000.Text = JazykCZ.GetString("season_prices_000")
            RadioButton180.Text = JazykCZ.GetString("season_prices_180")
            RadioButton300.Text = JazykCZ.GetString("season_prices_300")
            ' Only the OfferGenerator run gets a translated GroupBoxInfo caption; other
            ' applications keep the existing one.
            If strVybranaAplikace = "OfferGenerator" Then
                GroupBoxInfo.Text = JazykCZ.GetString("offer_generator")
            End If
        End If
    End Sub

    Private Sub ButtonVyber_Click(sender As Object, e As EventArgs) Handles ButtonVyber.Click
        Try
            ' If the Tag or the application name matches no case, nothing is written but the
            ' dialog still closes.
            Select Case GroupBoxInfo.Tag
                Case "STOCK" 'vybrany SKLAD
                    Select Case strVybranaAplikace
                        Case "OrderGenerator"
                            ' The warehouse code is the first three characters of the radio
                            ' caption. A caption shorter than three characters throws, and the
                            ' Catch keeps the dialog open. Each If is checked separately, so if
                            ' several buttons were checked the last one would win.
                            If RadioButton1.Checked Then FormOrderGenerator.DropDownButtonSklad.Text = RadioButton1.Text.Substring(0, 3)
                            If RadioButton2.Checked Then FormOrderGenerator.DropDownButtonSklad.Text = RadioButton2.Text.Substring(0, 3)
                            If RadioButton3.Checked Then FormOrderGenerator.DropDownButtonSklad.Text = RadioButton3.Text.Substring(0, 3)
                            If RadioButton4.Checked Then FormOrderGenerator.DropDownButtonSklad.Text = RadioButton4.Text.Substring(0, 3)
                        Case "OfferGenerator"
                            If RadioButton1.Checked Then FormOfferGenerator.DropDownButtonSklad.Text = RadioButton1.Text.Substring(0, 3)
                            If RadioButton2.Checked Then FormOfferGenerator.DropDownButtonSklad.Text = RadioButton2.Text.Substring(0, 3)
                            If RadioButton3.Checked Then FormOfferGenerator.DropDownButtonSklad.Text = RadioButton3.Text.Substring(0, 3)
                            If RadioButton4.Checked Then FormOfferGenerator.DropDownButtonSklad.Text = RadioButton4.Text.Substring(0, 3)
                        Case "OrderUpload"
                            If RadioButton1.Checked Then FormOrderUpload.DropDownButtonSklad.Text = RadioButton1.Text.Substring(0, 3)
                            If RadioButton2.Checked Then FormOrderUpload.DropDownButtonSklad.Text = RadioButton2.Text.Substring(0, 3)
                            If RadioButton3.Checked Then FormOrderUpload.DropDownButtonSklad.Text = RadioButton3.Text.Substring(0, 3)
                            If RadioButton4.Checked Then FormOrderUpload.DropDownButtonSklad.Text = RadioButton4.Text.Substring(0, 3)
                    End Select
                Case "ORDER" 'vybrany druh objednavky
                    Select Case strVybranaAplikace
                        Case "OrderGenerator"
                            ' RadioButton1 gives type "0" and anything else gives "1".
                            FormOrderGenerator.DropDownButtonTypObjednavky.Text = IIf(RadioButton1.Checked = True, "0", "1")
                            ' This can only hide the label, never show it. A hidden label stays
                            ' hidden, and a visible one stays visible only for RadioButton1.
                            If FormOrderGenerator.LabelKomise.Visible Then FormOrderGenerator.LabelKomise.Visible = IIf(RadioButton1.Checked = True, True, False)
                        Case "OfferGenerator"
                            FormOfferGenerator.DropDownButtonTypObjednavky.Text = IIf(RadioButton1.Checked = True, "0", "1")
                            If FormOfferGenerator.LabelKomise.Visible Then FormOfferGenerator.LabelKomise.Visible = IIf(RadioButton1.Checked = True, True, False)
                        Case "OrderUpload"
                            FormOrderUpload.DropDownButtonTypObjednavky.Text = If(RadioButton1.Checked = True, "0", "1")
                            ' The availability check is switched on only for the RadioButton1
                            ' order kind.
                            FormOrderUpload.CheckBoxCheckAvailability.Checked = If(RadioButton1.Checked = True, True, False)
                            ' A future order extends type "1" with the price-list suffix, e.g.
                            ' RadioButton180 gives "1180", and is dispatched on the picked date.
                            If RadioButton2.Checked Then 'vybrano objednavky budouci
                                ' DatumExpedice is set only here, and the title below reads it
                                ' only in this same RadioButton2 case.
                                DatumExpedice = DateTimePickerDeliveryDate.Value
                                ' If no season button is checked, the type stays "1" from the line
                                ' above.
                                If RadioButton000.Checked Then FormOrderUpload.DropDownButtonTypObjednavky.Text = "1000"
                                If RadioButton180.Checked Then FormOrderUpload.DropDownButtonTypObjednavky.Text = "1180"
                                If RadioButton300.Checked Then FormOrderUpload.DropDownButtonTypObjednavky.Text = "1300"
                            End If
                            ' For example, a future order gives "ORDER UPLOAD [<RadioButton2
                            ' caption> - <short date>]", and the date format follows the current
                            ' culture.
                            FormOrderUpload.Text = "ORDER UPLOAD [" & If(RadioButton2.Checked, RadioButton2.Text & " - " & DatumExpedice.ToShortDateString, RadioButton1.Text) & "]"
                    End Select
            End Select
            ' This is reached only on success. After an error the dialog stays open for another
            ' try. Close ends the dialog so that the forms it disabled are enabled again.
            Close() : Dispose()
        Catch ex As Exception
            ' The handler name is the box title, and the form stays open.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ButtonVyber_Click")
        End Try
    End Sub

    ''' <summary>
    ''' This fires on both check and uncheck, so choosing RadioButton1 hides the extra controls
    ''' again.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        Try
            If strVybranaAplikace = "OrderUpload" Then
                GroupBoxSeason.Visible = RadioButton2.Checked
                ' MinDate is set before Value so that no past date can be picked. Each toggle
                ' resets the date to now.
                DateTimePickerDeliveryDate.MinDate = Now
                DateTimePickerDeliveryDate.Value = Now
                DateTimePickerDeliveryDate.Visible = RadioButton2.Checked
                ' The taller size, 390 instead of 220, makes room for the season and date
                ' controls.
                Height = If(RadioButton2.Checked, 390, 220)
                ' Lets the form repaint at its new size right away.
                Application.DoEvents()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "RadioButton2_CheckedChanged")
        End Try
    End Sub

End Class
