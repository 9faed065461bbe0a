' Stand-in for one member of Mono's System.IO.Ports.SerialPort, compiled into the program.
' Under Mono the DataReceived event is never raised: the bytes wait in BytesToRead. Active only
' under Mono, this raises DataReceived on Main's open ports (SerialPort1, SMSPort) through the
' port's own OnDataReceived whenever bytes wait. It starts from the application's Startup event,
' so no line of Main changes.
Imports System.Reflection
Imports System.IO.Ports

Namespace My
    Partial Friend Class MyApplication
        Private Sub SerialPump_Startup(ByVal sender As Object, ByVal e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            Global.SMSPro.SerialPump.Start()
        End Sub
    End Class
End Namespace

Namespace SMSPro
    Friend Module SerialPump
        Private WithEvents pump As Timer
        Private ReadOnly raise As MethodInfo = GetType(SerialPort).GetMethod("OnDataReceived", BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {GetType(SerialDataReceivedEventArgs)}, Nothing)

        Sub Start()
            If Type.GetType("Mono.Runtime") Is Nothing OrElse pump IsNot Nothing Then Exit Sub
            pump = New Timer With {.Interval = 50, .Enabled = True}
        End Sub

        Private Sub pump_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles pump.Tick
            For Each m As Main In Application.OpenForms.OfType(Of Main)().ToList()
                For Each port As SerialPort In New SerialPort() {m.SerialPort1, m.SMSPort}
                    If port.IsOpen AndAlso port.BytesToRead > 0 Then
                        Dim args = Activator.CreateInstance(GetType(SerialDataReceivedEventArgs), BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, New Object() {SerialData.Chars}, Nothing)
                        raise.Invoke(port, New Object() {args})
                    End If
                Next
            Next
        End Sub
    End Module
End Namespace
