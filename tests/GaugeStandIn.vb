''' <summary>
''' Starts the gauge stand-in (stubs/) on a port of its own with the readings given, and stops it.
''' </summary>
Public Class GaugeStandIn
    Implements IDisposable
    Public ReadOnly Port As String = IO.Path.Combine(IO.Path.GetTempPath(), "gauge-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly readings As String = IO.Path.GetTempFileName()
    Private ReadOnly gauge As Process

    Public Sub New(ParamArray lines As String())
        IO.File.WriteAllLines(readings, lines)
        Dim exe = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "gauge.exe")
        gauge = Process.Start(New ProcessStartInfo("mono", $"""{exe}"" ""{Port}"" ""{readings}""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        gauge.StandardOutput.ReadLine()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        gauge.Kill()
        gauge.WaitForExit()
        IO.File.Delete(Port)
        IO.File.Delete(readings)
    End Sub
End Class
