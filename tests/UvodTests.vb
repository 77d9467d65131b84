Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices
Imports SeltaLio

''' <summary>FormUvod's jobs: start, update check, sign-in and language, records, invoices, INI.</summary>
Public Class UvodTests

    ''' <summary>An update server whose SeltaLio.exe is newer or older than the one in the root.</summary>
    Private Shared Sub UpdateServer(newer As Boolean)
        Dim folder = Path.Combine(Root, "..", "update")
        Directory.CreateDirectory(folder)
        For Each name In {"SeltaLio.exe", "SeltaLioAktualizace.exe"}
            IO.File.WriteAllText(Path.Combine(folder, name), name)
            IO.File.SetLastWriteTime(Path.Combine(folder, name), Now.AddDays(If(newer, 1, -1)))
        Next
        IO.File.WriteAllText(Path.Combine(Root, "SeltaLio.exe"), "installed")
        Setting("AdresaAktualizace", Serve(folder) & "SeltaLio.exe")
    End Sub

    ''' <summary>FormUvod as the application framework creates it, shown.</summary>
    Private Shared Function StartProgram() As FormUvod
        Dim app As New Global.SeltaLio.My.MyApplication()
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
        GetType(WindowsFormsApplicationBase).GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        Dim main = CType(GetType(WindowsFormsApplicationBase).GetProperty("MainForm", flags).GetValue(app), FormUvod)
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    <Fact>
    Sub StartShowsFormUvodSignedInFromTheIni()
        NewRoot("SeltaLio.ini")
        UpdateServer(newer:=False)
        Run(Sub()
                Dim main = StartProgram()
                Assert.True(main.Visible)
                Assert.All({main.ButtonOrderUpload, main.ButtonB2Bplatform, main.ButtonDownloadImages, main.ButtonOfferGenerator}, Sub(b) Assert.True(b.Visible AndAlso b.Enabled))
                Assert.Equal("NAHRÁT SOUBOR OBJEDNÁVKY", main.ButtonOrderUpload.Text)
                Assert.Equal("shop@partner.example", main.TextBoxName.Text)
                Assert.Equal("Heslo123", main.TextBoxPassword.Text)
                Assert.EndsWith(" - CZ", main.LabelVerze.Text)
                Assert.False(DEMOVERZE)
            End Sub)
        Assert.Empty(Messages)
    End Sub

End Class
