''' <summary>
''' E-mail prompt. The answer goes into strVysledekDialogu: "email:" and the address after OK,
''' "ZPET" after back.
''' </summary>
Public Class FormDotaz
    'dotaz na email
    Private Sub FormDotaz_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'preklad
        If PrelozitDoCZ Then
            ButtonOK.Text = JazykCZ.GetString("continue")
            ButtonZpet.Text = JazykCZ.GetString("storno")
        End If
    End Sub

    Private Sub ButtonOK_Click(sender As Object, e As EventArgs) Handles ButtonOK.Click
        strVysledekDialogu = "email:" & Trim(TextBoxEmail.Text)
        Close() : Dispose()
    End Sub

    Private Sub ButtonZpet_Click(sender As Object, e As EventArgs) Handles ButtonZpet.Click
        strVysledekDialogu = "ZPET"
        Close() : Dispose()
    End Sub

End Class
