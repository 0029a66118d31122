' Stand-in for the online movie database (www.imdb.com and its image host) and for the update
' server (latestbuild.txt and Update<build>.zip), which these machines cannot reach. The programs
' reach it through their ProxySettings setting ("127.0.0.1:<port>;;"): it answers proxy-style
' requests (GET http://host/path) and plain paths, building the database's pages from movies.txt
' in the markup that IMDB.vb parses and drawing the images they name.
' Usage: MovieServer.exe <port> [<folder with latestbuild.txt and Update<build>.zip>]
Module Program

    ' Fields of a movies.txt line.
    Const FId = 0, FTitle = 1, FYear = 2, FGenres = 3, FRating = 4, FRuntime = 5, FDirectors = 6, FCast = 7, FPoster = 8, FPlot = 9
    Const ImageHost As String = "http://ia.media-imdb.com/images/M/"
    Const ThumbsPerPage As Integer = 4

    Dim Movies As New List(Of String())
    Dim UpdateDir As String = ""

    Sub Main(ByVal args As String())
        If args.Length > 1 Then UpdateDir = args(1)
        For Each line As String In File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "movies.txt"))
            If line.Trim() <> "" AndAlso Not line.StartsWith("#") Then Movies.Add(line.Split("|"c))
        Next
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Console.WriteLine("MovieServer listening on 127.0.0.1:" & args(0))
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim t As New Threading.Thread(Sub() Serve(client))
            t.IsBackground = True
            t.Start()
        Loop
    End Sub

    ''' <summary>
    ''' Each connection gets exactly one answer and is then closed. The request method is never
    ''' checked, and any request body is left unread.
    ''' </summary>
    Sub Serve(ByVal client As TcpClient)
        Try
            Using client
                Dim stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII)
                Dim requestLine As String = reader.ReadLine()
                Dim host As String = ""
                Dim header As String = reader.ReadLine()
                While header <> ""
                    If header.ToLower().StartsWith("host:") Then host = header.Substring(5).Trim()
                    header = reader.ReadLine()
                End While
                If requestLine Is Nothing Then Exit Sub

                Dim target As String = requestLine.Split(" "c)(1)
                ' The host, whether it comes from the Host header or from a proxy-style URL, is
                ' only logged. Routing looks at the path alone, so update files, pages and images
                ' are served under any host name.
                If Not target.StartsWith("/") Then
                    Dim url As New Uri(target)
                    host = url.Host
                    target = url.PathAndQuery
                End If
                Dim pathPart As String = target
                Dim query As String = ""
                If target.Contains("?") Then
                    pathPart = target.Substring(0, target.IndexOf("?"))
                    query = target.Substring(target.IndexOf("?") + 1)
                End If

                Dim status As String = "200 OK"
                Dim contentType As String = "text/html; charset=utf-8"
                Dim location As String = ""
                Dim body As Byte() = Nothing
                Dim page As String = Route(pathPart, query, contentType, body, location)
                If page IsNot Nothing Then body = Encoding.UTF8.GetBytes(page)
                If location <> "" Then
                    status = "302 Found"
                    body = New Byte() {}
                ElseIf body Is Nothing Then
                    status = "404 Not Found"
                    contentType = "text/plain"
                    body = Encoding.ASCII.GetBytes("Not found")
                End If
                Console.WriteLine(status.Substring(0, 3) & " " & host & target)

                Dim head As String = "HTTP/1.1 " & status & vbCrLf & "Content-Type: " & contentType & vbCrLf &
                    "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf
                If location <> "" Then head = head & "Location: " & location & vbCrLf
                Dim headBytes As Byte() = Encoding.ASCII.GetBytes(head & vbCrLf)
                stream.Write(headBytes, 0, headBytes.Length)
                stream.Write(body, 0, body.Length)
                stream.Flush()
            End Using
        Catch ex As Exception
            Console.WriteLine("Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the page for a path, or Nothing with body set (files, images) or left Nothing (404).
    ''' A redirect sets location.
    ''' </summary>
    Function Route(ByVal pathPart As String, ByVal query As String, ByRef contentType As String, ByRef body As Byte(), ByRef location As String) As String
        Dim parts As String() = pathPart.Trim("/"c).Split("/"c)
        Dim fileName As String = parts(parts.Length - 1)

        ' The update host: plain files from the folder named on the command line.
        If fileName.ToLower() = "latestbuild.txt" OrElse Text.RegularExpressions.Regex.IsMatch(fileName, "^Update\d+\.zip$", Text.RegularExpressions.RegexOptions.IgnoreCase) Then
            If UpdateDir <> "" AndAlso File.Exists(Path.Combine(UpdateDir, fileName)) Then
                body = File.ReadAllBytes(Path.Combine(UpdateDir, fileName))
                contentType = If(fileName.ToLower().EndsWith(".zip"), "application/zip", "text/plain")
            End If
            Return Nothing
        End If

        ' The movie database.
        If fileName.ToLower().EndsWith(".jpg") Then
            body = DrawImage(fileName)
            contentType = "image/jpeg"
            Return Nothing
        End If
        If parts(0) = "find" Then Return FindPage(QueryValue(query, "q"), location)
        If parts(0) = "rg" Then Return "<html><head><title>Add a poster - IMDb</title></head><body><p>No poster yet.</p></body></html>"
        If parts.Length >= 2 AndAlso parts(0) = "title" AndAlso FindMovie(parts(1)) IsNot Nothing Then
            If parts.Length = 2 Then Return TitlePage(FindMovie(parts(1)))
            If parts(2) = "mediaindex" Then
                Dim page As Integer = 1
                If QueryValue(query, "page") <> "" Then page = CInt(QueryValue(query, "page"))
                Return MediaIndexPage(FindMovie(parts(1)), page)
            End If
        End If
        If parts.Length = 3 AndAlso parts(0) = "media" AndAlso FindMovie(parts(2)) IsNot Nothing Then
            Return MediaPage(FindMovie(parts(2)), CInt(parts(1).Substring(2)))
        End If
        Return Nothing
    End Function

    Function QueryValue(ByVal query As String, ByVal name As String) As String
        For Each pair As String In query.Split("&"c)
            If pair.StartsWith(name & "=") Then Return Uri.UnescapeDataString(pair.Substring(name.Length + 1).Replace("+", " "))
        Next
        Return ""
    End Function

    Function FindMovie(ByVal id As String) As String()
        For Each movie As String() In Movies
            If movie(FId) = id Then Return movie
        Next
        Return Nothing
    End Function

    ''' <summary>The characters the program's ReplaceCharacters turns back.</summary>
    Function Enc(ByVal text As String) As String
        Return text.Replace("&", "&#x26;").Replace("'", "&#x27;")
    End Function

    ''' <summary>
    ''' A movie matches when every word of the query is found in its title or year. One match
    ''' redirects to its title page, as the site does; otherwise the find page lists the matches.
    ''' </summary>
    Function FindPage(ByVal keyword As String, ByRef location As String) As String
        Dim matches As New List(Of String())
        For Each movie As String() In Movies
            Dim words As Integer = 0
            Dim found As Boolean = True
            For Each word As String In keyword.ToLower().Split(" "c)
                word = Text.RegularExpressions.Regex.Replace(word, "[^\p{L}\p{N}]", "")
                If word <> "" Then
                    words = words + 1
                    If Not (movie(FTitle) & " " & movie(FYear)).ToLower().Contains(word) Then found = False
                End If
            Next
            If found AndAlso words > 0 Then matches.Add(movie)
        Next
        If matches.Count = 1 Then
            location = "http://www.imdb.com/title/" & matches(0)(FId) & "/"
            Return Nothing
        End If

        Dim html As New StringBuilder
        html.Append("<!DOCTYPE html>" & vbLf & "<html>" & vbLf & "<head>" & vbLf & "<title>Find - IMDb</title>" & vbLf & "</head>" & vbLf & "<body>" & vbLf & "<div id=""main"">" & vbLf)
        If matches.Count = 0 Then
            html.Append("<h1 class=""findHeader"">No results found for <span class=""findSearchTerm"">" & Net.WebUtility.HtmlEncode(keyword) & "</span></h1>" & vbLf)
        Else
            html.Append("<div class=""findSection"">" & vbLf & "<h3 class=""findSectionHeader""><a name=""tt""></a>Titles</h3>" & vbLf & "<table class=""findList"">" & vbLf)
            For i As Integer = 0 To matches.Count - 1
                Dim m As String() = matches(i)
                Dim link As String = "<a href=""/title/" & m(FId) & "/?ref_=fn_al_tt_" & (i + 1) & """ >"
                html.Append("<tr class=""findResult " & If(i Mod 2 = 0, "odd", "even") & """> <td class=""primary_photo""> " & link &
                    "<img src=""" & ImageHost & m(FId) & "_0_SY44.jpg"" /></a> </td> <td class=""result_text""> " & link &
                    Enc(m(FTitle)) & "</a> (" & m(FYear) & ") </td> </tr>" & vbLf)
            Next
            html.Append("</table>" & vbLf & "</div>" & vbLf)
        End If
        html.Append("</div>" & vbLf & "</body>" & vbLf & "</html>" & vbLf)
        Return html.ToString()
    End Function

    Function TitlePage(ByVal m As String()) As String
        Dim id As String = m(FId)
        Dim html As New StringBuilder
        html.Append("<!DOCTYPE html>" & vbLf & "<html>" & vbLf & "<head>" & vbLf & "<title>" & Enc(m(FTitle)) & " (" & m(FYear) & ") - IMDb</title>" & vbLf &
            "<link rel=""canonical"" href=""http://www.imdb.com/title/" & id & "/"" />" & vbLf & "</head>" & vbLf & "<body>" & vbLf &
            "<table id=""title-overview-widget-layout"">" & vbLf & "<tr>" & vbLf & "<td rowspan=""2"" id=""img_primary"">" & vbLf & "<div class=""image"">" & vbLf)
        If m(FPoster).ToLower() = "none" Then
            html.Append("<a href=""/rg/action-box-title/title-addposter/publicity/" & id & "?ref_=tt_ov_i"" ><img height=""317"" width=""214"" alt=""Add a poster"" title=""Add a poster"" src=""" & ImageHost & "addposter.jpg"" /></a>" & vbLf)
        Else
            html.Append("<a href=""/media/rm0/" & id & "?ref_=tt_ov_i"" ><img height=""317"" width=""214"" alt=""" & Enc(m(FTitle)) & " Poster"" title=""" & Enc(m(FTitle)) & " Poster"" src=""" & ImageHost & id & "_0_SY317.jpg"" itemprop=""image"" /></a>" & vbLf)
        End If
        html.Append("</div>" & vbLf & "</td>" & vbLf & "<td id=""overview-top"">" & vbLf &
            "<h1 class=""header""> <span class=""itemprop"" itemprop=""name"">" & Enc(m(FTitle)) & "</span>" & vbLf &
            "<span class=""nobr"">(<a href=""/year/" & m(FYear) & "/?ref_=tt_ov_inf"" >" & m(FYear) & "</a>)</span>" & vbLf & "</h1>" & vbLf &
            "<div class=""star-box giga-star"">" & vbLf & "<div class=""titlePageSprite star-box-giga-star""> " & m(FRating) & " </div>" & vbLf & "</div>" & vbLf &
            "<p itemprop=""description"">" & Enc(m(FPlot)) & "</p>" & vbLf)

        Dim directors As String() = m(FDirectors).Split(","c)
        html.Append("<div class=""txt-block"" itemprop=""director"" itemscope itemtype=""http://schema.org/Person"">" & vbLf &
            "<h4 class=""inline"">" & If(directors.Length = 1, "Director:", "Directors:") & "</h4>" & vbLf)
        For i As Integer = 0 To directors.Length - 1
            html.Append("<a href=""/name/" & PersonId(m, 90 + i) & "/?ref_=tt_ov_dr"" itemprop='url'><span class=""itemprop"" itemprop=""name"">" & Enc(directors(i)) & "</span></a>" & If(i < directors.Length - 1, ", ", "") & vbLf)
        Next
        html.Append("</div>" & vbLf & "</td>" & vbLf & "</tr>" & vbLf & "</table>" & vbLf)

        html.Append("<div class=""see-more inline canwrap"" itemprop=""genre"">" & vbLf & "<h4 class=""inline"">Genres:</h4>" & vbLf)
        Dim genres As String() = m(FGenres).Split(","c)
        For i As Integer = 0 To genres.Length - 1
            html.Append("<a href=""/genre/" & genres(i) & "?ref_=tt_stry_gnr""" & vbLf & "> " & Enc(genres(i)) & "</a>" & If(i < genres.Length - 1, "&nbsp;<span>|</span>", "") & vbLf)
        Next
        html.Append("</div>" & vbLf & "<div class=""txt-block"">" & vbLf & "<h4 class=""inline"">Runtime:</h4>" & vbLf &
            "<time itemprop=""duration"" datetime=""PT" & m(FRuntime) & "M"">" & m(FRuntime) & " min</time>" & vbLf & "</div>" & vbLf)

        html.Append("<div class=""article"" id=""titleCast"">" & vbLf & "<h2>Cast</h2>" & vbLf & "<span>Cast overview, first billed only:</span>" & vbLf & "<table class=""cast_list"">" & vbLf)
        Dim cast As String() = m(FCast).Split(","c)
        For i As Integer = 0 To cast.Length - 1
            Dim person As String = PersonId(m, i + 1)
            ' The character cell is always left empty, unlike the real cast list, which names each
            ' actor's role.
            html.Append("<tr class=""" & If(i Mod 2 = 0, "odd", "even") & """>" & vbLf & "<td class=""primary_photo"">" & vbLf &
                "<a href=""/name/" & person & "/?ref_=tt_cl_i" & (i + 1) & """" & vbLf &
                "><img height=""44"" width=""32"" alt=""" & Enc(cast(i)) & """ title=""" & Enc(cast(i)) & """ src=""" & ImageHost & "nopicture_SY44.jpg"" /></a> </td>" & vbLf &
                "<td class=""itemprop"" itemprop=""actor"" itemscope itemtype=""http://schema.org/Person"">" & vbLf &
                "<a href=""/name/" & person & "/?ref_=tt_cl_t" & (i + 1) & """ itemprop='url'> <span class=""itemprop"" itemprop=""name"">" & Enc(cast(i)) & "</span>" & vbLf & "</a> </td>" & vbLf &
                "<td class=""character"">" & vbLf & "<div>" & vbLf & "</div>" & vbLf & "</td>" & vbLf & "</tr>" & vbLf)
        Next
        html.Append("</table>" & vbLf & "</div>" & vbLf & "</body>" & vbLf & "</html>" & vbLf)
        Return html.ToString()
    End Function

    Function PersonId(ByVal m As String(), ByVal n As Integer) As String
        ' Person ids are made from the movie id and a position, not from the person. For tt9000001
        ' the result is 9000000 + 1 × 100 + n, so the first cast member is nm9000101 and the first
        ' director (n = 90) is nm9000190. The same name in two movies therefore gets two different
        ' ids.
        Return "nm" & (9000000 + (CInt(m(FId).Substring(2)) Mod 100000) * 100 + n)
    End Function

    ''' <summary>Image numbers of a movie: 0 is the poster (if it has one), 1 to 5 are stills.</summary>
    Function ImageNumbers(ByVal m As String()) As List(Of Integer)
        Dim numbers As New List(Of Integer)
        ' Every movie has the same gallery: stills 1 to 5, plus poster 0 unless the poster field
        ' is none. That makes six images, or five without a poster.
        For n As Integer = If(m(FPoster).ToLower() = "none", 1, 0) To 5
            numbers.Add(n)
        Next
        Return numbers
    End Function

    Function MediaIndexPage(ByVal m As String(), ByVal page As Integer) As String
        Dim numbers As List(Of Integer) = ImageNumbers(m)
        Dim pages As Integer = (numbers.Count + ThumbsPerPage - 1) \ ThumbsPerPage
        Dim html As New StringBuilder
        html.Append("<!DOCTYPE html>" & vbLf & "<html>" & vbLf & "<head>" & vbLf & "<title>" & Enc(m(FTitle)) & " (" & m(FYear) & ") - Photo Gallery - IMDb</title>" & vbLf & "</head>" & vbLf & "<body>" & vbLf &
            "<div id=""main"">" & vbLf & "<div id=""right"">" & vbLf)
        For p As Integer = 1 To pages
            html.Append("<a href=""?page=" & p & """>" & p & "</a>" & vbLf)
        Next
        html.Append("</div>" & vbLf & "<h1>Photo Gallery</h1>" & vbLf & "<div class=""thumb_list"" style=""font-size: 0px;"">" & vbLf)
        For i As Integer = (page - 1) * ThumbsPerPage To Math.Min(page * ThumbsPerPage, numbers.Count) - 1
            Dim n As Integer = numbers(i)
            html.Append("<a href=""/media/rm" & n & "/" & m(FId) & "?ref_=tt_md_" & (i + 1) & """ title=""" & Enc(m(FTitle)) & """ itemprop='thumbnailUrl'><img alt=""" & Enc(m(FTitle)) &
                """ height=""100"" width=""100"" src=""" & ImageHost & m(FId) & "_" & n & "_SY100.jpg"" /></a>" & vbLf)
        Next
        html.Append("</div>" & vbLf & "</div>" & vbLf & "</body>" & vbLf & "</html>" & vbLf)
        Return html.ToString()
    End Function

    ''' <summary>
    ''' The media page of one image. The parser reads src from 150 characters past the
    ''' "primary" div up to a quote followed by two spaces and onmousedown.
    ''' </summary>
    Function MediaPage(ByVal m As String(), ByVal n As Integer) As String
        If Not ImageNumbers(m).Contains(n) Then Return Nothing
        Dim imageTag As String = "<div class=""primary"">" & vbLf & "<img id=""primary-img"" title=""" & Enc(m(FTitle)) & " (" & m(FYear) & ")"" alt=""" & Enc(m(FTitle)) & """"
        Return "<!DOCTYPE html>" & vbLf & "<html>" & vbLf & "<head>" & vbLf & "<title>" & Enc(m(FTitle)) & " (" & m(FYear) & ") - IMDb</title>" & vbLf & "</head>" & vbLf & "<body>" & vbLf &
            imageTag.PadRight(150) & " src=""" & ImageHost & m(FId) & "_" & n & ".jpg""  onmousedown=""return false;"" />" & vbLf & "</div>" & vbLf & "</body>" & vbLf & "</html>" & vbLf
    End Function

    ''' <summary>
    ''' Draws a JPEG for "tt9000001_0.jpg" (full size) or "tt9000001_0_SY100.jpg" (that height):
    ''' the movie title and "Poster" or "Still n" on the poster colour. Other names get a grey image.
    ''' </summary>
    Function DrawImage(ByVal fileName As String) As Byte()
        Dim nameParts As String() = fileName.Substring(0, fileName.Length - 4).Split("_"c)
        Dim m As String() = FindMovie(nameParts(0))
        Dim height As Integer = 450
        ' Size comes only from the SY suffix, and the width is always two thirds of the height.
        ' SY317 gives 317 by 211, and a name with no suffix gives 450 by 300.
        If nameParts(nameParts.Length - 1).StartsWith("SY") Then height = CInt(nameParts(nameParts.Length - 1).Substring(2))
        Dim width As Integer = height * 2 \ 3
        Dim caption As String = ""
        Dim colour As Color = Color.Gray
        If m IsNot Nothing AndAlso nameParts.Length > 1 Then
            If m(FPoster).ToLower() <> "none" Then colour = Color.FromName(m(FPoster))
            caption = m(FTitle) & vbLf & If(nameParts(1) = "0", "Poster", "Still " & nameParts(1))
        End If
        Using bmp As New Bitmap(width, height), g As Graphics = Graphics.FromImage(bmp), font As New Font(FontFamily.GenericSansSerif, Math.Max(6, height \ 15)), ms As New MemoryStream
            g.Clear(colour)
            g.DrawString(caption, font, Brushes.White, New RectangleF(4, 4, width - 8, height - 8))
            bmp.Save(ms, Imaging.ImageFormat.Jpeg)
            Return ms.ToArray()
        End Using
    End Function

End Module
