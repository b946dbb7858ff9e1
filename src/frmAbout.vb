Public NotInheritable Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' プログラムのタイトル、バージョン、著作権をアセンブリ情報から表示します。
        ApplicationTitle.Text = My.Application.Info.Title
        ' Only the major and minor parts are shown, with the minor part padded to two digits, so
        ' version 1.0 reads as 1.00.
        Version.Text = System.String.Format("バージョン {0}.{1:00}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        Copyright.Text = My.Application.Info.Copyright
    End Sub

End Class
