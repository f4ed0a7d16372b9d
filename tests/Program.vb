Imports System.Reflection
Imports System.Text
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's windows on one UI thread with a message loop, as the program does, and
''' records what the stand-in audio plugin writes and which message boxes appear. Message boxes
''' are answered with MessageBoxAnswer so that no test waits on a person.
''' </summary>
Public Module Program

    Public MessageBoxAnswer As DialogResult = DialogResult.OK
    Private ReadOnly Messages As New List(Of String)
    Private ReadOnly Output As New StringBuilder
    Private Marshal As Control

    ''' <summary>Keeps a copy of everything written to the console.</summary>
    Private Class Recorder
        Inherits TextWriter
        Private ReadOnly Console As TextWriter = System.Console.Out
        Public Overrides ReadOnly Property Encoding As Encoding = Encoding.UTF8
        Public Overrides Sub Write(value As Char)
            SyncLock Output
                Output.Append(value)
                Console.Write(value)
            End SyncLock
        End Sub
    End Class

    ''' <summary>
    ''' The tests' own process is started with an argument to run a part of the program that ends
    ''' the process: "load-plugin Name" loads one audio plugin, "start args" runs GameVibe, and
    ''' "exit args" runs it, opens Vibe Creator and chooses Exit from the tray menu after three
    ''' seconds and then sends it a datagram.
    ''' </summary>
    <STAThread>
    Sub Main(ByVal args As String())
        Dim closer As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler closer.Tick, Sub() AnswerMessageBoxes(Sub(text) Console.WriteLine("message: " & text))
        closer.Start()
        If args(0) = "load-plugin" Then
            Dim loader As New GameVibe_Interface.Plugin_GameVibe
            loader.load_GameDashPlugin(args(1))
            Console.WriteLine("loaded " & loader.GameVibe_plugin.AudioAPIName_GameVibe)
        Else
            If args(0) = "exit" Then
                Dim clicker As New Windows.Forms.Timer With {.Interval = 3000}
                AddHandler clicker.Tick, Sub()
                                             clicker.Stop()
                                             ' Vibe Creator disables the main window while it is open.
                                             GameVibe.My.MyProject.Forms.frm_GameVibe.btn_VibeSettings.PerformClick()
                                             GameVibe.My.MyProject.Forms.frm_GameVibe.ExitToolStripMenuItem.PerformClick()
                                         End Sub
                clicker.Start()
            End If
            GameVibe.My.MyProject.Application.Run(args.Skip(1).ToArray)
            If args(0) = "exit" Then
                ' The game engine may still send while the program closes.
                Send(65534, "GameName:-")
                Thread.Sleep(1000)
            End If
            Console.WriteLine("closed")
        End If
    End Sub

    Private Sub Record(ByVal text As String)
        SyncLock Messages
            Messages.Add(text)
        End SyncLock
    End Sub

    Private Sub AnswerMessageBoxes(ByVal Report As Action(Of String))
        For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType.Name = "MessageBoxForm").ToList
            Dim field As FieldInfo = box.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Report(box.Text & ": " & If(field Is Nothing, "", field.GetValue(box)))
            box.DialogResult = MessageBoxAnswer
        Next
    End Sub

    ''' <summary>Starts the UI thread and the recording of the console, once.</summary>
    Private Sub StartUi()
        If Marshal IsNot Nothing Then Return
        Console.SetOut(New Recorder)
        Dim ready As New ManualResetEvent(False)
        Dim ui As New Thread(Sub()
                                 ' An exception the program leaves unhandled on this thread is written out
                                 ' rather than closing every window, as happens when the runner ends.
                                 AddHandler Application.ThreadException, Sub(sender, e) Console.WriteLine(e.Exception)
                                 Marshal = New Control
                                 Marshal.CreateControl()
                                 Dim closer As New Windows.Forms.Timer With {.Interval = 100}
                                 AddHandler closer.Tick, Sub() AnswerMessageBoxes(AddressOf Record)
                                 closer.Start()
                                 ready.Set()
                                 Application.Run()
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        ready.WaitOne()
    End Sub

    ''' <summary>Runs an action of a test on the UI thread and waits for it.</summary>
    Public Sub OnUi(ByVal action As Action)
        StartUi()
        Marshal.Invoke(action)
    End Sub

    Public Function OnUi(Of T)(ByVal getter As Func(Of T)) As T
        Dim result As T
        OnUi(Sub() result = getter())
        Return result
    End Function

    Public ReadOnly Games As String() = {"-", "Game A", "Game B", "Game C", "Game D"}

    ''' <summary>Listens where the saved game-manager address points, as the game manager does.</summary>
    Public GameManager As Net.Sockets.UdpClient

    ''' <summary>
    ''' Starts GameVibe's main window once, as the program's start does, with a game list of four
    ''' games and a saved game-manager address on this machine.
    ''' </summary>
    Public Function Main_Window() As frm_GameVibe
        If GameManager Is Nothing Then
            File.WriteAllLines(SavePath_GameVibe & "/GameList.cfg", Games)
            File.WriteAllText(SavePath_GameVibe & "/GameManager_SavedIp.cfg", "127.0.0.2")
            GameManager = New Net.Sockets.UdpClient(New Net.IPEndPoint(Net.IPAddress.Parse("127.0.0.2"), 65527))
            GameManager.Client.ReceiveTimeout = 5000
            OnUi(Sub() GameVibe.My.MyProject.Forms.frm_GameVibe.Show())
            ' The tray icon is taken down while the UI thread still runs; left to the finalizer
            ' at exit, Mono fails on it and the run ends with an error.
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() OnUi(Sub() GameVibe.My.MyProject.Forms.frm_GameVibe.NotifyIcon1.Dispose())
        End If
        Return OnUi(Function() GameVibe.My.MyProject.Forms.frm_GameVibe)
    End Function

    ''' <summary>Lines the stand-in plugin and the program wrote since the last call.</summary>
    Public Function TakeOutput() As String
        StartUi()
        SyncLock Output
            Dim text As String = Output.ToString
            Output.Clear()
            Return text
        End SyncLock
    End Function

    Public Function TakeMessages() As List(Of String)
        SyncLock Messages
            Dim list As New List(Of String)(Messages)
            Messages.Clear()
            Return list
        End SyncLock
    End Function

    ''' <summary>Waits until the stand-in plugin has written a line that matches the pattern, keeping what it wrote in Heard.</summary>
    Public Function Hears(ByVal Heard As StringBuilder, ByVal Pattern As String) As Boolean
        Return WaitFor(Function()
                           Heard.Append(TakeOutput)
                           Return RegularExpressions.Regex.IsMatch(Heard.ToString, Pattern)
                       End Function)
    End Function

    ''' <summary>Waits up to five seconds for a condition that the program meets on its own threads.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        Dim clock As Stopwatch = Stopwatch.StartNew
        While clock.ElapsedMilliseconds < 5000
            If condition() Then Return True
            Thread.Sleep(20)
        End While
        Return condition()
    End Function

    ''' <summary>Raises an event of a control or component as a person's click or key would, through its OnX method.</summary>
    Public Sub Raise(ByVal Target As Object, ByVal OnEvent As String, Optional ByVal Args As EventArgs = Nothing)
        Dim Type As Type = Target.GetType
        While Type.GetMethod(OnEvent, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.DeclaredOnly) Is Nothing
            Type = Type.BaseType
        End While
        Type.GetMethod(OnEvent, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.DeclaredOnly).Invoke(Target, {If(Args, EventArgs.Empty)})
    End Sub

    ''' <summary>Sends one datagram on loopback, as the game manager or the game engine does.</summary>
    Public Sub Send(ByVal Port As Integer, ByVal Text As String)
        Using client As New Net.Sockets.UdpClient
            Dim bytes As Byte() = Encoding.ASCII.GetBytes(Text)
            client.Send(bytes, bytes.Length, "127.0.0.1", Port)
        End Using
    End Sub

    ''' <summary>Runs this test program in a process of its own and returns what it wrote.</summary>
    Public Function RunChild(ByVal DataFolder As String, ByVal ParamArray args As String()) As String
        Return RunChild(DataFolder, False, args)
    End Function

    ''' <summary>With OwnNetwork, the process has a network of its own, where GameVibe's ports are free.</summary>
    Public Function RunChild(ByVal DataFolder As String, ByVal OwnNetwork As Boolean, ByVal ParamArray args As String()) As String
        Dim command As String = """" & Assembly.GetExecutingAssembly.Location & """ " & String.Join(" ", args)
        ' Mono's windows need the loopback interface, which a new network starts without.
        Dim info As New ProcessStartInfo(If(OwnNetwork, "unshare", "mono"), If(OwnNetwork, "-n sh -c 'ip link set lo up && exec mono " & command.Replace("'", "") & "'", command)) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        info.EnvironmentVariables("XDG_DATA_HOME") = DataFolder
        Using child As Process = Process.Start(info)
            Dim text As Tasks.Task(Of String) = child.StandardOutput.ReadToEndAsync
            Assert.True(child.WaitForExit(30000))
            Assert.Equal(0, child.ExitCode)
            Return text.Result
        End Using
    End Function

End Module
