Public Class ScanTests
    Inherits FormTest

    Public Sub New()
        MyBase.New(scanner:=True)
    End Sub

    <Fact>
    Public Sub ChosenPortOpensAndScanReplacesTheText()
        Form.cmbComPort.SelectedItem = Port
        Assert.Equal(Port & ":Open", Form.txtStatus.Text)
        Assert.Equal(Port, QRMemoP.My.MySettings.Default.IniComPort)
        Form.edtQrData.Text = "old"
        IO.File.WriteAllBytes(Feed, Text.Encoding.GetEncoding("shift_jis").GetBytes("スキャン 123"))
        ' Scanned data arrives asynchronously, so WaitFor pumps messages for up to five seconds
        ' until the old text has been replaced.
        Assert.True(WaitFor(Function() Form.edtQrData.Text = "スキャン 123"), Form.edtQrData.Text)
        ' At the next start the remembered port is opened again.
        Using again As New QRMemoP.frmQRMemoP
            again.Show()
            Assert.Equal(Port & ":Open", again.txtStatus.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PortThatCannotOpenIsReportedAndCleared()
        StopLine()
        Assert.Equal({"指定のシリアルポートがオープンできません。"}, Messages(Sub() Form.cmbComPort.SelectedItem = Port))
        Assert.Equal("", Form.cmbComPort.Text)
        Assert.Equal("COM:Close", Form.txtStatus.Text)
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindowAndThePort()
        Form.cmbComPort.SelectedItem = Port
        Assert.True(Form.SerialPort1.IsOpen)
        Form.btnExit.PerformClick()
        Assert.True(Form.IsDisposed)
        Assert.False(Form.SerialPort1.IsOpen)
    End Sub

End Class
