Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Reflection.Emit
Imports System.Runtime.ExceptionServices
Imports System.Threading

''' <summary>
''' Answers the dialogs a test expects, in order, as a user would: a timer on the test's thread
''' finds the open form with the expected title and runs the answer on it.
''' </summary>
Friend Class Dialogs
    Implements IDisposable

    Private ReadOnly expected As New Queue(Of Tuple(Of String, Action(Of Form), Func(Of Boolean)))
    Private WithEvents timer As New Windows.Forms.Timer With {.Interval = 50}

    ''' <summary>
    ''' The title and, for a message box, the text of each dialog answered.
    ''' </summary>
    Public ReadOnly Answered As New List(Of String)

    Public Sub New()
        timer.Start()
    End Sub

    Public Sub Expect(ByVal title As String, ByVal button As String)
        Expect(title, Sub(f) ClickButton(f, button))
    End Sub

    ''' <summary>
    ''' The answer waits while ready gives False.
    ''' </summary>
    Public Sub Expect(ByVal title As String, ByVal answer As Action(Of Form), Optional ByVal ready As Func(Of Boolean) = Nothing)
        expected.Enqueue(Tuple.Create(title, answer, If(ready, Function() True)))
    End Sub

    ''' <summary>
    ''' Types the path into a file dialog and clicks its Open or Save button.
    ''' </summary>
    Public Sub ExpectFile(ByVal title As String, ByVal dialog As FileDialog, ByVal path As String)
        Expect(title, Sub(f)
                          CType(Field(dialog, "fileNameComboBox"), ComboBox).Text = path
                          CType(Field(dialog, "openSaveButton"), Button).PerformClick()
                      End Sub)
    End Sub

    ''' <summary>
    ''' Pumps messages until every expected dialog was answered.
    ''' </summary>
    Public Sub WaitUntilAnswered()
        WaitFor(Function() expected.Count = 0)
    End Sub

    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        If expected.Count = 0 Then Return
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Visible AndAlso f.Text = expected.Peek().Item1 AndAlso expected.Peek().Item3.Invoke() Then
                Answered.Add(Describe(f))
                ' The answer runs after this tick, so that a dialog it opens is answered too.
                Dim answer As Action(Of Form) = expected.Dequeue().Item2
                f.BeginInvoke(Sub() answer(f))
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' The form's title and, for a message box, its text.
    ''' </summary>
    Private Shared Function Describe(ByVal f As Form) As String
        Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return f.Text & If(text Is Nothing, "", ": " & CStr(text.GetValue(f)))
    End Function

    Public Shared Sub ClickButton(ByVal parent As Control, ByVal text As String)
        FindControls(Of Button)(parent).First(Function(b) b.Text.Replace("&", "") = text).PerformClick()
    End Sub

    Public Shared Function FindControls(Of T As Control)(ByVal parent As Control) As List(Of T)
        Dim found As New List(Of T)
        For Each child As Control In parent.Controls
            If TypeOf child Is T Then found.Add(CType(child, T))
            found.AddRange(FindControls(Of T)(child))
        Next
        Return found
    End Function

    Public Shared Function Field(ByVal owner As Object, ByVal name As String) As Object
        Dim type As Type = owner.GetType()
        While type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance) Is Nothing
            type = type.BaseType
        End While
        Return type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner)
    End Function

    ''' <summary>
    ''' Calls a control's protected On... method, as the user's mouse or keyboard would.
    ''' </summary>
    Public Shared Sub Raise(ByVal control As Control, ByVal method As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, New Object() {e})
    End Sub

    Public Shared Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 60)
        Dim until As DateTime = DateTime.Now.AddSeconds(seconds)
        While Not condition()
            If DateTime.Now > until Then Throw New TimeoutException("The condition was not met in time. Open: " & String.Join(" | ", Application.OpenForms.Cast(Of Form).Select(AddressOf Describe)))
            Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class

