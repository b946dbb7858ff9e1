' Printer stand-in: a small TCP listener in place of the TM-L90 label printer, which these
' machines lack. It listens on 127.0.0.1 at the port given on its command line (9100 when none is
' given), reads each connection to its end, and reports on standard output what the printer would
' print, decoded from the ESC/POS bytes received. Only the commands that QRMemoP's PrintExec sends
' are decoded; the setup commands are skipped.
Imports System.Net
Imports System.Net.Sockets

Module Printer

    Private ReadOnly SJis As Text.Encoding = Text.Encoding.GetEncoding("shift_jis")

    Sub Main(ByVal args As String())
        Console.OutputEncoding = New Text.UTF8Encoding(False)
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 9100)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("printer stand-in listening on 127.0.0.1:" & port)
        Do
            Using client As TcpClient = listener.AcceptTcpClient(), received As New IO.MemoryStream
                client.GetStream().CopyTo(received)
                Console.WriteLine("connection: " & received.Length & " bytes")
                Report(received.ToArray())
            End Using
        Loop
    End Sub

    ''' <summary>Writes one line for each QR code, text line and cut that the bytes print.</summary>
    Sub Report(ByVal b As Byte())
        Dim qrData As String = "", moduleSize As Integer, erc As String = "", labels As Integer
        Dim line As New List(Of Byte)
        Dim i As Integer = 0
        While i < b.Length
            Select Case b(i)
                Case &HA ' LF: prints the text gathered so far
                    If line.Count > 0 Then Console.WriteLine("text: " & SJis.GetString(line.ToArray()))
                    line.Clear()
                    i += 1
                Case &H1B ' ESC: S and 2 stand alone, the others take one byte
                    i += If(b(i + 1) = &H53 OrElse b(i + 1) = &H32, 2, 3)
                Case &H1C ' FS: & stands alone, ( takes a counted block, the others one byte
                    If b(i + 1) = &H26 Then
                        i += 2
                    ElseIf b(i + 1) = &H28 Then
                        i += 5 + b(i + 3) + 256 * b(i + 4)
                    Else
                        i += 3
                    End If
                Case &H1D
                    If b(i + 1) = &H56 Then ' GS V m n: feed and cut
                        Console.WriteLine("cut")
                        i += 4
                    Else ' GS ( k pL pH cn fn ...: the QR code functions
                        Dim size As Integer = b(i + 3) + 256 * b(i + 4)
                        Dim fn As Byte = b(i + 6)
                        If fn = &H50 Then
                            qrData = SJis.GetString(b, i + 8, size - 3)
                        ElseIf fn = &H43 Then
                            moduleSize = b(i + 7)
                        ElseIf fn = &H45 Then
                            erc = "LMQH".Substring(b(i + 7) - &H30, 1)
                        ElseIf fn = &H51 Then
                            labels += 1
                            Console.WriteLine("QR code printed: module size " & moduleSize & ", error correction " & erc & ", data """ & qrData & """")
                        End If
                        i += 5 + size
                    End If
                Case Else
                    line.Add(b(i))
                    i += 1
            End Select
        End While
        Console.WriteLine("end of connection: " & labels & " QR code(s)")
    End Sub

End Module
