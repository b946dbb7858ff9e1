''' <summary>
''' Checks the main window's editor: the byte counter and hash, the edit menu and clear button, the
''' timestamp button, the About window, the settings that form fields write, and saving and opening
''' a file through the file dialogs answered by FormTest.
''' </summary>
Public Class EditorTests
    Inherits FormTest

    <Fact>
    Public Sub CountersShowShiftJisBytesAndHash()
        Form.edtQrData.Text = "QRメモ abc"
        ' The counter shows Shift-JIS bytes, not characters: Q, R, the space and a, b, c take one
        ' byte each and the two katakana take two each, so 6 + 4 = 10 for 8 characters.
        Assert.Equal("10", Form.txtCharCount.Text)
        ' The expected hash is computed in this same process, so it matches whatever
        ' String.GetHashCode gives here, written as eight upper-case hex digits.
        Assert.Equal("QRメモ abc".GetHashCode().ToString("X8"), Form.txtHash.Text)
        Assert.Matches("^[0-9A-F]{8}$", Form.txtHash.Text)
        Form.edtQrData.Text = ""
        Assert.Equal("0", Form.txtCharCount.Text)
        ' An empty editor shows no hash at all, not the hash of the empty string.
        Assert.Equal("", Form.txtHash.Text)
    End Sub

    <Fact>
    Public Sub EditMenuWorksOnSelectionOrWholeText()
        Form.edtQrData.Text = "abcdef"
        Form.edtQrData.Select(1, 2)
        Form.mnuCut.PerformClick()
        Assert.Equal("adef", Form.edtQrData.Text)
        Assert.Equal("bc", Clipboard.GetText())
        ' A zero-length selection at 4 puts the caret at the end, so the paste appends there.
        Form.edtQrData.Select(4, 0)
        Form.mnuPaste.PerformClick()
        Assert.Equal("adefbc", Form.edtQrData.Text)
        Form.mnuCopy.PerformClick()
        Assert.Equal("adefbc", Clipboard.GetText())
        Form.edtQrData.Select(0, 1)
        Form.mnuDel.PerformClick()
        Assert.Equal("defbc", Form.edtQrData.Text)
        ' With nothing selected, Cut takes the whole text and puts it on the clipboard.
        Form.edtQrData.Select(0, 0)
        Form.mnuCut.PerformClick()
        Assert.Equal("", Form.edtQrData.Text)
        Assert.Equal("defbc", Clipboard.GetText())
        Form.edtQrData.Text = "xyz"
        ' Setting Text leaves no selection, so Delete clears the whole text.
        Form.mnuDel.PerformClick()
        Assert.Equal("", Form.edtQrData.Text)
        Form.edtQrData.Text = "xyz"
        Form.btnEdtClr.PerformClick()
        Assert.Equal("", Form.edtQrData.Text)
    End Sub

    <Fact>
    Public Sub TimestampStartsANewLineOnlyAfterText()
        Form.btnDateAdd.PerformClick()
        Assert.Matches("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d$", Form.edtQrData.Text)
        Form.edtQrData.Text = "memo"
        Form.btnDateAdd.PerformClick()
        ' The timestamp goes on a new line only when the editor already holds text; an empty
        ' editor gets the timestamp alone.
        Assert.Matches("^memo\r\n\d{4}-\d\d-\d\d \d\d:\d\d:\d\d$", Form.edtQrData.Text)
    End Sub

    <Fact>
    Public Sub AboutShowsTitleVersionAndCopyright()
        Dim about As QRMemoP.frmAbout = Nothing
        Dim shown As String = Nothing
        ' WhileOpen hands over the About window once it is visible; pressing OK inside the handler
        ' closes it, so the modal call returns.
        WhileOpen(Sub() Form.mnuAbout.PerformClick(),
                  Sub(f)
                      about = f
                      shown = String.Join("|", about.ApplicationTitle.Text, about.Version.Text, about.Copyright.Text)
                      about.OKButton.PerformClick()
                  End Sub)
        Assert.Equal("QR メモピー|バージョン 1.00|Copyright © サンプル工房", shown)
        Assert.False(about.Visible)
    End Sub

    <Fact>
    Public Sub FormFieldsChangeTheSettings()
        Form.cmbQrErc.SelectedItem = "H"
        Form.nudQrPixel.Value = 7
        Form.nudPrintQty.Value = 3
        Form.chkPrintHRI.Checked = True
        Form.edtPrinterIp.Text = "127.000.000.001"
        Form.edtPrinterPort.Text = "9200"
        Dim s = QRMemoP.My.MySettings.Default
        ' The numeric fields store Decimal values, hence 7D and 3D, and the IP text is kept
        ' exactly as typed, zero-padded parts included.
        Assert.Equal(New Object() {"H", 7D, 3D, True, "127.000.000.001", "9200"},
                     New Object() {s.IniQrErc, s.IniQrPixel, s.IniPrintQty, s.IniPrintHRI, s.IniPrinterIp, s.IniPrinterPort})
    End Sub

    <Fact>
    Public Sub SaveAndOpenThroughTheDialogsRememberTheFile()
        Dim dir As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        Dim saved As String = IO.Path.Combine(dir, "memo.txt"), locked As String = IO.Path.Combine(dir, "locked.txt")
        Form.edtQrData.Text = "メモ 1"
        ' The save dialog is answered with the path saved, and no message box may appear.
        Assert.Empty(Messages(Sub() Form.mnuFileSave.PerformClick(), saved))
        Assert.Equal("メモ 1", IO.File.ReadAllText(saved))
        Assert.Equal(saved, QRMemoP.My.MySettings.Default.IniFileName)
        Form.edtQrData.Text = ""
        Assert.Empty(Messages(Sub() Form.mnuFileOpen.PerformClick(), saved))
        Assert.Equal("メモ 1", Form.edtQrData.Text)
        ' A file that another program holds can't be read: the editor and the name stay.
        IO.File.WriteAllText(locked, "other")
        ' Holding the file with FileShare.None makes the program's read fail while the handle is
        ' open.
        Using IO.File.Open(locked, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
            Assert.Equal({"ファイル読み込みに失敗しました。"}, Messages(Sub() Form.mnuFileOpen.PerformClick(), locked))
        End Using
        Assert.Equal("メモ 1", Form.edtQrData.Text)
        Assert.Equal(saved, QRMemoP.My.MySettings.Default.IniFileName)
        IO.Directory.Delete(dir, True)
    End Sub

End Class
