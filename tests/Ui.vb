Imports System.Reflection
Imports System.Threading
Imports System.Xml.Linq
Imports SeltaLio

''' <summary>
''' Runs the program's forms on one UI thread, as the application does, against a fresh root
''' folder and a copy of the sample store, and answers the message boxes and dialogs it opens.
''' </summary>
Friend Module Ui
    Private host As Control
    Private failure As Exception
    Private ReadOnly handled As New HashSet(Of Form)

    ''' <summary>Texts of the message boxes answered, in order.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>Answers for the next message boxes (DialogResult) and input boxes (String).</summary>
    Public ReadOnly Answers As New Queue(Of Object)
    ''' <summary>Called on the UI thread for each other modal form; True when it was handled.</summary>
    Public OnDialog As Func(Of Form, Boolean)
    ''' <summary>Prints each message box text (for the child process of Program.Main).</summary>
    Public Echo As Boolean = Environment.GetEnvironmentVariable("SELTALIO_ECHO") IsNot Nothing

    Public ReadOnly RepoDir As String = FindRepo()
    Public Root As String
    Private noUpdate As String
    Public StoreDir As String

    Private Function FindRepo() As String
        Dim d = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(d, "stubs", "store"))
            d = Path.GetDirectoryName(d.TrimEnd("/"c))
        Loop
        Return d
    End Function

    ''' <summary>
    ''' Runs the action on the UI thread and rethrows what it or a dialog handler throws. After two
    ''' minutes the open dialogs are closed and the run fails.
    ''' </summary>
    Sub Run(action As Action)
        If host Is Nothing Then StartUiThread()
        failure = Nothing
        Dim done As New ManualResetEventSlim
        host.BeginInvoke(Sub()
                             Try
                                 action()
                             Catch ex As Exception
                                 If failure Is Nothing Then failure = ex
                             Finally
                                 done.Set()
                             End Try
                         End Sub)
        If Not done.Wait(TimeSpan.FromMinutes(2)) Then
            Dim open = String.Join(", ", Application.OpenForms.Cast(Of Form).Select(Function(f) f.Name & " " & f.Text))
            host.BeginInvoke(Sub()
                                 For Each f As Form In New ArrayList(Application.OpenForms)
                                     If f.Modal Then f.Close()
                                 Next
                             End Sub)
            done.Wait(TimeSpan.FromSeconds(30))
            Throw New TimeoutException("Still open: " & open)
        End If
        If failure IsNot Nothing Then Throw New TargetInvocationException(failure)
    End Sub

    Private Sub StartUiThread()
        Dim ready As New ManualResetEventSlim
        Dim t As New Thread(Sub()
                                host = New Control()
                                host.CreateControl()
                                Dim timer As New Windows.Forms.Timer With {.Interval = 150}
                                AddHandler timer.Tick, AddressOf AnswerDialogs
                                timer.Start()
                                ' the abort of this thread at the runner's exit must not close the forms left open
                                AddHandler Application.ThreadException, Sub(sender, e)
                                                                            If failure Is Nothing AndAlso TypeOf e.Exception IsNot ThreadAbortException Then failure = e.Exception
                                                                        End Sub
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.Wait()
    End Sub

    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        For Each f As Form In New ArrayList(Application.OpenForms)
            If Not f.Modal OrElse Not f.Visible OrElse handled.Contains(f) Then Continue For
            Dim text = TryCast(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(f), String)
            If text IsNot Nothing Then
                handled.Add(f)
                Messages.Add(text)
                If Echo Then Console.WriteLine(f.Text & ": " & text)
                Dim buttons = CType(f.GetType().GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), MessageBoxButtons)
                Dim answer = If(Answers.Count > 0 AndAlso TypeOf Answers.Peek() Is DialogResult, CType(Answers.Dequeue(), DialogResult),
                                If(buttons = MessageBoxButtons.YesNo OrElse buttons = MessageBoxButtons.YesNoCancel, DialogResult.Yes, DialogResult.OK))
                f.DialogResult = answer
            ElseIf f.GetType() Is GetType(Form) AndAlso Answers.Count > 0 AndAlso TypeOf Answers.Peek() Is String Then
                handled.Add(f)  ' an InputBox
                f.Controls.OfType(Of TextBox)().First().Text = CStr(Answers.Dequeue())
                f.DialogResult = DialogResult.OK
            ElseIf OnDialog IsNot Nothing AndAlso CBool(GetType(Form).GetField("shown_raised", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)) Then
                ' only once Load has ended: the forms' loaders run Application.DoEvents
                handled.Add(f)
                Dim dialog = f
                host.BeginInvoke(Sub()
                                     Try
                                         If Not OnDialog(dialog) Then handled.Remove(dialog)
                                     Catch ex As Exception
                                         If failure Is Nothing Then failure = ex
                                         dialog.Close()
                                     End Try
                                 End Sub)
            End If
        Next
    End Sub

    ''' <summary>FormUvod as the application framework creates it, shown.</summary>
    Function StartProgram() As FormUvod
        Dim app As New Global.SeltaLio.My.MyApplication()
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
        GetType(ApplicationServices.WindowsFormsApplicationBase).GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        Dim main = CType(GetType(ApplicationServices.WindowsFormsApplicationBase).GetProperty("MainForm", flags).GetValue(app), FormUvod)
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>Picks a file (or opens a folder) in an open-file dialog and confirms it.</summary>
    Function ChooseFile(dialog As Form, file As String) As Boolean
        If Not dialog.GetType().FullName.Contains("CommonDialog") Then Return False
        dialog.Controls.OfType(Of ComboBox)().Last(Function(c) c.GetType() Is GetType(ComboBox)).Text = file
        dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
        Return True
    End Function

    ''' <summary>
    ''' Runs Program.Main in a child process (for the jobs that end the program): FormUvod starts in
    ''' the current root folder and the named button is clicked. Gives the exit code and the output.
    ''' </summary>
    Function RunChild(button As String) As (ExitCode As Integer, Output As String)
        Dim start As New ProcessStartInfo("mono", $"""{Assembly.GetExecutingAssembly().Location}"" {button}") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        start.EnvironmentVariables("SELTALIO_ROOT") = Root
        start.EnvironmentVariables("SELTALIO_UPDATE") = Global.SeltaLio.My.MySettings.Default.AdresaAktualizace
        Using p = Process.Start(start)
            Dim output = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return (p.ExitCode, output)
        End Using
    End Function

    ''' <summary>
    ''' A new root folder (with the given files of the sample root folder copied in), a fresh copy of the
    ''' sample store, and the program's globals as a new start has them.
    ''' </summary>
    Sub NewRoot(ParamArray iniFiles As String())
        Run(Sub()
                For Each f As Form In New ArrayList(Application.OpenForms)
                    f.Dispose()
                Next
                Dim forms = Global.SeltaLio.My.MyProject.Forms
                For Each p In forms.GetType().GetProperties()
                    p.SetValue(forms, Nothing)
                Next
            End Sub)
        handled.Clear() : Messages.Clear() : Answers.Clear() : OnDialog = Nothing
        Dim temp = Path.Combine(Path.GetTempPath(), "seltaliotests", Guid.NewGuid().ToString("N"))
        Root = Path.Combine(temp, "root")
        StoreDir = Path.Combine(temp, "store")
        Directory.CreateDirectory(Root)
        CopyFolder(Path.Combine(RepoDir, "stubs", "store"), StoreDir)
        For Each name In iniFiles
            IO.File.Copy(Path.Combine(RepoDir, "stubs", "root", name), Path.Combine(Root, name))
        Next
        Environment.SetEnvironmentVariable("SHAREPOINT_STORE", StoreDir)
        IO.File.WriteAllText(Path.Combine(Root, "SeltaLio.exe"), "installed")
        If noUpdate Is Nothing Then
            Dim folder = Path.Combine(temp, "..", "no-update")
            Directory.CreateDirectory(folder)
            IO.File.WriteAllText(Path.Combine(folder, "SeltaLio.exe"), "published")
            IO.File.SetLastWriteTime(Path.Combine(folder, "SeltaLio.exe"), Now.AddYears(-1))
            noUpdate = Serve(folder) & "SeltaLio.exe"
        End If
        ConfigSettings()
        Setting("AdresaAktualizace", noUpdate)
        KorenovaSlozka = Root
        strSlozkaObrazku = Root & "\ICO"
        Directory.CreateDirectory(strSlozkaObrazku)
        PrelozitDoCZ = False : DEMOVERZE = False : bolDealerVerze = False
        strDealerINI = Nothing : strJazykovaVerze = Nothing : strVybranaAplikace = Nothing
        DatumExpedice = Now.Date
    End Sub

    Sub CopyFolder(source As String, target As String)
        Directory.CreateDirectory(target)
        For Each f In Directory.GetFiles(source)
            IO.File.Copy(f, Path.Combine(target, Path.GetFileName(f)), True)
        Next
        For Each d In Directory.GetDirectories(source)
            CopyFolder(d, Path.Combine(target, Path.GetFileName(d)))
        Next
    End Sub

    ''' <summary>Serves a folder over HTTP on 127.0.0.1, as the README start does; gives its address.</summary>
    Function Serve(folder As String) As String
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Dim p = Process.Start(New ProcessStartInfo("python3", $"-m http.server {port} --bind 127.0.0.1 --directory ""{folder}""") With {
                              .UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True})
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() If Not p.HasExited Then p.Kill()
        For i = 1 To 50
            Try
                Using c As New Net.Sockets.TcpClient("127.0.0.1", port)
                End Using
                Exit For
            Catch
                Thread.Sleep(100)
            End Try
        Next
        Return $"http://127.0.0.1:{port}/"
    End Function

    ''' <summary>
    ''' Serves stubs/media as the product-image server, points the image-address setting and the
    ''' store's photo links (written for the README start's port 8082) at it.
    ''' </summary>
    Sub MediaServer()
        Dim address = Serve(Path.Combine(RepoDir, "stubs", "media"))
        Setting("AdresaObrazku", address)
        For Each list In Directory.GetFiles(StoreDir, "BRAND*.xml")
            IO.File.WriteAllText(list, IO.File.ReadAllText(list).Replace("http://127.0.0.1:8082/", address))
        Next
    End Sub

    ''' <summary>Lets the message loop run until the condition holds (at most a minute).</summary>
    Sub WaitFor(condition As Func(Of Boolean))
        Dim limit = Now.AddMinutes(1)
        Do Until condition() OrElse Now > limit
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>The program's settings as src/App.config, the start's config file, holds them (the accounts among them).</summary>
    Sub ConfigSettings()
        For Each s In XDocument.Load(Path.Combine(RepoDir, "src", "App.config")).Descendants("setting")
            Setting(s.@name, s.<value>.Value)
        Next
    End Sub

    ''' <summary>Points the program's setting at a value, as the start's config file does.</summary>
    Sub Setting(name As String, value As String)
        Global.SeltaLio.My.MySettings.Default(name) = value
    End Sub

    ''' <summary>The values of one column of a grid as text, row by row.</summary>
    Function Column(grid As DataGridView, index As Integer) As String()
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(index).Value)).ToArray()
    End Function

    ''' <summary>The items of a list file of the store as dictionaries of field name to text.</summary>
    Function ListItems(site As String, title As String) As List(Of Dictionary(Of String, String))
        Dim doc = XDocument.Load(Path.Combine(StoreDir, site, title & ".xml"))
        Return doc.Root.Elements("Item").Select(Function(i) i.Elements("Field").ToDictionary(Function(x) x.Attribute("Name").Value, Function(x) x.Value)).ToList()
    End Function
End Module
