Imports System.Diagnostics
Imports System.IO

''' <summary>
''' Runs the device stand-in (stubs/EncoderStandIn) behind a pty at /dev/ttyACM0, as
''' stubs/device.sh does, for one test.
''' </summary>
Public Class Device
    Implements IDisposable

    Public Const Port As String = "/dev/ttyACM0"
    ReadOnly socat As Process

    Public Sub New()
        Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "EncoderStandIn.exe")
        socat = Process.Start("socat", "PTY,link=" & Port & ",raw,echo=0 EXEC:""mono " & exe & """")
        WaitUntil(Function() File.Exists(Port), 10000)
        Threading.Thread.Sleep(500)
    End Sub

    ''' <summary>Stops the stand-in's process, so the device no longer answers.</summary>
    Public Sub Freeze()
        Process.Start("pkill", "-STOP -f EncoderStandIn.exe").WaitForExit()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Process.Start("kill", socat.Id.ToString()).WaitForExit()
        socat.WaitForExit(5000)
        Process.Start("pkill", "-KILL -f EncoderStandIn.exe").WaitForExit()
        Process.Start("rm", "-f " & Port).WaitForExit()
    End Sub
End Class
