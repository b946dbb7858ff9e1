Imports System.Net
Imports System.Net.Sockets

''' <summary>Printing to a printer of the test's own, listening on 127.0.0.1, and the fields that point at it.</summary>
Public Class PrintTests
    Inherits FormTest

    ''' <summary>
    ''' Port 0 lets the system choose a free port, which the constructor reads back for the form.
    ''' </summary>
    Private ReadOnly Printer As New TcpListener(IPAddress.Loopback, 0)
    Private ReadOnly SJis As Text.Encoding = Text.Encoding.GetEncoding("shift_jis")

    Public Sub New()
        Printer.Start()
        ' The address is given as four three-digit parts, the form the field accepts.
        Form.edtPrinterIp.Text = "127.000.000.001"
        Form.edtPrinterPort.Text = CType(Printer.LocalEndpoint, IPEndPoint).Port.ToString()
    End Sub

    ''' <summary>Presses 印刷 and returns what the one connection that it made delivered.</summary>
    Private Function Print() As Byte()
        ' The print must show no message box; its connection waits in the listener's backlog until
        ' it is accepted below.
        Assert.Empty(Messages(Sub() Form.btnPrint.PerformClick()))
        Using client As TcpClient = Printer.AcceptTcpClient(), received As New IO.MemoryStream
            ' CopyTo returns only when the program closes its end, so the whole send is collected.
            client.GetStream().CopyTo(received)
            ' No second connection is waiting, so every copy came through this one.
            Assert.False(Printer.Pending())
            Return received.ToArray()
        End Using
    End Function

    ''' <summary>The ESC/POS bytes of one label: setup, QR store, module size, ERC, print, text, feed and cut.</summary>
    Private Shared Function Label(data As Byte(), pixel As Byte, erc As Byte, withText As Boolean) As Byte()
        ' The length field counts the data plus the three bytes 31 50 30 before it, split into low
        ' and high bytes: four data bytes give 7 and 0.
        Dim b As New List(Of Byte) From {&H1B, &H53, &H1B, &H32, &H1B, &H52, 8, &H1B, &H74, 1, &H1C, &H26, &H1C, &H43, 1,
            &H1C, &H28, &H41, 2, 0, &H30, 1, &H1B, &H4D, 1, &H1D, &H28, &H6B, (data.Length + 3) Mod 256, (data.Length + 3) \ 256, &H31, &H50, &H30}
        b.AddRange(data)
        ' Then the module-size, error-correction and print functions, each a three-byte block.
        b.AddRange({&H1D, &H28, &H6B, 3, 0, &H31, &H43, pixel, &H1D, &H28, &H6B, 3, 0, &H31, &H45, erc, &H1D, &H28, &H6B, 3, 0, &H31, &H51, &H30})
        If withText Then
            ' With the text option, two line feeds and then the data itself as a text line.
            b.AddRange({10, 10})
            b.AddRange(data)
        End If
        ' Two line feeds, then GS V with 67 and 0D to feed and cut.
        b.AddRange({10, 10, &H1D, &H56, &H67, &HD})
        Return b.ToArray()
    End Function

    <Fact>
    Public Sub PrintSendsEveryCopyOfTheLabelInOneConnection()
        Form.edtQrData.Text = "QRメモ" & StrDup(148, "あ") ' 302 Shift-JIS bytes: lengths 47 and 1
        Form.nudQrPixel.Value = 6
        Form.chkPrintHRI.Checked = True
        Form.nudPrintQty.Value = 3
        Dim one As Byte() = Label(SJis.GetBytes(Form.edtQrData.Text), 6, &H30, True)
        ' Three copies are the same label bytes repeated back to back.
        Assert.Equal(one.Concat(one).Concat(one).ToArray(), Print())
    End Sub

    <Fact>
    Public Sub EachErrorCorrectionLevelSendsItsCode()
        Form.edtQrData.Text = "memo"
        ' The four error-correction choices, in combo order, send 30 to 33.
        Dim codes As Byte() = {&H30, &H31, &H32, &H33}
        For i As Integer = 0 To 3
            Form.cmbQrErc.SelectedIndex = i
            ' Module size 3 is the default pixel setting.
            Assert.Equal(Label(SJis.GetBytes("memo"), 3, codes(i), False), Print())
        Next
    End Sub

    <Fact>
    Public Sub PrintRefusesMoreThan7092ShiftJisBytes()
        ' 3546 double-byte characters make 7092 bytes, the largest amount that is still sent.
        Form.edtQrData.Text = StrDup(3546, "あ")
        Assert.Equal(Label(SJis.GetBytes(Form.edtQrData.Text), 3, &H30, False), Print())
        Form.edtQrData.Text &= "a"
        ' One more byte is refused with a message and no connection is opened.
        Assert.Equal({"データ量がTM-L90の指定可能範囲を超えています。"}, Messages(Sub() Form.btnPrint.PerformClick()))
        Assert.False(Printer.Pending())
    End Sub

    <Fact>
    Public Sub PrintWithNoPrinterListeningOrABadAddressReportsTheError()
        ' With the listener stopped, the connection is refused.
        Printer.Stop()
        Form.edtQrData.Text = "memo"
        Assert.StartsWith("通信エラー", Assert.Single(Messages(Sub() Form.btnPrint.PerformClick())))
        ' An address with only three parts fails when connecting, not when validating.
        Form.edtPrinterIp.Text = "127.000.000"
        Assert.StartsWith("通信エラー", Assert.Single(Messages(Sub() Form.btnPrint.PerformClick())))
        Form.edtPrinterIp.Text = "127.000.000.001"
        ' 70000 is above the highest TCP port, 65535.
        Form.edtPrinterPort.Text = "70000"
        Assert.StartsWith("通信エラー", Assert.Single(Messages(Sub() Form.btnPrint.PerformClick())))
    End Sub

    <Fact>
    Public Sub IpAndPortFieldsRefuseBadText()
        Dim valid As Boolean
        ' The values the constructor set pass validation without any message.
        Assert.Empty(Messages(Sub() valid = Form.ValidateChildren()))
        Assert.True(valid)
        ' Empty text, letters, a negative number, one above 65535 and exponent notation each fail.
        For Each bad As String In {"", "abc", "-1", "65536", "9E+09"}
            Form.edtPrinterPort.Text = bad
            Assert.Equal({"認識できないNetPortアドレスです。"}, Messages(Sub() valid = Form.ValidateChildren()))
            Assert.False(valid)
        Next
        Form.edtPrinterPort.Text = "65535"
        ' With the port valid again, only the empty address is reported.
        Form.edtPrinterIp.Text = ""
        Assert.Equal({"認識できないNetIPアドレスです。"}, Messages(Sub() valid = Form.ValidateChildren()))
        Assert.False(valid)
    End Sub

End Class
