' Reads a remote I/O module's digital inputs over a serial port and shows them in hex. Each button
' opens its own connection into the shared hPort field, issues its requests and closes it again,
' so no port stays open between clicks. Clearing the latches zeroes the three displays only if the
' clear succeeds.
Imports PACNET

Public Class Form1
    Private hPort As IntPtr
    Private DiValue As UInt32 = 0
    Private HighValue As UInt32 = 0
    Private LowValue As UInt32 = 0

    Private Sub btnReadDI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadDI.Click
        Dim ch As Int32 = Int32.Parse(txtTotalChannel.Text)
        Dim address As Int32 = Convert.ToInt32(txtAddress.Text)
        Dim fSuccess As Boolean
        ' The settings string joins the combo and baud boxes; for example, port 3 at 9600 gives
        ' "COM3,9600".
        hPort = UART.Open("COM" + cmbComPort.Text + "," + txtBaudRate.Text)

        ' A handle of -1 means the open failed, so the error is shown and the handler returns
        ' before any read or close.
        If (hPort = IntPtr.Zero - 1) Then
            Dim dwErrorCode As UInt32 = ErrHandling.GetLastError()
            MessageBox.Show(CType(dwErrorCode, ErrCode).ToString() + "Error Code: 0x" + dwErrorCode.ToString("X"))
            Return
        End If
        ' DiValue is not reset, so a failed read leaves the box showing the value from an earlier
        ' read.
        fSuccess = PAC_IO.ReadDI(hPort, PAC_IO.PAC_REMOTE_IO(address), Convert.ToInt16(txtTotalChannel.Text), DiValue)
        If (Not fSuccess) Then
            Dim dwErrorCode As UInt32 = ErrHandling.GetLastError()
            MessageBox.Show(CType(dwErrorCode, ErrCode).ToString() + "Error Code: 0x" + dwErrorCode.ToString("X"))
        End If
        txtReadDIValue.Text = DiValue.ToString("X")
        ' HighValue is reset so a failed latch read shows 0. The call with 1 fills HighValue, and
        ' the call with 0 below fills LowValue.
        HighValue = 0
        fSuccess = PAC_IO.ReadDILatch(hPort, PAC_IO.PAC_REMOTE_IO(address), ch, 1, HighValue)
        If (Not fSuccess) Then
            Dim dwErrorCode As UInt32 = ErrHandling.GetLastError()
            MessageBox.Show(CType(dwErrorCode, ErrCode).ToString() + "Error Code: 0x" + dwErrorCode.ToString("X"))
        End If
        txtHighValue.Text = HighValue.ToString("X")
        LowValue = 0
        fSuccess = PAC_IO.ReadDILatch(hPort, PAC_IO.PAC_REMOTE_IO(address), ch, 0, LowValue)
        If (Not fSuccess) Then
            Dim dwErrorCode As UInt32 = ErrHandling.GetLastError()
            MessageBox.Show(CType(dwErrorCode, ErrCode).ToString() + "Error Code: 0x" + dwErrorCode.ToString("X"))
        End If
        txtLowValue.Text = LowValue.ToString("X")

        UART.Close(hPort)
    End Sub

    Private Sub btnClearDILatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearDILatch.Click
        Dim fSuccess As Boolean
        Dim address As Int32 = Convert.ToInt32(txtAddress.Text)
        hPort = UART.Open("COM" + cmbComPort.Text + "," + txtBaudRate.Text)
        If (hPort = IntPtr.Zero - 1) Then
            Dim dwErrorCode As UInt32 = ErrHandling.GetLastError()
            MessageBox.Show(CType(dwErrorCode, ErrCode).ToString() + "Error Code: 0x" + dwErrorCode.ToString("X"))
            Return
        End If
        fSuccess = PAC_IO.ClearDILatch(hPort, PAC_IO.PAC_REMOTE_IO(address))
        If (Not fSuccess) Then
            Dim dwErrorCode As UInt32 = ErrHandling.GetLastError()
            MessageBox.Show(CType(dwErrorCode, ErrCode).ToString() + "Error Code: 0x" + dwErrorCode.ToString("X"))
        End If
        ' The port is closed before the displays change, whatever the clear returned.
        UART.Close(hPort)
        If (fSuccess) Then
            txtReadDIValue.Text = "0"
            txtHighValue.Text = "0"
            txtLowValue.Text = "0"
        End If
    End Sub
End Class