''' <summary>
''' The web service's stand-in from stubs/, started on a free port with the latest version given.
''' </summary>
Friend Class StandInService
    Implements IDisposable

    Private ReadOnly process As Process
    Private ReadOnly lines As New List(Of String)
    Public ReadOnly Url As String

    Public Sub New(ByVal latestVersion As String)
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim info As New ProcessStartInfo(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ServiceStandIn.exe"), port & " " & latestVersion)
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        process = Process.Start(info)
        AddHandler process.OutputDataReceived, Sub(s, e)
                                                   SyncLock lines
                                                       If e.Data IsNot Nothing Then lines.Add(e.Data)
                                                   End SyncLock
                                               End Sub
        process.BeginOutputReadLine()
        WaitForLine("Service stand-in on port")
        Url = String.Format("http://127.0.0.1:{0}/servicequavetia.asmx", port)
        ' The setting points at the stand-in. A first run's Upgrade would reload it from the config file.
        TELVILIO.My.MySettings.Default.FirstRun = False
        TELVILIO.My.MySettings.Default("dotNetFuze_Obrino_ServiceQuaveTia") = Url
    End Sub

    Public Function WaitForLine(ByVal start As String) As String
        Dim found As String = Nothing
        Dialogs.WaitFor(Function()
                            SyncLock lines
                                found = lines.FirstOrDefault(Function(l) l.StartsWith(start))
                            End SyncLock
                            Return found IsNot Nothing
                        End Function)
        Return found
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        process.Kill()
        process.WaitForExit()
    End Sub
End Class

Friend Module Samples
    Private ReadOnly work As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly uiThread As Thread = StartUiThread()

    Private Function StartUiThread() As Thread
        Dim thread As New Thread(Sub()
                                     For Each item As Action In work.GetConsumingEnumerable()
                                         item()
                                     Next
                                 End Sub)
        thread.IsBackground = True
        thread.Name = "TestUI"
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        Return thread
    End Function

    ''' <summary>
    ''' Runs a test's window work on the one thread that all tests share, as the program runs its
    ''' windows on one thread.
    ''' </summary>
    Public Sub RunOnUiThread(ByVal test As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             test()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Writes lib.dll (Greeter.Hello) and app.exe, which prints Greeter.Hello(), into a new
    ''' lower-case folder under the temporary folder, and returns the folder.
    ''' </summary>
    Public Function MakeSample() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "fuze" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim libAssembly As AssemblyBuilder = AppDomain.CurrentDomain.DefineDynamicAssembly(New AssemblyName("lib"), AssemblyBuilderAccess.Save, folder)
        Dim greeter As TypeBuilder = libAssembly.DefineDynamicModule("lib", "lib.dll").DefineType("Greeter", TypeAttributes.Public)
        Dim hello As MethodBuilder = greeter.DefineMethod("Hello", MethodAttributes.Public Or MethodAttributes.Static, GetType(String), Type.EmptyTypes)
        hello.GetILGenerator().Emit(OpCodes.Ldstr, "hello from lib")
        hello.GetILGenerator().Emit(OpCodes.Ret)
        greeter.CreateType()
        libAssembly.Save("lib.dll")

        Dim appAssembly As AssemblyBuilder = AppDomain.CurrentDomain.DefineDynamicAssembly(New AssemblyName("app"), AssemblyBuilderAccess.Save, folder)
        Dim program As TypeBuilder = appAssembly.DefineDynamicModule("app", "app.exe").DefineType("Program")
        Dim main As MethodBuilder = program.DefineMethod("Main", MethodAttributes.Public Or MethodAttributes.Static, Nothing, Type.EmptyTypes)
        Dim il As ILGenerator = main.GetILGenerator()
        il.Emit(OpCodes.Call, Assembly.LoadFile(Path.Combine(folder, "lib.dll")).GetType("Greeter").GetMethod("Hello"))
        il.Emit(OpCodes.Call, GetType(Console).GetMethod("WriteLine", New Type() {GetType(String)}))
        il.Emit(OpCodes.Ret)
        program.CreateType()
        appAssembly.SetEntryPoint(main, PEFileKinds.ConsoleApplication)
        appAssembly.Save("app.exe")
        Return folder
    End Function

    ''' <summary>
    ''' Shows the main window as the program starts it: No to the expiry notice, then Cancel on
    ''' the registration screen. The service records the start's usage report.
    ''' </summary>
    Public Function OpenMainWindow(ByVal dialogs As Dialogs, ByVal service As StandInService) As MainForm
        dialogs.Expect("License expired", "No")
        dialogs.Expect("TELVILIO .NET FuZe registration", "Cancel")
        Dim form As New MainForm()
        form.Show()
        dialogs.WaitUntilAnswered()
        service.WaitForLine("Usage report")
        ' Mono shares one text caret among all threads: the splash screen's thread ends first,
        ' unless the update notice holds it until that is closed.
        Dialogs.WaitFor(Function() Not Application.OpenForms.OfType(Of SplashScreen).Any() OrElse Application.OpenForms.OfType(Of FrmUpdate).Any())
        Return form
    End Function

    ''' <summary>
    ''' Runs a test on the shared thread against a main window whose web service stand-in answers
    ''' this latest version.
    ''' </summary>
    Public Sub WithMainWindow(ByVal latestVersion As String, ByVal test As Action(Of MainForm, Dialogs, StandInService))
        RunOnUiThread(
            Sub()
                Using service As New StandInService(latestVersion), dialogs As New Dialogs()
                    Dim form As MainForm = OpenMainWindow(dialogs, service)
                    Try
                        test(form, dialogs, service)
                    Finally
                        form.Dispose()
                    End Try
                End Using
            End Sub)
    End Sub

    ''' <summary>
    ''' Adds a file with Add exe/dll.
    ''' </summary>
    Public Sub AddFile(ByVal form As MainForm, ByVal dialogs As Dialogs, ByVal file As String)
        dialogs.ExpectFile("Open", form.OpenFileDialogAddAssemblies, file)
        form.ButAddFile.PerformClick()
        dialogs.WaitUntilAnswered()
    End Sub

    ''' <summary>
    ''' Clicks the menu item with this caption.
    ''' </summary>
    Public Sub ClickItem(ByVal menu As VistaMenuControl.VistaMenuControl, ByVal caption As String)
        Dim index As Integer = menu.Items.FindIndex(Function(i) i.Text = caption)
        Dialogs.Raise(menu, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 10, index * menu.ItemHeight + 5, 0))
    End Sub
End Module
