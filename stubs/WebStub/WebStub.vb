' Stand-in for the web sites the programs talk to, which can't be reached here. It listens on a
' loopback port and the programs reach it as their HTTP proxy (http_proxy), so every request comes
' with its full URL:
' - www.imdb.com: search, title, media index and media pages in the markup the program parses, for
'   the small catalogue in catalogue.txt, and the poster images, drawn when asked for;
' - any other host: latestbuild.txt is the highest N among the Update<N>.zip files in the releases
'   folder, and those zips are served as they are.
' Anything else answers 404. Usage: WebStub.exe [port] [releases folder]
Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions

''' <summary>
''' Main splits each non-blank line of catalogue.txt on tabs into the shared movies list, then
''' accepts loopback connections and serves each one on a background thread. Serve reads the request
''' line and the headers up to the first blank line, and never reads a request body. It rebuilds an
''' absolute Uri, using the Host header when the target is only a path. It passes that Uri to
''' Answer, which picks a page by host and path pattern. A result of Nothing or an exception becomes
''' a 404, and every response is sent whole with Connection: close. Page builders index movie fields
''' by position: 0 id, 1 title, 2 year, 3 genres, 4 summary, 5 rating, 6 runtime, 7 director, 8
''' cast.
''' </summary>
Module WebStub
    Private ReadOnly Q As Char = Chr(34)
    Private movies As New List(Of String())
    Private releases As String

    Sub Main(ByVal args As String())
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 8099)
        releases = Path.GetFullPath(If(args.Length > 1, args(1), "releases"))
        For Each line In File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "catalogue.txt"))
            If line.Trim() <> "" Then movies.Add(line.Split(ControlChars.Tab))
        Next
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("Web stand-in listening on 127.0.0.1:" & port & ", releases in " & releases)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim worker As New Thread(Sub() Serve(client)) With {.IsBackground = True}
            worker.Start()
        Loop
    End Sub

    Private Sub Serve(ByVal client As TcpClient)
        Using client
            Dim stream As NetworkStream = client.GetStream()
            Dim reader As New StreamReader(stream, Encoding.ASCII)
            Dim requestLine As String = reader.ReadLine()
            Dim host As String = ""
            Dim header As String = reader.ReadLine()
            Do While Not String.IsNullOrEmpty(header)
                If header.StartsWith("Host:", StringComparison.OrdinalIgnoreCase) Then host = header.Substring(5).Trim()
                header = reader.ReadLine()
            Loop
            If requestLine Is Nothing OrElse requestLine.Split(" "c).Length < 2 Then Exit Sub
            Dim target As String = requestLine.Split(" "c)(1)
            Dim url As New Uri(If(target.StartsWith("/"), "http://" & host & target, target))
            Dim status As String = "200 OK", type As String = "text/html; charset=utf-8"
            Dim body As Byte() = Nothing
            Try
                body = Answer(url, type)
            Catch ex As Exception
                Console.Error.WriteLine(ex)
            End Try
            If body Is Nothing Then
                status = "404 Not Found" : type = "text/plain" : body = Encoding.ASCII.GetBytes("Not found")
            End If
            Console.WriteLine(status.Substring(0, 3) & " " & url.ToString())
            Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Type: " & type & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
            stream.Write(head, 0, head.Length)
            stream.Write(body, 0, body.Length)
        End Using
    End Sub

    ''' <summary>The body for a URL, or Nothing for a 404.</summary>
    Private Function Answer(ByVal url As Uri, ByRef type As String) As Byte()
        Dim path As String = url.AbsolutePath
        Dim page As String = Nothing
        If url.Host <> "www.imdb.com" Then
            Dim builds = Directory.GetFiles(releases, "Update*.zip").Select(Function(f) Regex.Match(IO.Path.GetFileName(f), "^Update(\d+)\.zip$")).Where(Function(r) r.Success).Select(Function(r) CInt(r.Groups(1).Value)).ToList()
            If path.EndsWith("/latestbuild.txt") And builds.Count > 0 Then
                type = "text/plain"
                Return Encoding.ASCII.GetBytes(builds.Max().ToString())
            End If
            Dim zip As Match = Regex.Match(path, "/(Update\d+\.zip)$")
            If zip.Success AndAlso File.Exists(IO.Path.Combine(releases, zip.Groups(1).Value)) Then
                type = "application/zip"
                Return File.ReadAllBytes(IO.Path.Combine(releases, zip.Groups(1).Value))
            End If
            Return Nothing
        End If
        Dim m As Match
        If path = "/find" Then
            page = Search(Uri.UnescapeDataString(Regex.Match(url.Query, "[?&]q=([^&]*)").Groups(1).Value.Replace("+", " ")))
        ElseIf Regex.IsMatch(path, "^/title/tt\d{7}/?$") Then
            page = TitlePage(Find(path.Substring(7, 9)))
        ElseIf Regex.IsMatch(path, "^/title/tt\d{7}/mediaindex$") Then
            Dim n As Match = Regex.Match(url.Query, "page=(\d+)")
            page = MediaIndex(Find(path.Substring(7, 9)), If(n.Success, CInt(n.Groups(1).Value), 1))
        Else
            m = Regex.Match(path, "^/media/rm(\d+)/(tt\d{7})$")
            If m.Success Then page = MediaPage(Find(m.Groups(2).Value), CInt(m.Groups(1).Value))
            m = Regex.Match(path, "^/images/(tt\d{7})_(\d+)\.jpg$")
            If m.Success AndAlso Find(m.Groups(1).Value) IsNot Nothing Then
                type = "image/jpeg"
                Return Poster(Find(m.Groups(1).Value), CInt(m.Groups(2).Value))
            End If
        End If
        Return If(page Is Nothing, Nothing, Encoding.UTF8.GetBytes(page))
    End Function

    Private Function Find(ByVal id As String) As String()
        Return movies.FirstOrDefault(Function(movie) movie(0) = id)
    End Function

    ''' <summary>The movies whose titles hold every word of the query (a word may also be the year).</summary>
    Private Function Search(ByVal query As String) As String
        Dim words = query.ToLower().Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
        Dim found = movies.Where(Function(movie) words.Length > 0 AndAlso words.All(Function(w) movie(1).ToLower().Contains(w) Or w = movie(2))).ToList()
        If found.Count = 1 Then Return TitlePage(found(0))
        Dim html As New StringBuilder("<html><head><title>IMDb Search</title></head><body>" & vbLf & "<h1>Search results for " & WebUtility.HtmlEncode(query) & "</h1>" & vbLf)
        html.Append("<p><b>Titles (" & found.Count & " results)</b></p>" & vbLf & "<table>" & vbLf)
        For Each movie In found
            html.Append("<tr><td><a href=" & Q & "/title/" & movie(0) & "/" & Q & " onclick=" & Q & "(new Image()).src='/rg/find-title-1/title_popular/images/b.gif?link=%2Ftitle%2F" & movie(0) & "%2F';" & Q & ">" & WebUtility.HtmlEncode(movie(1)) & "</a> (" & movie(2) & ")</td></tr>" & vbLf)
        Next
        Return html.Append("</table></body></html>" & vbLf).ToString()
    End Function

    Private Function TitlePage(ByVal movie As String()) As String
        If movie Is Nothing Then Return Nothing
        Dim id As String = movie(0), name As String = WebUtility.HtmlEncode(movie(1))
        Dim html As New StringBuilder()
        html.Append("<html><head><title>" & name & " (" & movie(2) & ") - IMDb</title>" & vbLf)
        html.Append("<meta name=" & Q & "title" & Q & " content=" & Q & name & " (" & movie(2) & ")" & Q & ">" & vbLf)
        html.Append("<link rel=" & Q & "canonical" & Q & " href=" & Q & "http://www.imdb.com/title/" & id & "/" & Q & " />" & vbLf & "</head><body>" & vbLf)
        html.Append("<td rowspan=" & Q & "2" & Q & " id=" & Q & "img_primary" & Q & "><a onclick=" & Q & "(new Image()).src='/rg/title-overview/primary/images/b.gif?link=%2Fmedia%2Frm1%2F" & id & "';" & Q & " href=" & Q & "/media/rm1/" & id & Q & "><img src=" & Q & "http://www.imdb.com/images/" & id & "_1.jpg" & Q & " height=" & Q & "317" & Q & " width=" & Q & "214" & Q & " alt=" & Q & name & " Poster" & Q & " /></a></td>" & vbLf)
        html.Append("<h1 class=" & Q & "header" & Q & ">" & name & " <span class=" & Q & "nobr" & Q & ">(<a href=" & Q & "/year/" & movie(2) & "/" & Q & ">" & movie(2) & "</a>)</span></h1>" & vbLf)
        html.Append("<div class=" & Q & "star-box" & Q & "><span class=" & Q & "rating-rating" & Q & ">" & movie(5) & "<span>/10</span></span></div>" & vbLf)
        html.Append("<p>" & WebUtility.HtmlEncode(movie(4)) & "</p>" & vbLf)
        html.Append("<div class=" & Q & "txt-block" & Q & "><h4 class=" & Q & "inline" & Q & ">Director:</h4>" & vbLf & "<a  href=" & Q & "/name/nm" & id.Substring(2) & "/" & Q & ">" & WebUtility.HtmlEncode(movie(7)) & "</a>" & vbLf & "</div>" & vbLf)
        html.Append("<div class=" & Q & "article" & Q & ">" & vbLf & "<h2>Cast</h2>" & vbLf & "<table class=" & Q & "cast_list" & Q & " cellpadding=" & Q & "1" & Q & ">" & vbLf)
        Dim n As Integer = 0
        For Each actor In movie(8).Split(","c)
            n += 1
            html.Append("<tr><td class=" & Q & "name" & Q & "><a  href=" & Q & "/name/nm" & (CInt(id.Substring(2)) * 10 + n).ToString("D7").Substring(0, 7) & "/" & Q & ">" & WebUtility.HtmlEncode(actor.Trim()) & "</a></td></tr>" & vbLf)
        Next
        html.Append("</table>" & vbLf & "</div>" & vbLf)
        html.Append("<div class=" & Q & "txt-block" & Q & "><h4 class=" & Q & "inline" & Q & ">Genres:</h4>" & vbLf)
        html.Append(String.Join("&nbsp;<span>|</span>" & vbLf, movie(3).Split(","c).Select(Function(g) "<a href=" & Q & "/genre/" & g.Trim() & Q & ">" & g.Trim() & "</a>")))
        html.Append(vbLf & "</div>" & vbLf)
        html.Append("<div class=" & Q & "txt-block" & Q & "><h4 class=" & Q & "inline" & Q & ">Runtime:</h4>" & vbLf & "  " & movie(6) & " min" & vbLf & "</div>" & vbLf)
        Return html.Append("</body></html>" & vbLf).ToString()
    End Function

    ''' <summary>Each movie has three pictures, listed two to a media index page.</summary>
    Private Function MediaIndex(ByVal movie As String(), ByVal page As Integer) As String
        If movie Is Nothing Then Return Nothing
        Dim html As New StringBuilder("<html><head><title>Photo gallery - IMDb</title></head><body>" & vbLf)
        html.Append("<div id=" & Q & "right" & Q & "><a href=" & Q & "?page=1" & Q & ">1</a> <a href=" & Q & "?page=2" & Q & ">2</a></div>" & vbLf)
        html.Append("<div class=" & Q & "thumb_list" & Q & " style=" & Q & "font-size: 0px;" & Q & ">" & vbLf)
        For n = page * 2 - 1 To Math.Min(page * 2, 3)
            html.Append("<a href=" & Q & "/media/rm" & n & "/" & movie(0) & Q & "><img height=" & Q & "100" & Q & " width=" & Q & "100" & Q & " src=" & Q & "http://www.imdb.com/images/" & movie(0) & "_" & n & ".jpg" & Q & " /></a>" & vbLf)
        Next
        Return html.Append("</div>" & vbLf & "</body></html>" & vbLf).ToString()
    End Function

    Private Function MediaPage(ByVal movie As String(), ByVal n As Integer) As String
        If movie Is Nothing OrElse n < 1 OrElse n > 3 Then Return Nothing
        Return "<html><head><title>" & WebUtility.HtmlEncode(movie(1)) & " - Photo gallery</title></head><body>" & vbLf &
            "<div class=" & Q & "primary" & Q & ">" & vbLf & New String(" "c, 160) & vbLf &
            "<img id=" & Q & "primary-img" & Q & " src=" & Q & "http://www.imdb.com/images/" & movie(0) & "_" & n & ".jpg" & Q & "  onmousedown=" & Q & "return false;" & Q & " />" & vbLf &
            "</div>" & vbLf & "</body></html>" & vbLf
    End Function

    ''' <summary>A poster drawn on request: the title and picture number on a coloured card.</summary>
    Private Function Poster(ByVal movie As String(), ByVal n As Integer) As Byte()
        Using bmp As New Bitmap(200, 296)
            Using g As Graphics = Graphics.FromImage(bmp)
                Dim hue As Integer = Math.Abs((movie(0) & n).GetHashCode())
                g.Clear(Color.FromArgb(60 + hue Mod 150, 60 + (hue \ 7) Mod 150, 60 + (hue \ 49) Mod 150))
                Using font As New Font(FontFamily.GenericSansSerif, 16, FontStyle.Bold)
                    g.DrawString(movie(1) & vbLf & movie(2) & vbLf & "#" & n, font, Brushes.White, New RectangleF(10, 40, 180, 220))
                End Using
            End Using
            Using ms As New MemoryStream()
                bmp.Save(ms, Imaging.ImageFormat.Jpeg)
                Return ms.ToArray()
            End Using
        End Using
    End Function
End Module
