Imports System.IO
Imports System.Windows.Forms
Imports PACNET
Imports Xunit

' Drives Form1 as the program shows it, on a ports folder of its own with a module at address 01 on COM1.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own temporary ports folder with one module at address 01 on COM1 holding
    ''' samples F, 0, A. PACNET_PORTS points at that folder, the form is shown and port 1 is
    ''' selected, and Dispose closes the form and deletes the folder. Tests click buttons through a
    ''' helper that closes and counts message boxes, then compare the three text boxes and the
    ''' module file.
    ''' </summary>
    Private ReadOnly Ports As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly ModuleFile As String = Path.Combine(Ports, "COM1", "01")
    Private ReadOnly Form As New _7k_di_latch.Form1()

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(Ports, "COM1"))
        File.WriteAllLines(ModuleFile, {"F", "0", "A"})
        Environment.SetEnvironmentVariable("PACNET_PORTS", Ports)
        Form.Show()
        Field("cmbComPort").Text = "1"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
        Directory.Delete(Ports, True)
    End Sub

    Private Function Field(ByVal name As String) As Control
        Return Form.Controls.Find(name, True)(0)
    End Function

    ' DI value, high latch and low latch as the form shows them.
    Private Function Shown() As String()
        Return {Field("txtReadDIValue").Text, Field("txtHighValue").Text, Field("txtLowValue").Text}
    End Function

    ' Clicks the button and returns how many message boxes it showed, closing each.
    Private Function Click(ByVal name As String) As Integer
        Dim boxes As New HashSet(Of Form)
        Using timer As New Timer With {.Interval = 50}
            ' A message box runs its own message loop, so this tick still fires every 50 ms. The
            ' set skips the form itself and counts each box only once.
            AddHandler timer.Tick, Sub()
                                       For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                           If box IsNot Form AndAlso boxes.Add(box) Then box.Close()
                                       Next
                                   End Sub
            timer.Start()
            DirectCast(Field(name), Button).PerformClick()
        End Using
        Return boxes.Count
    End Function

    <Fact>
    Public Sub ReadDIShowsValueAndLatchesMaskedByTotalChannels()
        Assert.Equal(0, Click("btnReadDI"))
        ' The last sample is A. The high latch picks up the 0-to-A rise, giving A, and the low
        ' latch picks up the F-to-0 fall, giving F.
        Assert.Equal({"A", "A", "F"}, Shown())
        Field("txtTotalChannel").Text = "2"
        Assert.Equal(0, Click("btnReadDI"))
        ' Two channels give mask 3, so A And 3 is 2 and F And 3 is 3.
        Assert.Equal({"2", "2", "3"}, Shown())
    End Sub

    <Fact>
    Public Sub ClearDILatchKeepsLastSampleAndShowsZero()
        Click("btnReadDI")
        Assert.Equal(0, Click("btnClearDILatch"))
        Assert.Equal({"0", "0", "0"}, Shown())
        Assert.Equal({"A"}, File.ReadAllLines(ModuleFile))
        Click("btnReadDI")
        ' A single sample has no transitions, so both latches read 0 while DI stays A.
        Assert.Equal({"A", "0", "0"}, Shown())
    End Sub

    <Fact>
    Public Sub FailuresShowMessageBoxes()
        Click("btnReadDI")
        Field("cmbComPort").Text = ""
        ' With no port chosen, each button shows one box and leaves the values and the file
        ' unchanged.
        Assert.Equal(1, Click("btnReadDI"))
        Assert.Equal(1, Click("btnClearDILatch"))
        Assert.Equal({"A", "A", "F"}, Shown())
        Assert.Equal({"F", "0", "A"}, File.ReadAllLines(ModuleFile))
        Field("cmbComPort").Text = "1"
        Field("txtAddress").Text = "02"
        ' Address 02 has no file, so ModuleFile sets ModuleNoResponse.
        Assert.Equal(3, Click("btnReadDI"))
        Assert.Equal(ErrCode.ModuleNoResponse, CType(ErrHandling.GetLastError(), ErrCode))
    End Sub
End Class
