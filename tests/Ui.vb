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
    Private ReadOnly handled As New HashSet(Of Form)

    ''' <summary>Texts of the message boxes answered, in order.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>Answers for the next message boxes (DialogResult) and input boxes (String).</summary>
    Public ReadOnly Answers As New Queue(Of Object)
    ''' <summary>Called on the UI thread for each other modal form; True when it was handled.</summary>
    Public OnDialog As Func(Of Form, Boolean)

    Public ReadOnly RepoDir As String = FindRepo()
    Public Root As String
    Public StoreDir As String

    Private Function FindRepo() As String
        Dim d = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(d, "stubs", "store"))
            d = Path.GetDirectoryName(d.TrimEnd("/"c))
        Loop
        Return d
    End Function

    ''' <summary>Runs the action on the UI thread and rethrows what it throws.</summary>
    Sub Run(action As Action)
        If host Is Nothing Then StartUiThread()
        Dim failure As Exception = Nothing
        host.Invoke(Sub()
                        Try
                            action()
                        Catch ex As Exception
                            failure = ex
                        End Try
                    End Sub)
        If failure IsNot Nothing Then Throw New TargetInvocationException(failure)
    End Sub

    Function Run(Of T)(f As Func(Of T)) As T
        Dim result As T
        Run(Sub() result = f())
        Return result
    End Function

    Private Sub StartUiThread()
        Dim ready As New ManualResetEventSlim
        Dim t As New Thread(Sub()
                                host = New Control()
                                host.CreateControl()
                                Dim timer As New Windows.Forms.Timer With {.Interval = 150}
                                AddHandler timer.Tick, AddressOf AnswerDialogs
                                timer.Start()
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
                Dim buttons = CType(f.GetType().GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), MessageBoxButtons)
                Dim answer = If(Answers.Count > 0 AndAlso TypeOf Answers.Peek() Is DialogResult, CType(Answers.Dequeue(), DialogResult),
                                If(buttons = MessageBoxButtons.YesNo OrElse buttons = MessageBoxButtons.YesNoCancel, DialogResult.Yes, DialogResult.OK))
                f.DialogResult = answer
            ElseIf f.GetType() Is GetType(Form) AndAlso Answers.Count > 0 AndAlso TypeOf Answers.Peek() Is String Then
                handled.Add(f)  ' an InputBox
                f.Controls.OfType(Of TextBox)().First().Text = CStr(Answers.Dequeue())
                f.DialogResult = DialogResult.OK
            ElseIf OnDialog IsNot Nothing Then
                handled.Add(f)
                Dim dialog = f
                host.BeginInvoke(Sub() If Not OnDialog(dialog) Then handled.Remove(dialog))
            End If
        Next
    End Sub

    ''' <summary>
    ''' A new root folder (with the given files of the sample store copied in), a fresh copy of the
    ''' sample store, and the program's globals as a new start has them.
    ''' </summary>
    Sub NewRoot(ParamArray iniFiles As String())
        Run(Sub()
                For Each f As Form In New ArrayList(Application.OpenForms)
                    f.Dispose()
                Next
            End Sub)
        handled.Clear() : Messages.Clear() : Answers.Clear() : OnDialog = Nothing
        Dim temp = Path.Combine(Path.GetTempPath(), "seltalio-tests", Guid.NewGuid().ToString("N"))
        Root = Path.Combine(temp, "root")
        StoreDir = Path.Combine(temp, "store")
        Directory.CreateDirectory(Root)
        CopyFolder(Path.Combine(RepoDir, "stubs", "store"), StoreDir)
        For Each name In iniFiles
            IO.File.Copy(Path.Combine(StoreDir, name), Path.Combine(Root, name))
        Next
        Environment.SetEnvironmentVariable("SHAREPOINT_STORE", StoreDir)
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

    ''' <summary>Points the program's setting at a value, as the start's config file does.</summary>
    Sub Setting(name As String, value As String)
        Global.SeltaLio.My.MySettings.Default(name) = value
    End Sub

    ''' <summary>The items of a list file of the store as dictionaries of field name to text.</summary>
    Function ListItems(site As String, title As String) As List(Of Dictionary(Of String, String))
        Dim doc = XDocument.Load(Path.Combine(StoreDir, site, title & ".xml"))
        Return doc.Root.Elements("Item").Select(Function(i) i.Elements("Field").ToDictionary(Function(x) x.Attribute("Name").Value, Function(x) x.Value)).ToList()
    End Function
End Module
