Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The main window as the program shows it, with settings back at their defaults, and the
''' means to answer the modal windows that it opens (message boxes, file dialogs, About).
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly Form As QRMemoP.frmQRMemoP
    ''' <summary>The serial port that the scanner stand-in makes, and the feed that it sends.</summary>
    Protected Const Port As String = "/dev/ttyUSB9"
    Protected ReadOnly Feed As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private ReadOnly Line As Process

    Protected Sub New(Optional scanner As Boolean = False)
        FirstStart()
        If scanner Then
            Line = Process.Start(New ProcessStartInfo("bash", "scanner.sh " & Port & " " & Feed) With {.UseShellExecute = False, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory})
            Assert.True(WaitFor(Function() IO.File.Exists(Port)))
        End If
        Form = New QRMemoP.frmQRMemoP
        Form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
        StopLine()
    End Sub

    Protected Sub StopLine()
        If Line Is Nothing OrElse Line.HasExited Then Return
        Process.Start("kill", Line.Id.ToString()).WaitForExit()
        Line.WaitForExit()
    End Sub

    ''' <summary>Settings as at the program's first start: none saved yet.</summary>
    Friend Shared Sub FirstStart()
        For Each saved As String In IO.Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "user.config", IO.SearchOption.AllDirectories)
            If saved.Contains("QRMemoP.Tests") Then IO.File.Delete(saved)
        Next
        QRMemoP.My.MySettings.Default.Reload()
    End Sub

    ''' <summary>Runs act; each window that opens meanwhile is handed once to answer, which closes it.</summary>
    Friend Shared Sub WhileOpen(act As Action, answer As Action(Of Form))
        Dim seen As New List(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   If f.Visible AndAlso Not seen.Contains(f) Then
                                       seen.Add(f)
                                       answer(f)
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The texts of the message boxes that act shows, each closed; a file dialog is answered with
    ''' the path chosen.
    ''' </summary>
    Friend Shared Function Messages(act As Action, Optional chosen As String = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        WhileOpen(act, Sub(f)
                           Dim text As FieldInfo = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                           If text Is Nothing Then
                               f.ActiveControl.Text = chosen
                               CType(f.AcceptButton, Button).PerformClick()
                           Else
                               texts.Add(text.GetValue(f))
                               f.Close()
                           End If
                       End Sub)
        Return texts
    End Function

    ''' <summary>Pumps the form's messages until done holds or five seconds pass.</summary>
    Friend Shared Function WaitFor(done As Func(Of Boolean)) As Boolean
        Dim until As Date = Now.AddSeconds(5)
        Do Until done() OrElse Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return done()
    End Function
End Class
