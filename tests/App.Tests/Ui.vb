Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one thread with a message loop, as the program does, so that
''' its timers tick; each test resets the Config files and closes the forms it opened.
''' </summary>
Module Ui
    Private host As Form
    Private loopThread As Thread
    ''' <summary>The message loop's context; a test sets its MainForm as My.MyApplication does.</summary>
    Public loopContext As ApplicationContext

    ''' <summary>The program's default form instances (My.Forms), as its own code uses them.</summary>
    ReadOnly Property Forms As Global.My.MyProject.MyForms
        Get
            Return Global.My.MyProject.Forms
        End Get
    End Property

    Sub Run(ByVal action As Action)
        ' Started again after a test that ends the message loop, as the program's Exit does.
        If loopThread Is Nothing OrElse Not loopThread.IsAlive Then
            Dim ready As New ManualResetEvent(False)
            Dim t As New Thread(Sub()
                                    host = New Form()
                                    host.CreateControl()
                                    Dim h = host.Handle
                                    loopContext = New ApplicationContext()
                                    ready.Set()
                                    Application.Run(loopContext)
                                End Sub)
            t.IsBackground = True
            t.SetApartmentState(ApartmentState.STA)
            t.Start()
            ready.WaitOne()
            loopThread = t
        End If
        host.Invoke(action)
    End Sub

    ''' <summary>
    ''' Runs steps on the UI thread, closing each MessageBox they open as its OK button would, and
    ''' returns how many opened.
    ''' </summary>
    Function MessageBoxesOf(ByVal steps As Action) As Integer
        Dim shown = 0
        Dim closer As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                                    If box IsNot Nothing Then
                                        shown += 1
                                        box.Close()
                                    End If
                                End Sub
        closer.Start()
        steps()
        closer.Dispose()
        Return shown
    End Function

    Function MessageLoopEnds(ByVal seconds As Integer) As Boolean
        Return loopThread.Join(seconds * 1000)
    End Function

    ''' <summary>Polls on the UI thread until the condition holds or the seconds pass.</summary>
    Function WaitFor(ByVal condition As Func(Of Boolean), ByVal seconds As Integer) As Boolean
        Dim limit = Date.Now.AddSeconds(seconds)
        Do
            Dim ok As Boolean
            Run(Sub() ok = condition())
            If ok Then Return True
            Thread.Sleep(200)
        Loop While Date.Now < limit
        Return False
    End Function

    ''' <summary>
    ''' The program reads Application.StartupPath + "\Config\...". Under dotnet test that is the
    ''' test host's folder, so the tests keep their Config files there.
    ''' </summary>
    Function ConfigPath(ByVal name As String) As String
        Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Config"))
        Return Path.Combine(Application.StartupPath, "Config", name)
    End Function

    Public Const SITE As String = "1/Site A/7/Enable/kho/" + vbCrLf
    Public Const DEVICE As String = "1/Door/Site A/1/Enable/Normal/0/AC/Door open/0/" + vbCrLf

    ReadOnly Property Settings As Global.My.MySettings
        Get
            Return Global.My.MySettings.Default
        End Get
    End Property

    ''' <summary>Where stubs/start-devices.sh keeps the board state file and the modem outbox.</summary>
    Function DevicePath(ByVal name As String) As String
        Return Path.Combine(If(Environment.GetEnvironmentVariable("ALARM_DEVICES"), "/tmp/alarm-devices"), name)
    End Function

    ''' <summary>Closes every open form of the program and writes the Config files anew.</summary>
    Sub Reset(Optional ByVal sites As String = "", Optional ByVal devices As String = "", Optional ByVal history As String = "", Optional ByVal operators As String = "")
        Run(Sub()
                Forms.Main = Nothing
                Forms.FrmDevices = Nothing
                Forms.Frm_Sites = Nothing
                Forms.FrmOperator = Nothing
                Forms.FrmSetting = Nothing
                Forms.PriorityAlarmTable = Nothing
                Forms.about = Nothing
            End Sub)
        File.WriteAllText(ConfigPath("Sites.dat"), sites)
        File.WriteAllText(ConfigPath("Devices.dat"), devices)
        File.WriteAllText(ConfigPath("history_alarm.dat"), history)
        File.WriteAllText(ConfigPath("Operators.dat"), operators)
        File.WriteAllText(ConfigPath("PriorityTable.txt"), "")
        Settings.rs485port = ""
        Settings.modemport = ""
        Settings.master = True
        Settings.AlarmPath = ""
    End Sub
End Module
