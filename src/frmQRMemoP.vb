''' <summary>
''' Main window that takes text from a serial port, a file or the keyboard, shows its size and hash,
''' and prints it as a QR code on a printer reached over TCP. A timer polls the serial port while
''' AvailSerial is True, and otherwise keeps calling IsOpenSerial until a port opens; IsOpenSerial
''' is the one place that opens the port and sets that flag. PrintExec builds the printer command
''' bytes from the edit box and saved settings, then passes them to SendTcpClient, which connects to
''' the saved address and port through ParsePrinterIp. Menu items and buttons share the EditXxx
''' helpers and ReqExit.
''' </summary>
Public Class frmQRMemoP

    Private Const ESC As Byte = &H1B

    Private AvailSerial As Boolean = False

    Private Sub frmQRMemop_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' COMポート一覧作成
        Me.cmbComPort.Items.Clear()
        ' The saved port is selected only if it is still in the system's port list; otherwise the
        ' combo text stays empty and the IsOpenSerial call below opens nothing.
        Dim iniPort As String = My.Settings.IniComPort
        For Each strPort As String In My.Computer.Ports.SerialPortNames
            Me.cmbComPort.Items.Add(strPort)
            If strPort = iniPort Then
                Me.cmbComPort.Text = strPort
            End If
        Next

        ' COMの初期化
        Call IsOpenSerial()

        ' ERC初期設定
        Me.cmbQrErc.Text = My.Settings.IniQrErc
    End Sub

    Private Sub frmQRMemop_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' COM解放
        SerialPort1.Close()
        ' Clearing the flag stops Timer1_Tick from reading a port that is now closed.
        AvailSerial = False
    End Sub

    ''' <summary>
    ''' Byte count seen on the previous tick; data is read only once this count stops changing.
    ''' </summary>
    Private nBufRest As Integer
    ''' <summary>
    ''' Ticks counted while no port is open, used to space out reopen attempts.
    ''' </summary>
    Private nWaitReset As Integer

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' COMバッファの読み込み
        Dim nBufSize As Integer

        If AvailSerial Then
            ' 利用可能なデータがある場合に読み込む
            nBufSize = Me.SerialPort1.BytesToRead
            ' Reading waits until the count is the same on two ticks in a row, so a message still
            ' arriving is not split. Example: 10 bytes, then 10 again, reads; 10 then 15 stores 15
            ' and waits. The read replaces the edit box text rather than adding to it.
            If nBufSize > 0 AndAlso nBufSize.Equals(nBufRest) Then
                Me.edtQrData.Text = Me.SerialPort1.ReadExisting
            Else
                ' Also resets the count to 0 once the buffer has been emptied, so the next message
                ' needs two equal ticks again.
                nBufRest = nBufSize
            End If
        Else
            ' 一定回数以上の空振りがあれば再チェック
            If nWaitReset > 20 Then
                nWaitReset = 0
                Call IsOpenSerial()
            Else
                nWaitReset += 1
            End If
        End If
    End Sub

    Private Sub mnuFileSave_Click(sender As System.Object, e As System.EventArgs) Handles mnuFileSave.Click
        ' ファイル書き込み
        Me.dlgFileSave.FileName = My.Settings.IniFileName
        If Me.dlgFileSave.ShowDialog = DialogResult.OK Then
            Try
                ' False overwrites any existing file. The saved file name is updated only after
                ' the write succeeds.
                My.Computer.FileSystem.WriteAllText(dlgFileSave.FileName, Me.edtQrData.Text, False)
                My.Settings.IniFileName = Me.dlgFileSave.FileName
            Catch ex As Exception
                MsgBox("ファイル保存に失敗しました。", MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    Private Sub mnuFileOpen_Click(sender As System.Object, e As System.EventArgs) Handles mnuFileOpen.Click
        Me.dlgFileOpen.FileName = My.Settings.IniFileName
        If Me.dlgFileOpen.ShowDialog = DialogResult.OK Then
            Try
                ' Replaces the whole edit box text; the settings path is updated only when the
                ' read succeeds.
                Me.edtQrData.Text = My.Computer.FileSystem.ReadAllText(dlgFileOpen.FileName)
                My.Settings.IniFileName = Me.dlgFileOpen.FileName
            Catch ex As Exception
                MsgBox("ファイル読み込みに失敗しました。", MsgBoxStyle.Critical)
            End Try
        End If

    End Sub


    Private Sub mnuExit_Click(sender As System.Object, e As System.EventArgs) Handles mnuExit.Click
        Call Me.ReqExit()
    End Sub

    Private Sub mnuDel_Click(sender As System.Object, e As System.EventArgs) Handles mnuDel.Click
        Call Me.EditDel()
    End Sub
    Private Sub mnuCut_Click(sender As System.Object, e As System.EventArgs) Handles mnuCut.Click
        Call Me.EditCut()
    End Sub

    Private Sub mnuCopy_Click(sender As System.Object, e As System.EventArgs) Handles mnuCopy.Click
        Call Me.EditCopy()
    End Sub

    Private Sub mnuPaste_Click(sender As System.Object, e As System.EventArgs) Handles mnuPaste.Click
        Call Me.EditPaste()
    End Sub

    Private Sub mnuAbout_Click(sender As System.Object, e As System.EventArgs) Handles mnuAbout.Click
        My.Forms.frmAbout.ShowDialog()
    End Sub

    Private Sub btnEdtClr_Click(sender As System.Object, e As System.EventArgs) Handles btnEdtClr.Click
        Call Me.EditDel()
    End Sub

    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        Call Me.PrintExec()
    End Sub

    Private Sub btnDateAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnDateAdd.Click
        ' A line break is added only when there is already text, so the first timestamp does not
        ' start with an empty line.
        Me.edtQrData.Text &= IIf(Me.edtQrData.Text.Length > 0, vbCrLf, "") & Now.ToString("yyyy-MM-dd HH:mm:ss")
    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        Call Me.ReqExit()
    End Sub

    Private Sub edtPrinterIp_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtPrinterIp.Validating
        Try
            '文字列からIPAddressオブジェクトの作成
            Dim ip As System.Net.IPAddress = ParsePrinterIp(Me.edtPrinterIp.Text)
        Catch ex As Exception
            MsgBox("認識できないNetIPアドレスです。", MsgBoxStyle.Information)
            ' Cancelling keeps focus in the box until the text parses.
            e.Cancel = True
        End Try
    End Sub

    Private Sub edtPrinterPort_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtPrinterPort.Validating
        ' OrElse stops before CDbl when the text is empty or not numeric; CDbl also takes numeric
        ' text beyond Integer's range, such as 9E+09.
        If String.IsNullOrEmpty(Me.edtPrinterPort.Text) OrElse
            Not IsNumeric(Me.edtPrinterPort.Text) OrElse
            CDbl(Me.edtPrinterPort.Text) < 0 OrElse CDbl(Me.edtPrinterPort.Text) > 65535 Then
            MsgBox("認識できないNetPortアドレスです。", MsgBoxStyle.Information)
            e.Cancel = True
        End If

    End Sub

    Private Sub cmbComPort_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbComPort.SelectedIndexChanged
        ' IsOpenSerial sets SelectedIndex to -1 on failure; the index check keeps that change from
        ' raising this handler into a second open attempt.
        If Me.cmbComPort.SelectedIndex >= 0 AndAlso Not Me.IsOpenSerial() Then
            MsgBox("指定のシリアルポートがオープンできません。", MsgBoxStyle.Exclamation)
            Me.cmbComPort.Text = String.Empty
        End If
    End Sub


    Private Sub cmbQrErc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbQrErc.SelectedIndexChanged
        ' This saved value, not the combo text, is what PrintExec reads when it chooses the
        ' error-correction byte.
        My.Settings.IniQrErc = Me.cmbQrErc.SelectedItem.ToString
    End Sub

    Private Sub edtQrData_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles edtQrData.TextChanged
        ' 文字バイト数
        Dim newData As Byte() = System.Text.Encoding.GetEncoding("SHIFT-JIS").GetBytes(Me.edtQrData.Text)
        Me.txtCharCount.Text = newData.Length.ToString()

        ' ハッシュ値
        Me.txtHash.Text = IIf(Me.edtQrData.Text.Length = 0, "", Me.edtQrData.Text.GetHashCode().ToString("X8"))
    End Sub

    Public Sub ReqExit()
        Me.Close()
    End Sub

    Private Sub PrintExec()

        Dim newData As Byte() = System.Text.Encoding.GetEncoding("SHIFT-JIS").GetBytes(Me.edtQrData.Text)
        ' Checked before anything is sent, so an oversized text prints nothing at all.
        If newData.Length > 7092 Then
            MsgBox("データ量がTM-L90の指定可能範囲を超えています。", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim pERC As Byte
        Dim qrERC As String = My.Settings.IniQrErc
        If qrERC = "M" Then
            pERC = &H31
        ElseIf qrERC = "Q" Then
            pERC = &H32
        ElseIf qrERC = "H" Then
            pERC = &H33
        Else
            ' Any other saved value, including an empty one, gets this byte.
            pERC = &H30
        End If

        ' 送信データの準備
        Dim buffer As New List(Of Byte)

        '先頭の初期化コマンド
        buffer.AddRange(New Byte() {ESC, &H53, ESC, &H32, _
                                    ESC, &H52, &H8, _
                                    ESC, &H74, &H1, _
                                    &H1C, &H26, _
                                    &H1C, &H43, &H1, _
                                    &H1C, &H28, &H41, &H2, &H0, &H30, &H1, _
                                    ESC, &H4D, &H1})

        'QRデータを指定する
        buffer.AddRange(New Byte() {&H1D, &H28, &H6B, (newData.Length + 3) Mod 256, (newData.Length + 3) \ 256, &H31, &H50, &H30})
        buffer.AddRange(newData)

        'QRのサイズを設定する
        buffer.AddRange(New Byte() {&H1D, &H28, &H6B, &H3, &H0, &H31, &H43, Me.nudQrPixel.Value, _
                                    &H1D, &H28, &H6B, &H3, &H0, &H31, &H45, pERC, _
                                    &H1D, &H28, &H6B, &H3, &H0, &H31, &H51, &H30})

        ' テキスト印字オプション
        If My.Settings.IniPrintHRI Then
            buffer.Add(10)
            buffer.Add(10)
            ' The same Shift-JIS bytes are printed as plain text after two line feeds.
            buffer.AddRange(newData)
            '(2行開けた後にデータをプリント)
        End If

        '数行空けて改行
        buffer.AddRange(New Byte() {10, 10, _
                                    &H1D, &H56, &H67, &HD})

        ' データを連結する
        Dim buf As New List(Of Byte)
        ' Each copy is the full command block repeated, all sent over one connection; a quantity
        ' of 0 sends an empty array.
        For Index As Integer = 1 To Me.nudPrintQty.Value
            buf.AddRange(buffer)
        Next

        ' データの送信
        Call SendTcpClient(buf.ToArray)
    End Sub

    Private Shared Function ParsePrinterIp(ByVal text As String) As System.Net.IPAddress
        ' Leading zeros, which the mask pads each group with, are dropped: Parse reads them as octal.
        Return System.Net.IPAddress.Parse(System.Text.RegularExpressions.Regex.Replace(text, "0*(\d+)", "$1"))
    End Function

    Private Function SendTcpClient(ByVal mesSend As String) As Boolean
        ' Encodes with Shift-JIS, the same encoding as the QR data, before using the byte
        ' overload.
        Return SendTcpClient(System.Text.Encoding.GetEncoding("shift_jis").GetBytes(mesSend))
    End Function

    Private Function SendTcpClient(ByVal byteSend As Byte()) As Boolean

        Dim ret As Boolean = False
        Try
            'TcpClientを作成し、サーバーと接続する
            Using tcp As New System.Net.Sockets.TcpClient
                ' Address and port come from saved settings, not from the edit boxes, so a value
                ' typed there is used only once it is in the settings.
                tcp.Connect(New System.Net.IPEndPoint(
                    ParsePrinterIp(My.Settings.IniPrinterIp), CInt(My.Settings.IniPrinterPort)))

                ' 通信タイムアウトの設定
                tcp.ReceiveTimeout = 3000
                tcp.SendTimeout = 3000

                ' データの書き込み
                Using trmStream As System.Net.Sockets.NetworkStream = tcp.GetStream
                    ' The Using blocks close the stream and then the client, even when Write
                    ' throws.
                    trmStream.Write(byteSend, 0, byteSend.Length)
                End Using
            End Using
            ' True only when the whole buffer was written without an exception.
            ret = True
        Catch ex As System.ArgumentNullException
            ' Each handler shows a message and returns False; no exception leaves this function.
            MsgBox("通信エラー" + vbCrLf + "[NullException]" + vbCrLf + ex.Message, MsgBoxStyle.Exclamation)
        Catch ex As System.Net.Sockets.SocketException
            MsgBox("通信エラー" + vbCrLf + "[SocketException]" + vbCrLf + ex.Message, MsgBoxStyle.Exclamation)
        Catch ex As Exception
            MsgBox("通信エラー" + vbCrLf + "[" + ex.GetType.Name + "]" + vbCrLf + ex.Message, MsgBoxStyle.Exclamation)
        End Try

        Return ret
    End Function

    Private Function IsOpenSerial() As Boolean
        ' COM解放
        If Me.cmbComPort.Text.Length > 0 Then
            Try
                ' The port is closed first because its settings and name are changed below; this
                ' lets the user switch ports at run time.
                Me.SerialPort1.Close()
                Me.SerialPort1.BaudRate = CInt(My.Settings.IniComBaud)
                ' The saved handshake is an enum member name, parsed into the value; a name that
                ' does not match throws and is handled like a failed open.
                Me.SerialPort1.Handshake = CType([Enum].Parse(GetType(IO.Ports.Handshake), My.Settings.IniComHandshake), IO.Ports.Handshake)
                Me.SerialPort1.Encoding = System.Text.Encoding.GetEncoding("SHIFT-JIS")
                Me.SerialPort1.PortName = Me.cmbComPort.Text
                Me.SerialPort1.Open()
                Me.txtStatus.Text = Me.SerialPort1.PortName & ":Open"
                ' The port name is saved only after Open succeeds, so the next start picks this
                ' port again.
                My.Settings.IniComPort = Me.SerialPort1.PortName
                AvailSerial = True
                Return True
            Catch ex As Exception
                AvailSerial = False
                ' Clearing the selection is what leaves the combo empty after a failed open from
                ' Load or from the timer.
                Me.cmbComPort.SelectedIndex = -1
                Me.txtStatus.Text = "COM:Close"
            End Try
        End If
        Return False
    End Function

    Private Sub EditCut()
        ' 切り取り
        If Me.edtQrData.SelectionLength > 0 Then
            ' Clipboard first, then clearing the selection, so the text is on the clipboard before
            ' it leaves the box.
            My.Computer.Clipboard.SetText(Me.edtQrData.SelectedText)
            Me.edtQrData.SelectedText = String.Empty
        Else
            ' With no selection, cut works on the whole text, as copy and delete do.
            My.Computer.Clipboard.SetText(Me.edtQrData.Text)
            Me.edtQrData.Clear()
        End If
    End Sub

    Private Sub EditCopy()
        ' コピー
        If Me.edtQrData.SelectionLength > 0 Then
            My.Computer.Clipboard.SetText(Me.edtQrData.SelectedText)
        Else
            My.Computer.Clipboard.SetText(Me.edtQrData.Text)
        End If
    End Sub

    Private Sub EditPaste()
        ' 貼り付け
        Me.edtQrData.SelectedText = My.Computer.Clipboard.GetText()
    End Sub

    Private Sub EditDel()
        ' 削除
        If Me.edtQrData.SelectionLength > 0 Then
            ' With a selection only that part is removed; otherwise the whole box is cleared.
            Me.edtQrData.SelectedText = String.Empty
        Else
            Me.edtQrData.Clear()
        End If
    End Sub

End Class
