' Helpers for the tests: the DAQ-1000 box stand-in on its serial port, pseudo-terminals that
' answer badly, and running the panel's window from a test.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The box stand-in (stubs/daqbox.sh) serving on /dev/ttyUSB9, with bench inputs; its log holds
''' every command it received with the reply.
''' </summary>
Public Class Box
    Implements IDisposable
    Public Const PORT As String = "/dev/ttyUSB9"
    Public Const BENCH As String = "AD1=1.2345 AD4=0.5 PI=5 PIN=80 PM=36 CMP=1.5"
    Public Shared ReadOnly StubsDir As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs"))
    Private ReadOnly logFile As String = IO.Path.GetTempFileName()
    Private ReadOnly server As Process

    Public Sub New()
        Me.New(PORT, "bash", StubsDir & "/daqbox.sh " & BENCH)
    End Sub

    ''' <summary>Serves the port with any program; socat's SYSTEM address gives a shell command.</summary>
    Public Sub New(ByVal port As String, ByVal program As String, ByVal arguments As String)
        Dim info As New ProcessStartInfo(program, arguments) With {.UseShellExecute = False}
        info.EnvironmentVariables("DAQBOX_LOG") = logFile
        info.EnvironmentVariables("DAQBOX_PORT") = port
        server = Process.Start(info)
        Ui.WaitFor(Function() IO.File.Exists(port))
    End Sub

    ''' <summary>A port that takes every command and answers nothing, or always the given line.</summary>
    Public Shared Function Fake(ByVal port As String, ByVal reply As String) As Box
        Dim command As String = If(reply = "", "cat > /dev/null", "sed -u 's/.*/" & reply & "\r/'")
        Return New Box(port, "socat", "PTY,link=" & port & ",raw,echo=0 ""SYSTEM:" & command & """")
    End Function

    Public Function Log() As String()
        Return IO.File.ReadAllLines(logFile)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not server.HasExited Then
            Process.Start("kill", CStr(server.Id)).WaitForExit()
            server.WaitForExit()
        End If
        IO.File.Delete(logFile)
    End Sub
End Class

Public Module Ui
    ''' <summary>Handles the window's messages until the condition holds; False on time-out.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal timeout As Integer = 30000) As Boolean
        Dim deadline As Integer = Environment.TickCount + timeout
        Do Until condition()
            If Environment.TickCount > deadline Then
                Return False
            End If
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return True
    End Function

    Public Sub Pump(ByVal milliseconds As Integer)
        WaitFor(Function() False, milliseconds)
    End Sub

    ''' <summary>Opens the panel as the program does and waits until it has prepared the box.</summary>
    Public Function OpenPanel() As Form1
        Dim panel As New Form1()
        panel.Show()
        Assert.True(WaitFor(Function() panel.tssl_Status.Text.StartsWith("Device Connected")), panel.tssl_Status.Text)
        Return panel
    End Function

    ''' <summary>Checks exactly the given channels' AD boxes.</summary>
    Public Sub Choose(ByVal panel As Form1, ByVal ParamArray channels() As Integer)
        Dim boxes() As CheckBox = {panel.CheckBox_AD0, panel.CheckBox_AD1, panel.CheckBox_AD2, panel.CheckBox_AD3,
                                   panel.CheckBox_AD4, panel.CheckBox_AD5, panel.CheckBox_AD6, panel.CheckBox_AD7}
        For n As Integer = 0 To 7
            boxes(n).Checked = channels.Contains(n)
        Next
    End Sub

    ''' <summary>Calls a private event handler of the window by name, as its event would.</summary>
    Public Sub Raise(ByVal window As Form, ByVal handler As String, Optional ByVal sender As Object = Nothing)
        window.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(window, {sender, Nothing})
    End Sub

    Public Function Field(ByVal window As Form, ByVal name As String) As Object
        Return window.GetType().GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(window)
    End Function

    ''' <summary>
    ''' Runs action, which opens a modal dialog; check gets that dialog, which is then closed.
    ''' Fails when no dialog opened.
    ''' </summary>
    Public Sub OnDialog(ByVal action As Action, ByVal check As Action(Of Form))
        Dim before As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()
        Dim seen As Form = Nothing
        Dim failure As Exception = Nothing
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    seen = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) Not before.Contains(f))
                    If seen Is Nothing Then
                        Return
                    End If
                    timer.Stop()
                    Try
                        check(seen)
                    Catch ex As Exception
                        failure = ex
                    End Try
                    seen.Close()
                End Sub
            timer.Start()
            action()
        End Using
        Assert.NotNull(seen)
        If failure IsNot Nothing Then
            Throw failure
        End If
    End Sub
End Module
