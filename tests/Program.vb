Imports SeltaLio

''' <summary>
''' Entry of the child process that Ui.RunChild starts for the jobs that end the program with End:
''' FormUvod starts as the application starts it, in the root folder SELTALIO_ROOT, and the button
''' named by the argument is clicked. Message boxes get their first button and other dialogs are
''' closed; their texts and names are printed. Exit code 3: the program did not end.
''' </summary>
Friend Module Program
    Function Main(args As String()) As Integer
        Echo = True
        Root = Environment.GetEnvironmentVariable("SELTALIO_ROOT")
        KorenovaSlozka = Root
        strSlozkaObrazku = Root & "\ICO"
        ConfigSettings()
        Setting("AdresaAktualizace", Environment.GetEnvironmentVariable("SELTALIO_UPDATE"))
        OnDialog = Function(f)
                       Console.WriteLine("FORM:" & f.Name)
                       f.Close()
                       Return True
                   End Function
        Run(Sub() CType(StartProgram().Controls.Find(args(0), True)(0), Button).PerformClick())
        Return 3
    End Function
End Module
