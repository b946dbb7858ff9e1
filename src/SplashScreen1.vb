Public NotInheritable Class SplashScreen1

    Private Sub SplashScreen1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '不定期に変化する文字列に値を、
        'このスプラッシュスクリーンに適用します。
        'これらの文字列は、
        'プロジェクトのプロパティ ダイアログ (アプリケーション タブ) を使用してリソース ファイルを介して設定できます。
        ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        ' The label's designer text serves as the format string, so {0} receives the major and {1}
        ' the minor version number.
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        Copyright.Text = My.Application.Info.Copyright

        ' Baud rate and handshake come from saved settings, but "8N1" is fixed text.
        txtCom.Text = "バーコードスキャナ通信設定：" & vbCrLf & My.Settings.IniComBaud & ",8N1 " & My.Settings.IniComHandshake
    End Sub

End Class
