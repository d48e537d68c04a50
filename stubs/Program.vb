' A stand-in for the web translation service, for trying and testing the program on this machine.
' It listens on 127.0.0.1 at the port given on the command line, reads the form that WordTranslate
' posts (lp and originalText), translates from the word list words.txt beside it (EJ word by word,
' JE by longest match; unknown words pass through, line breaks stay) and answers a page holding
' the result, HTML-encoded, where WordTranslate looks for it. A request whose request line carries
' an absolute URL came through a proxy: without a Proxy-Authorization header it is answered 407,
' with one it is served. One line is printed for each request.
Imports System.Net
Imports System.Net.Sockets

Module Program
    ReadOnly ToJapanese As New Dictionary(Of String, String)
    ReadOnly ToEnglish As New Dictionary(Of String, String)
    Dim JapaneseLongestFirst As List(Of String)

    Sub Main(args As String())
        For Each line In File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "words.txt"))
            Dim pair = line.Split(ControlChars.Tab)
            If Not ToJapanese.ContainsKey(pair(0)) Then ToJapanese.Add(pair(0), pair(1))
            If Not ToEnglish.ContainsKey(pair(1)) Then ToEnglish.Add(pair(1), pair(0))
        Next
        JapaneseLongestFirst = ToEnglish.Keys.OrderByDescending(Function(k) k.Length).ToList()
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Console.WriteLine("listening on 127.0.0.1:" & args(0))
        Do
            Using client = listener.AcceptTcpClient()
                Try
                    Serve(client.GetStream())
                Catch ex As Exception
                    Console.WriteLine("error: " & ex.Message)
                End Try
            End Using
        Loop
    End Sub

    Sub Serve(stream As NetworkStream)
        Dim reader As New StreamReader(stream, Encoding.ASCII)
        Dim target = reader.ReadLine().Split(" "c)(1)
        Dim headers As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Dim header = reader.ReadLine()
        While header <> ""
            Dim colon = header.IndexOf(":"c)
            headers(header.Substring(0, colon)) = header.Substring(colon + 1).Trim()
            header = reader.ReadLine()
        End While

        Dim proxyUser As String = ""
        If target.StartsWith("http://") Then
            If Not headers.ContainsKey("Proxy-Authorization") Then
                Console.WriteLine("proxy: 407 for " & target)
                Answer(stream, "407 Proxy Authentication Required", "Proxy-Authenticate: Basic realm=""stub""", "")
                Return
            End If
            Dim credentials = Encoding.UTF8.GetString(Convert.FromBase64String(headers("Proxy-Authorization").Split(" "c)(1)))
            proxyUser = credentials.Split(":"c)(0)
        End If
        If headers.ContainsKey("Expect") Then Answer(stream, "100 Continue", Nothing, Nothing)

        Dim body(CInt(headers("Content-Length")) - 1) As Char
        Dim read = 0
        While read < body.Length
            read += reader.Read(body, read, body.Length - read)
        End While
        Dim form As New Dictionary(Of String, String)
        For Each field In New String(body).Split("&"c)
            Dim equals = field.IndexOf("="c)
            If equals > 0 Then form(field.Substring(0, equals)) = Uri.UnescapeDataString(field.Substring(equals + 1).Replace("+", " "))
        Next

        Dim direction = form("lp")
        Dim lines = form("originalText").Replace(vbCrLf, vbLf).Split(ControlChars.Lf)
        Dim result = String.Join("&#010;", lines.Select(Function(l) Escape(If(direction = "JE", JapaneseToEnglish(l), EnglishToJapanese(l)))))
        Console.WriteLine("{0} ""{1}""{2}", direction, String.Join("\n", lines), If(proxyUser = "", "", " proxy user: " & proxyUser))
        Answer(stream, "200 OK", "Content-Type: text/html; charset=utf-8",
               "<html><body><input type=""hidden"" name=""translatedText"" value=""" & result & """ id=translatedText></body></html>")
    End Sub

    Sub Answer(stream As NetworkStream, status As String, header As String, body As String)
        Dim text = "HTTP/1.1 " & status & vbCrLf
        If body IsNot Nothing Then
            Dim bytes = Encoding.UTF8.GetByteCount(body)
            text &= header & vbCrLf & "Content-Length: " & bytes & vbCrLf & "Connection: close" & vbCrLf
        End If
        Dim data = Encoding.UTF8.GetBytes(text & vbCrLf & body)
        stream.Write(data, 0, data.Length)
    End Sub

    ' As in an HTML attribute value: & < > " and ' become entities, all other text stays as it is.
    Function Escape(text As String) As String
        Return text.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;").Replace("""", "&quot;").Replace("'", "&#39;")
    End Function

    Function EnglishToJapanese(line As String) As String
        Return Text.RegularExpressions.Regex.Replace(line, "[A-Za-z]+",
            Function(m) If(ToJapanese.ContainsKey(m.Value.ToLower()), ToJapanese(m.Value.ToLower()), m.Value))
    End Function

    Function JapaneseToEnglish(line As String) As String
        Dim words As New List(Of String)
        Dim unknown As New StringBuilder
        Dim i = 0
        While i < line.Length
            Dim key = JapaneseLongestFirst.FirstOrDefault(Function(k) String.CompareOrdinal(line, i, k, 0, k.Length) = 0)
            If key Is Nothing Then
                unknown.Append(line(i))
                i += 1
            Else
                words.Add(unknown.ToString().Trim())
                unknown.Clear()
                words.Add(ToEnglish(key))
                i += key.Length
            End If
        End While
        words.Add(unknown.ToString().Trim())
        Return String.Join(" ", words.Where(Function(w) w <> ""))
    End Function
End Module
