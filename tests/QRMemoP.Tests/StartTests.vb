Public Class StartTests

    <Fact>
    Public Sub SplashThenMainWindowAndSettingsSavedOnExit()
        FormTest.FirstStart()
        Dim splashText As String = Nothing, main As QRMemoP.frmQRMemoP = Nothing
        FormTest.WhileOpen(Sub() QRMemoP.My.MyProject.Application.Run(New String() {}),
                           Sub(f)
                               If TypeOf f Is QRMemoP.SplashScreen1 Then
                                   Dim splash As QRMemoP.SplashScreen1 = f
                                   splashText = splash.Version.Text & "|" & splash.txtCom.Text
                               ElseIf TypeOf f Is QRMemoP.frmQRMemoP Then
                                   main = f
                                   Assert.NotNull(main.lblLogo.Image)
                                   Assert.NotNull(main.Icon)
                                   main.cmbQrErc.SelectedItem = "Q"
                                   main.Close()
                               End If
                           End Sub)
        ' The quit message that the end of the program leaves is taken here, not by a later test's dialog.
        Application.DoEvents()
        Assert.Equal("バージョン 1.00|バーコードスキャナ通信設定：" & vbCrLf & "38400,8N1 None", splashText)
        Assert.NotNull(main)
        ' What was saved on exit is there at the next start, the changed ERC and the defaults alike.
        QRMemoP.My.MySettings.Default.Reload()
        Assert.Equal("Q", QRMemoP.My.MySettings.Default.IniQrErc)
        Assert.Equal("38400", QRMemoP.My.MySettings.Default.IniComBaud)
    End Sub

End Class
