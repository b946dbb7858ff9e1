Public Class StartTests

    <Fact>
    Public Sub J1_SplashThenMainWindowAndSettingsSavedOnExit()
        QRMemoP.My.MySettings.Default.Reset()
        Dim splash As QRMemoP.SplashScreen1 = Nothing
        Dim splashText As String = Nothing
        Dim main As QRMemoP.frmQRMemoP = Nothing
        FormTest.WhileOpen(Sub() QRMemoP.My.MyProject.Application.Run(New String() {}),
                           Sub(f)
                               If TypeOf f Is QRMemoP.SplashScreen1 Then
                                   splash = f
                                   splashText = splash.Version.Text & "|" & splash.txtCom.Text
                               ElseIf TypeOf f Is QRMemoP.frmQRMemoP Then
                                   main = f
                                   Assert.NotNull(main.lblLogo.Image)
                                   Assert.NotNull(main.Icon)
                                   main.cmbQrErc.SelectedItem = "Q"
                                   main.Close()
                               End If
                           End Sub)
        Assert.NotNull(splash)
        Assert.Equal("バージョン 1.00|バーコードスキャナ通信設定：" & vbCrLf & "38400,8N1 None", splashText)
        Assert.NotNull(main)
        QRMemoP.My.MySettings.Default.Reload()
        Assert.Equal("Q", QRMemoP.My.MySettings.Default.IniQrErc)
        Assert.Equal("38400", QRMemoP.My.MySettings.Default.IniComBaud)
    End Sub

End Class
