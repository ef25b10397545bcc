' Stand-in for the vendor's PACNET.dll, which no registry serves, and for the I/O module on the
' serial line. It holds only the members that the program calls.
' The serial ports are the subfolders COM<n> of the folder named by the setting PACNET_PORTS
' (unset: the folder "ports" in the current directory). A module on a port is a text file named by
' its address in two hex digits; its lines are the DI levels sampled since its latches were last
' cleared, oldest first, one hex number a line.
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions

Public Enum ErrCode As UInteger
    NoError = 0
    InvalidComConfig = 1
    InvalidBaudRate = 2
    ComPortNotExist = 3
    InvalidComPortHandle = 4
    ModuleNoResponse = 5
End Enum

Public Class ErrHandling
    Friend Shared LastError As ErrCode = ErrCode.NoError

    ' The code of the last call that failed.
    Public Shared Function GetLastError() As UInteger
        Return LastError
    End Function
End Class

Public Class UART
    Private Shared ReadOnly Ports As New Dictionary(Of IntPtr, String)
    Private Shared LastHandle As Integer = 0

    ' config is "COM<n>,<baud>"; returns -1 on a failure.
    Public Shared Function Open(ByVal config As String) As IntPtr
        Dim m As Match = Regex.Match(config, "^COM(\d+),(.*)$")
        Dim baud As Integer
        If Not m.Success Then
            ErrHandling.LastError = ErrCode.InvalidComConfig
            Return New IntPtr(-1)
        End If
        If Not Integer.TryParse(m.Groups(2).Value, NumberStyles.None, CultureInfo.InvariantCulture, baud) OrElse baud <= 0 Then
            ErrHandling.LastError = ErrCode.InvalidBaudRate
            Return New IntPtr(-1)
        End If
        Dim root As String = Environment.GetEnvironmentVariable("PACNET_PORTS")
        If String.IsNullOrEmpty(root) Then root = "ports"
        Dim folder As String = Path.GetFullPath(Path.Combine(root, "COM" & m.Groups(1).Value))
        If Not Directory.Exists(folder) Then
            ErrHandling.LastError = ErrCode.ComPortNotExist
            Return New IntPtr(-1)
        End If
        LastHandle += 1
        Ports.Add(New IntPtr(LastHandle), folder)
        Return New IntPtr(LastHandle)
    End Function

    Public Shared Sub Close(ByVal hPort As IntPtr)
        Ports.Remove(hPort)
    End Sub

    ' The module's file on an open port, or Nothing with the error code set.
    Friend Shared Function ModuleFile(ByVal hPort As IntPtr, ByVal slot As Integer) As String
        If Not Ports.ContainsKey(hPort) Then
            ErrHandling.LastError = ErrCode.InvalidComPortHandle
            Return Nothing
        End If
        Dim file As String = Path.Combine(Ports(hPort), PAC_IO.RemoteAddress(slot).ToString("X2"))
        If Not System.IO.File.Exists(file) Then
            ErrHandling.LastError = ErrCode.ModuleNoResponse
            Return Nothing
        End If
        Return file
    End Function
End Class

Public Class PAC_IO
    Private Const RemoteSlot As Integer = &H10000

    ' The slot value of the remote module at address.
    Public Shared Function PAC_REMOTE_IO(ByVal address As Integer) As Integer
        Return RemoteSlot + address
    End Function

    Friend Shared Function RemoteAddress(ByVal slot As Integer) As Integer
        Return slot - RemoteSlot
    End Function

    Public Shared Function ReadDI(ByVal hPort As IntPtr, ByVal slot As Integer, ByVal totalChannels As Integer, ByRef value As UInteger) As Boolean
        Dim samples As List(Of UInteger) = ReadSamples(hPort, slot)
        If samples Is Nothing Then Return False
        value = If(samples.Count = 0, 0UI, samples(samples.Count - 1)) And ChannelMask(totalChannels)
        Return True
    End Function

    ' latchType 1 is the high latch (bits that went from 0 to 1), 0 the low latch (from 1 to 0).
    Public Shared Function ReadDILatch(ByVal hPort As IntPtr, ByVal slot As Integer, ByVal totalChannels As Integer, ByVal latchType As Integer, ByRef value As UInteger) As Boolean
        Dim samples As List(Of UInteger) = ReadSamples(hPort, slot)
        If samples Is Nothing Then Return False
        Dim latch As UInteger = 0
        For i As Integer = 1 To samples.Count - 1
            If latchType = 1 Then
                latch = latch Or (Not samples(i - 1) And samples(i))
            Else
                latch = latch Or (samples(i - 1) And Not samples(i))
            End If
        Next
        value = latch And ChannelMask(totalChannels)
        Return True
    End Function

    ' Keeps only the module's last sample.
    Public Shared Function ClearDILatch(ByVal hPort As IntPtr, ByVal slot As Integer) As Boolean
        Dim file As String = UART.ModuleFile(hPort, slot)
        If file Is Nothing Then Return False
        Dim lines As String() = SampleLines(file)
        System.IO.File.WriteAllLines(file, lines.Skip(lines.Length - 1).ToArray())
        Return True
    End Function

    Private Shared Function SampleLines(ByVal file As String) As String()
        Return System.IO.File.ReadAllLines(file).Select(Function(l) l.Trim()).Where(Function(l) l <> "").ToArray()
    End Function

    Private Shared Function ReadSamples(ByVal hPort As IntPtr, ByVal slot As Integer) As List(Of UInteger)
        Dim file As String = UART.ModuleFile(hPort, slot)
        If file Is Nothing Then Return Nothing
        Return SampleLines(file).Select(Function(l) UInteger.Parse(l, NumberStyles.HexNumber)).ToList()
    End Function

    Private Shared Function ChannelMask(ByVal totalChannels As Integer) As UInteger
        Return CUInt((1UL << Math.Max(0, Math.Min(totalChannels, 32))) - 1UL)
    End Function
End Class
