'' Stand-in for the maker's tracking and feedback server (errortracking.php, feedback.php). The
'' program's web requests reach it as their proxy (http_proxy=http://127.0.0.1:PORT), so each
'' request line holds the full URL. Every request is recorded as one line "METHOD URL BODY" on
'' standard output and in the record file, and answered "~", the acknowledgement the program
'' looks for. Arguments: [port, default 8742] [record file, default $CALNOLIO_SERVER_RECORD].
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module Server
    Sub Main(ByVal args() As String)
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 8742)
        Dim record As String = If(args.Length > 1, args(1), Environment.GetEnvironmentVariable("CALNOLIO_SERVER_RECORD"))
        Dim latin1 As Encoding = Encoding.GetEncoding(28591)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Do
            '' A connection that closes without a request (a port probe) is dropped.
            Using client As TcpClient = listener.AcceptTcpClient()
                Try
                    Dim stream As NetworkStream = client.GetStream()
                    Dim reader As New StreamReader(stream, latin1)
                    Dim request As String() = reader.ReadLine().Split(" "c)
                    Dim length As Integer = 0
                    Dim header As String = reader.ReadLine()
                    Do While header <> ""
                        If header.StartsWith("Content-Length:", StringComparison.OrdinalIgnoreCase) Then length = CInt(header.Substring(15))
                        If header.StartsWith("Expect: 100", StringComparison.OrdinalIgnoreCase) Then stream.Write(latin1.GetBytes("HTTP/1.1 100 Continue" & vbCrLf & vbCrLf), 0, 25)
                        header = reader.ReadLine()
                    Loop
                    Dim body(length - 1) As Char
                    Dim got As Integer = reader.ReadBlock(body, 0, length)
                    Dim line As String = request(0) & " " & request(1) & " " & New String(body, 0, got)
                    Console.WriteLine(line)
                    If record <> "" Then File.AppendAllText(record, line & vbLf)
                    Dim answer As Byte() = latin1.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Type: text/plain" & vbCrLf & "Content-Length: 1" & vbCrLf & "Connection: close" & vbCrLf & vbCrLf & "~")
                    stream.Write(answer, 0, answer.Length)
                Catch
                End Try
            End Using
        Loop
    End Sub
End Module
