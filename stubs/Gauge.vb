''' <summary>
''' Stand-in for the golf club angle gauge, a device that is not here. It makes a pseudo-terminal,
''' links its slave side at the path given and keeps that side open, so the program can open,
''' close and reopen it as a serial port, and answers the gauge's commands from its memory, each
''' reply line ending in CR LF: "ta" the club now on the gauge (the last reading of the file),
''' "td" every reading in memory, "clm" empties the memory and answers nothing.
''' Usage: mono gauge.exe PORT-PATH READINGS-FILE, the file holding one "type:lie,loft,face" a line.
''' The program opens the port with bin/modemlines.so preloaded (LD_PRELOAD).
''' </summary>
Module Gauge
    Private Const O_RDWR As Integer = 2
    Private Const O_NOCTTY As Integer = &H100

    Declare Function posix_openpt Lib "libc" (ByVal flags As Integer) As Integer
    Declare Function grantpt Lib "libc" (ByVal fd As Integer) As Integer
    Declare Function unlockpt Lib "libc" (ByVal fd As Integer) As Integer
    Declare Function ptsname Lib "libc" (ByVal fd As Integer) As IntPtr
    Declare Function open Lib "libc" (ByVal path As String, ByVal flags As Integer) As Integer
    Declare Function tcgetattr Lib "libc" (ByVal fd As Integer, ByVal termios As Byte()) As Integer
    Declare Sub cfmakeraw Lib "libc" (ByVal termios As Byte())
    Declare Function tcsetattr Lib "libc" (ByVal fd As Integer, ByVal actions As Integer, ByVal termios As Byte()) As Integer
    Declare Function symlink Lib "libc" (ByVal target As String, ByVal path As String) As Integer
    Declare Function read Lib "libc" (ByVal fd As Integer, ByVal buffer As Byte(), ByVal count As IntPtr) As IntPtr
    Declare Function write Lib "libc" (ByVal fd As Integer, ByVal buffer As Byte(), ByVal count As IntPtr) As IntPtr

    Sub Main(ByVal args As String())
        Dim memory As New List(Of String)(IO.File.ReadAllLines(args(1)).Where(Function(l) l <> ""))
        Dim current As String = memory.LastOrDefault()

        Dim master As Integer = posix_openpt(O_RDWR Or O_NOCTTY)
        grantpt(master)
        unlockpt(master)
        Dim slaveName As String = Runtime.InteropServices.Marshal.PtrToStringAnsi(ptsname(master))
        ' Holding the slave side open keeps the terminal up while the program closes and reopens
        ' it. Raw mode passes the bytes through as they are, CR LF included.
        Dim slave As Integer = open(slaveName, O_RDWR Or O_NOCTTY)
        Dim termios(255) As Byte
        tcgetattr(slave, termios)
        cfmakeraw(termios)
        tcsetattr(slave, 0, termios)
        IO.File.Delete(args(0))
        symlink(slaveName, args(0))
        Console.WriteLine("Gauge ready at " & args(0))

        Dim command As String = ""
        Dim buffer(255) As Byte
        Do
            Dim count As Integer = read(master, buffer, New IntPtr(buffer.Length)).ToInt32()
            If count <= 0 Then Exit Do
            For Each c As Char In Text.Encoding.ASCII.GetString(buffer, 0, count)
                If c <> vbLf Then
                    command &= c
                    Continue For
                End If
                Dim reply As String = ""
                Select Case command.Trim()
                    Case "ta"
                        If current IsNot Nothing Then reply = current & vbCrLf
                    Case "td"
                        reply = String.Concat(memory.Select(Function(r) r & vbCrLf))
                    Case "clm"
                        memory.Clear()
                End Select
                Dim bytes As Byte() = Text.Encoding.ASCII.GetBytes(reply)
                write(master, bytes, New IntPtr(bytes.Length))
                command = ""
            Next
        Loop
    End Sub
End Module
