''' <summary>
''' Scrapes IMDb web pages into plain strings for the movie library. Pages are downloaded through
''' one shared WebClient, and fields are cut out of the HTML by searching for fixed markup and
''' character offsets, with entities decoded by ReplaceCharacters. SearchForMovies turns a keyword
''' into rows of title id and display name, and GetMovieInformation turns a title page, fetched by
''' id or given as HTML, into a ten-field list. GetMovieCover saves a poster image under DataPath,
''' and GetThumbnails gathers image URLs across the media index pages. Every page is fetched through
''' LoadBrowserAndWait, which applies the proxy settings first and yields an empty string on
''' failure; each public parser turns that empty input into an empty result.
''' </summary>
Module IMDB

    ''' <summary>
    ''' Shared by every page fetch here and by GetMovieCover's file download, so the proxy and
    ''' headers set on it persist from one call to the next.
    ''' </summary>
    Public webClient As New System.Net.WebClient

    ''' <summary>
    ''' Copied from Database.DataPath when the module is initialised; cover files are written below
    ''' this folder.
    ''' </summary>
    Private DataPath As String = Database.DataPath

    ''' <summary>
    ''' Runs before each page download. With no proxy URL set, the client's proxy is not touched.
    ''' Credentials are attached only when a user name is given, paired with the stored password.
    ''' </summary>
    Public Sub SetProxy()

        If Main.ProxyURL <> "" Then

            webClient.Proxy = New System.Net.WebProxy(Main.ProxyURL)

            If Main.ProxyUser <> "" Then

                webClient.Proxy.Credentials = New System.Net.NetworkCredential(Main.ProxyUser, Main.ProxyPW)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Downloads URL as a string, trying up to three times, and returns the page text or an empty
    ''' string if every try failed. Callers test for that empty string rather than catching an
    ''' exception.
    ''' </summary>
    Public Function LoadBrowserAndWait(ByVal URL As String)

        SetProxy()

        Dim HTMLSource As String = ""
        Dim iv As Integer
        ' A try counts as failed whenever the result is empty, whether the download threw (the
        ' exception is swallowed) or the server sent an empty body.
        For iv = 1 To 3
            Try
                ' Set on each try to request English pages; the parsers below match English
                ' headings such as "Genres:", "Runtime:" and "Director:".
                webClient.Headers("Accept-Language") = "en-US"
                HTMLSource = webClient.DownloadString(URL)
            Catch
            Finally
            End Try
            If HTMLSource = "" Then
                ' The message appears once, only after the third empty result.
                If iv = 3 Then
                    MessageBox.Show("Failed to connect to the internet. Please check your connection. If you need to use a proxy server to connect to the internet, you can specify this under Settings - Proxy.", "No internet connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                ' Setting the counter past the loop bound ends the For loop after the first
                ' non-empty result.
                iv = 4
            End If
        Next iv
        Return HTMLSource

    End Function

    ''' <summary>
    ''' Decodes a fixed set of HTML entities, mostly hexadecimal numeric ones for Latin-1 characters
    ''' plus a few named ones, and returns the changed text; anything not in the table passes
    ''' through unchanged.
    ''' </summary>
    Public Function ReplaceCharacters(ByVal OrgText As String) As String

        Dim sUnicode(107, 1) As String
        Dim index As Integer

        sUnicode = {{"</a>", ""},
   {"&#x22;", ""},
   {"&#x26;", "&"},
   {"&#x27;", "'"},
   {"&#39;", "'"},
   {"&#xA1;", "¡"},
   {"&#xA2;", "¢"},
   {"&#xA3;", "£"},
   {"&#xA4;", "¤"},
   {"&#xA5;", "¥"},
   {"&#xA6;", "¦"},
   {"&#xA7;", "§"},
   {"&#xA8;", "¨"},
   {"&#xA9;", "©"},
   {"&#xAA;", "ª"},
   {"&#xAB;", "«"},
   {"&#xAC;", "¬"},
   {"&#xAE;", "®"},
   {"&#xAF;", "¯"},
   {"&#xB0;", "°"},
   {"&#xB1;", "±"},
   {"&#xB2;", "²"},
   {"&#xB3;", "³"},
   {"&#xB4;", "´"},
   {"&#xB5;", "µ"},
   {"&#xB6;", "¶"},
   {"&#xB7;", "·"},
   {"&#xB8;", "¸"},
   {"&#xB9;", "¹"},
   {"&#xBA;", "º"},
   {"&#xBB;", "»"},
   {"&#xBC;", "¼"},
   {"&#xBD;", "½"},
   {"&#xBE;", "¾"},
   {"&#xBF;", "¿"},
   {"&#xC0;", "À"},
   {"&#xC1;", "Á"},
   {"&#xC2;", "Â"},
   {"&#xC3;", "Ã"},
   {"&#xC4;", "Ä"},
   {"&#xC5;", "Å"},
   {"&#xC6;", "Æ"},
   {"&#xC7;", "Ç"},
   {"&#xC8;", "È"},
   {"&#xC9;", "É"},
   {"&#xCA;", "Ê"},
   {"&#xCB;", "Ë"},
   {"&#xCC;", "Ì"},
   {"&#xCD;", "Í"},
   {"&#xCE;", "Î"},
   {"&#xCF;", "Ï"},
   {"&#xD0;", "Ð"},
   {"&#xD1;", "Ñ"},
   {"&#xD2;", "Ò"},
   {"&#xD3;", "Ó"},
   {"&#xD4;", "Ô"},
   {"&Ocirc;", "Ô"},
   {"&#xD5;", "Õ"},
   {"&#xD6;", "Ö"},
   {"&#xD7;", "×"},
   {"&#xD8;", "Ø"},
   {"&#xD9;", "Ù"},
   {"&#xDA;", "Ú"},
   {"&#xDB;", "Û"},
   {"&#xDC;", "Ü"},
   {"&#xDD;", "Ý"},
   {"&#xDE;", "Þ"},
   {"&#xDF;", "ß"},
   {"&#xE0;", "à"},
   {"&agrave;", "à"},
   {"&#xE1;", "á"},
   {"&aacute;", "á"},
   {"&#xE2;", "â"},
   {"&#xE3;", "ã"},
   {"&#xE4;", "ä"},
   {"&#xE5;", "å"},
   {"&#xE6;", "æ"},
   {"&#xE7;", "ç"},
   {"&ccedil;", "ç"},
   {"&#xE8;", "è"},
   {"&#xE9;", "é"},
   {"&eacute;", "é"},
   {"&#xEA;", "ê"},
   {"&#xEB;", "ë"},
   {"&#xEC;", "ì"},
   {"&#xED;", "í"},
   {"&#xEE;", "î"},
   {"&#xEF;", "ï"},
   {"&#xF0;", "ð"},
   {"&#xF1;", "ñ"},
   {"&ntilde;", "ñ"},
   {"&#xF2;", "ò"},
   {"&#xF3;", "ó"},
   {"&oacute;", "ó"},
   {"&#xF4;", "ô"},
   {"&ocirc;", "ô"},
   {"&#xF5;", "õ"},
   {"&#xF6;", "ö"},
   {"&#xF7;", "÷"},
   {"&#xF8;", "ø"},
   {"&#xF9;", "ù"},
   {"&#xFA;", "ú"},
   {"&uacute;", "ú"},
   {"&#xFB;", "û"},
   {"&ucirc;", "û"},
   {"&#xFC;", "ü"},
   {"&#xFD;", "ý"},
   {"&#xFE;", "þ"},
   {"&oslash;", "ø"},
   {"&#xFF;", "ÿ"}}

        ' Entries are plain substring replacements applied in table order, each working on the
        ' text left by the ones before. "</a>" is stripped, and "&#x22;" is dropped rather than
        ' turned into a quote.
        For index = 0 To 109

            ' String.Replace matches case-sensitively, so a lower-case "&#xe9;" is not decoded,
            ' and "&Ocirc;" and "&ocirc;" each need their own row.
            OrgText = OrgText.Replace(sUnicode(index, 0), sUnicode(index, 1))

        Next index

        Return OrgText

    End Function

    ''' <summary>
    ''' Strips trailing space characters one at a time. A tab or newline at the end stops the loop,
    ''' and an empty string comes back empty.
    ''' </summary>
    Public Function RemoveSpacesAtEnd(ByVal OrgText As String) As String

        Dim Finished As Boolean = False
        While Finished = False
            If OrgText.EndsWith(" ") Then
                OrgText = OrgText.Remove(OrgText.Length - 1, 1)
            Else
                Finished = True
            End If
        End While
        Return OrgText

    End Function

    ''' <summary>
    ''' Runs an IMDb find query and returns a two-column array: column 0 holds a title id such as
    ''' "tt0468569", and column 1 holds the display name, with the year in parentheses when one was
    ''' found. There are three shapes. A results page gives one row per distinct title. Any other
    ''' page gives a single row of "ResultPage" and the whole HTML. A failed download gives a single
    ''' empty cell.
    ''' </summary>
    Public Function SearchForMovies(ByVal Keyword As String) As String(,)

        Dim ResultsList As New List(Of String)
        Dim iv As Integer
        Dim FullList As New List(Of String)

        Dim HTMLSource As String

        ' These four arrays are resized once the hit count is known. IMDBURLs and MovieNames are
        ' filled from index 1, the two Arr arrays from index 0.
        Dim IMDBURLs(1) As String
        Dim MovieNames(1) As String
        Dim Quantity As Integer
        Dim IMDBURLArr(1) As String
        Dim MovieNameArr(1) As String
        Dim Combined(,) As String

        Dim KeyWordChanged As String = Keyword

        KeyWordChanged = KeyWordChanged.Replace("%", "%25")
        KeyWordChanged = KeyWordChanged.Replace("+", "%2B")
        KeyWordChanged = KeyWordChanged.Replace("#", "%23")
        ' Spaces become "+" only after literal plus signs were escaped, so "C++ Primer" becomes
        ' "C%2B%2B+Primer" and the real plus signs are not read as spaces.
        KeyWordChanged = KeyWordChanged.Replace(" ", "+")
        KeyWordChanged = KeyWordChanged.Replace("&", "%26")
        KeyWordChanged = KeyWordChanged.Replace("!", "%21")
        KeyWordChanged = KeyWordChanged.Replace("?", "%3F")
        KeyWordChanged = KeyWordChanged.Replace("(", "%28")
        KeyWordChanged = KeyWordChanged.Replace(")", "%29")
        KeyWordChanged = KeyWordChanged.Replace("@", "%40")
        KeyWordChanged = KeyWordChanged.Replace("$", "%24")
        ' Only the characters above are escaped, "%" first so that the escapes added after it
        ' stay as they are. Others go into the query as typed.
        HTMLSource = LoadBrowserAndWait("http://www.imdb.com/find?s=all&q=" & KeyWordChanged)

        ' This title marks a results page; any other non-empty response is handed back whole in
        ' the Else branch below.
        If HTMLSource.Contains("<title>Find - IMDb</title>") Then

            Dim MainTableSource As String
            Dim MovieLine As String
            Dim MovieName As String
            Dim IMDBURL As String
            Dim x As Integer
            Dim Year As String
            Dim Cleaner As String

            If HTMLSource.Contains("<table class=""findList"">") Then

                'Cut Movietable from html and add to List (ResultsList) for further processing:

                MainTableSource = HTMLSource.Remove(0, HTMLSource.IndexOf("<table class=""findList"">"))
                ' Drops everything after the first findList table's closing tag.
                MainTableSource = MainTableSource.Remove(MainTableSource.IndexOf("</table>"))
                ' Each title link is replaced by a marker, so splitting on "{" starts one chunk
                ' per link. Each such chunk begins with "#!}" and then the seven id digits. A
                ' literal "{" already in the table also splits, but those chunks lack the marker
                ' and are filtered out next.
                MainTableSource = MainTableSource.Replace("<a href=""/title/tt", "{#!}")
                ResultsList.AddRange(MainTableSource.Split("{"))

            End If

            For Each MovieLine In ResultsList
                ' Keeps only chunks that begin at a title link, dropping those that end in "<br>"
                ' and those that contain an image tag.
                If MovieLine.StartsWith("#!}") And MovieLine.EndsWith("<br>") = False And MovieLine.Contains("<img src=") = False Then
                    FullList.Add(MovieLine)
                End If
            Next
            ' ReDim to Count gives indices 0 to Count, one more slot than there are chunks; slot 0
            ' of IMDBURLs and MovieNames stays unused.
            ReDim MovieNames(FullList.Count)
            ReDim IMDBURLs(FullList.Count)
            ReDim MovieNameArr(FullList.Count)
            ReDim IMDBURLArr(FullList.Count)

            Cleaner = ""
            Year = ""

            For Each MovieLine In FullList

                ' x starts at 0 from its declaration, so it is the 1-based slot for this chunk.
                ' The id is rebuilt from the 7 characters after the marker: "#!}0468569/" gives
                ' "tt0468569".
                x = x + 1
                'Handle <a href="/title/tt0468569/" >The Darkest Knight</a> (2002)<br>'
                IMDBURLs(x) = "tt" & MovieLine.Substring(3, 7)

                ' A chunk of 50 characters or fewer keeps its id but gets no name, which leaves
                ' Nothing in MovieNames for that slot.
                If MovieLine.Length > 50 Then

                    ' For a result showing an original title, the name is the text after the last
                    ' "aka " up to the last double quote before the marker. The offset of five
                    ' skips "aka " and the opening quote. If that cut throws, the link text is
                    ' used instead.
                    If MovieLine.Contains("<em>(original title)</em>") Then
                        Try
                            MovieNames(x) = MovieLine.Substring(0, MovieLine.IndexOf("<em>(original title)</em>"))
                            MovieNames(x) = MovieNames(x).Substring(MovieNames(x).LastIndexOf("aka ") + 5, MovieNames(x).LastIndexOf("""") - MovieNames(x).LastIndexOf("aka ") - 5)
                        Catch ex As Exception
                            MovieNames(x) = MovieLine.Substring(MovieLine.IndexOf(">") + 1, MovieLine.IndexOf("</a>") - MovieLine.IndexOf(">") - 1)
                        End Try
                    Else
                        If MovieLine.Contains("</a>") Then
                            ' The link text runs from the first ">", which closes the anchor tag,
                            ' to "</a>". With no "</a>", the rest of the chunk is taken.
                            MovieNames(x) = MovieLine.Substring(MovieLine.IndexOf(">") + 1, MovieLine.IndexOf("</a>") - MovieLine.IndexOf(">") - 1)
                        Else
                            MovieNames(x) = MovieLine.Substring(MovieLine.IndexOf(">") + 1)
                        End If
                    End If

                    'Replace html characters in MovieName:

                    MovieNames(x) = ReplaceCharacters(MovieNames(x))

                    'Handle Movie Year:

                    If MovieLine.Contains(")") Then
                        ' The year text starts six characters after "</a>", skipping "</a> (", and
                        ' ends at the last ")" in the chunk; only its digits are kept. For "</a>
                        ' (2002) (TV)<br>" the slice is "2002) (TV", so Cleaner is "2002". For
                        ' "</a> (I) (2002)" the slice is "I) (2002", which also gives "2002".
                        Year = MovieLine.Substring(MovieLine.IndexOf("</a>") + 6, MovieLine.LastIndexOf(")") - MovieLine.IndexOf("</a>") - 6)
                        Cleaner = ""
                        For iv = 0 To Year.Length - 1
                            If IsNumeric(Year.Substring(iv, 1)) Then
                                Cleaner = Cleaner & Year.Substring(iv, 1)
                            End If
                        Next iv
                        ' Count here is the LINQ character count of the string. Nothing is
                        ' appended when the parentheses held no digits.
                        If Cleaner.Count > 0 Then
                            MovieNames(x) = MovieNames(x) & " (" & Cleaner & ")"
                        End If
                    End If

                End If

            Next
            ' A second pass compacts the 1-based arrays into the 0-based ones and skips any id
            ' already copied, so the first occurrence of a title keeps its name.
            x = 0
            For iv = 1 To FullList.Count

                ' Contains scans the whole array, including slots that are still Nothing; those
                ' never equal a real id.
                If IMDBURLArr.Contains(IMDBURLs(iv)) = False Then
                    IMDBURLArr(x) = IMDBURLs(iv)
                    MovieNameArr(x) = MovieNames(iv)
                    x = x + 1
                End If

            Next iv

            ' x is the number of distinct titles, so Quantity is the last row index. With no hits
            ' it is -1, and the copy loop below runs zero times.
            Quantity = x - 1

        Else

            If HTMLSource = "" Then

                Quantity = 0

            Else

                Quantity = 0
                ' A single pseudo-row: the marker in column 0 and the whole page in column 1. This
                ' is the form GetMovieInformation accepts as HTML when Type is 1.
                IMDBURLArr(0) = "ResultPage"
                MovieNameArr(0) = HTMLSource

            End If

        End If

        ReDim Combined(Quantity, 1)

        For iv = 0 To Quantity

            Combined(iv, 0) = IMDBURLArr(iv)
            Combined(iv, 1) = MovieNameArr(iv)

        Next

        If HTMLSource = "" Then

            ' An empty download yields a 1-by-1 array whose one cell is Nothing, unlike the result
            ' for a results page with no hits.
            ReDim Combined(0, 0)

        End If

        Return Combined

    End Function

    ''' <summary>
    ''' Extracts ten fields from a title page. With Type 0 the page is downloaded for the given id.
    ''' With Type 1, IMDBid is taken as the page's HTML, and the id is recovered from its canonical
    ''' link. Any other Type, or a failed download, leaves the HTML empty, and then all ten entries
    ''' are empty strings.
    ''' </summary>
    Public Function GetMovieInformation(ByVal Type As Integer, ByVal IMDBid As String) As List(Of String)

        Dim HTMLSource As String = ""

        If Type = 0 Then
            HTMLSource = LoadBrowserAndWait("http://www.imdb.com/title/" & IMDBid)
        End If

        If Type = 1 Then
            HTMLSource = IMDBid
            If HTMLSource <> "" Then
                ' 54 is the length of the canonical-link prefix up to and including "/title/", so
                ' the next 9 characters are the id, for example "tt0468569".
                IMDBid = HTMLSource.Substring(HTMLSource.IndexOf("<link rel=""canonical"" href=""http://www.imdb.com/title/") + 54, 9)
            End If
        End If

        '0: Movie Name
        '1: Year
        '2: Genres
        '3: Review
        '4: Rating
        '5: Cast
        '6: Directors
        '7: IMDBid
        '8: MovieCover
        '9: Runtime

        Dim ResultList As New List(Of String)
        Dim MovieName As String = ""
        Dim Review As String
        Dim Genres As String = ""
        Dim Directors As String
        Dim Quantity As Integer
        Dim TempStr As String
        Dim Start As Integer
        Dim Movie_Cover As String
        Dim Runtime As String = ""
        Dim Rating As String
        Dim Cast As String
        Dim Year As String = ""
        Dim MovieID As String

        Rating = ""
        Review = ""
        Genres = ""
        Directors = ""
        Runtime = ""
        Rating = ""
        Cast = ""
        MovieID = ""
        Movie_Cover = ""

        If HTMLSource <> "" Then

            Dim TempStr2 As String

            'Get Movie Name:

            Try

                ' 19 is the length of the h1 opening tag, so TempStr becomes the heading's inner
                ' HTML up to the first "</h1>" after it.
                TempStr = HTMLSource.Substring(HTMLSource.IndexOf("<h1 class=""header"">") + 19, HTMLSource.IndexOf("</h1>", HTMLSource.IndexOf("<h1 class=""header"">")) - HTMLSource.IndexOf("<h1 class=""header"">") - 19)

                'Get Movie Name:

                TempStr = TempStr.Replace(ControlChars.Lf, "")

                If TempStr.Contains("<i>(original title)</i>") Then

                    ' When an original title is shown, the name runs from two characters past the
                    ' last quote-and-bracket in the heading up to the marker.
                    MovieName = TempStr.Substring(TempStr.LastIndexOf(""">") + 2, TempStr.IndexOf("<i>(original title)</i>") - TempStr.LastIndexOf(""">") - 2)

                Else

                    ' Otherwise the name is the span text after the 16-character itemprop="name">
                    ' attribute.
                    MovieName = TempStr.Substring(TempStr.IndexOf("itemprop=""name"">") + 16, TempStr.IndexOf("</span>") - TempStr.IndexOf("itemprop=""name"">") - 16)

                End If

                ' RTrim drops spaces left between the name and the closing tag.
                MovieName = RTrim(MovieName)

                'Get Year

                If TempStr.Contains("</a>") Then
                    ' The year is the four characters right before the first "</a>": "2008</a>"
                    ' gives "2008". With no link, it is the four characters before ")</".
                    Year = TempStr.Substring(TempStr.IndexOf("</a>") - 4, 4)
                Else
                    Year = TempStr.Substring(TempStr.IndexOf(")</") - 4, 4)
                End If

            Catch
                ' Any failed cut clears both name and year, since both come from the same heading.
                MovieName = ""
                Year = ""
            Finally
            End Try


            'Genres:

            Dim GenresSource As String

            Try

                If HTMLSource.Contains("<h4 class=""inline"">Genres:</h4>") Then

                    ' The Genres heading is 31 characters long; the slice starts one character
                    ' past it and ends at the next "</div>".
                    GenresSource = HTMLSource.Substring(HTMLSource.IndexOf("<h4 class=""inline"">Genres:</h4>") + 32, HTMLSource.IndexOf("</div>", HTMLSource.IndexOf("<h4 class=""inline"">Genres:</h4>")) - HTMLSource.IndexOf("<h4 class=""inline"">Genres:</h4>") - 32)

                    Dim StrToHowMany As String = GenresSource
                    Dim SearchString As String = "</a>"
                    Dim RegexObj As New System.Text.RegularExpressions.Regex(SearchString)
                    Dim NumberOfOccurences As Integer
                    ' The pattern has no regex metacharacters, so this counts literal "</a>"
                    ' occurrences, one per loop pass below.
                    NumberOfOccurences = RegexObj.Matches(StrToHowMany).Count

                    Dim GenresArr As New List(Of String)

                    For Iv = 1 To NumberOfOccurences
                        ' Each pass discards all but the 20 characters before the next "</a>". It
                        ' then takes the text from two characters past the first ">" in that
                        ' window up to "</a>", and discards through that "</a>".
                        GenresSource = GenresSource.Remove(0, GenresSource.IndexOf("</a>") - 20)
                        GenresArr.Add(GenresSource.Substring(GenresSource.IndexOf(">") + 2, GenresSource.IndexOf("</a>") - GenresSource.IndexOf(">") - 2))
                        GenresSource = GenresSource.Remove(0, GenresSource.IndexOf("</a>") + 4)
                    Next Iv

                    For Each ListItem In GenresArr

                        ' Entries holding "See more" or still holding "href" are left out of the
                        ' joined list.
                        If ListItem.Contains("See more") = False And ListItem.Contains("href") = False Then
                            Genres = Genres + ", " + ListItem
                        End If

                    Next

                    ' Drops the leading ", " of the first item. If no item was kept, Genres is
                    ' empty, Remove throws, and the Catch leaves Genres empty.
                    Genres = Genres.Remove(0, 2)

                End If

            Catch
                Genres = ""
            Finally
            End Try

            'Get Review:

            Try

                If HTMLSource.Contains("<p itemprop=""description"">") Then
                    ' 26 is the length of the description paragraph's opening tag. The review is
                    ' the paragraph's inner text up to the next "</p>", including any nested
                    ' markup.
                    TempStr = HTMLSource.Substring(HTMLSource.IndexOf("<p itemprop=""description"">") + 26, HTMLSource.IndexOf("</p>", HTMLSource.IndexOf("<p itemprop=""description"">")) - HTMLSource.IndexOf("<p itemprop=""description"">") - 26)
                    Review = RTrim(TempStr)
                End If

            Catch
                Review = ""
            Finally
            End Try

            'Get Rating:

            Try

                If HTMLSource.Contains("<div class=""titlePageSprite star-box-giga-star"">") Then

                    ' The tag is 48 characters long. The slice starts one character past it and
                    ' stops one short of "</div>", so one character is trimmed on each side.
                    Rating = HTMLSource.Substring(HTMLSource.IndexOf("<div class=""titlePageSprite star-box-giga-star"">") + 49, HTMLSource.IndexOf("</div>", HTMLSource.IndexOf("<div class=""titlePageSprite star-box-giga-star"">")) - HTMLSource.IndexOf("<div class=""titlePageSprite star-box-giga-star"">") - 50)

                End If

            Catch
                Rating = ""
            Finally
            End Try
            ' The decimal point becomes a comma before the IsNumeric check. Whether "8,5" survives
            ' depends on how IsNumeric reads a comma under the current culture; any rejected value
            ' becomes empty.
            Rating = Rating.Replace(".", ",")
            If IsNumeric(Rating) = False Then
                Rating = ""
            End If

            'Get Runtime:

            Try

                If HTMLSource.Contains("<h4 class=""inline"">Runtime:</h4>") Then

                    ' The heading is 32 characters long. The slice starts three characters past it
                    ' and ends one before the next "min", and the Remove drops any markup up to
                    ' the last ">". If no "min" follows, the negative length throws and Runtime
                    ' ends up empty.
                    Runtime = HTMLSource.Substring(HTMLSource.IndexOf("<h4 class=""inline"">Runtime:</h4>") + 35, HTMLSource.IndexOf("min", HTMLSource.IndexOf("<h4 class=""inline"">Runtime:</h4>")) - HTMLSource.IndexOf("<h4 class=""inline"">Runtime:</h4>") - 36)
                    Runtime = Runtime.Remove(0, Runtime.LastIndexOf(">") + 1)

                    TempStr2 = Runtime
                    Runtime = ""

                    ' Keeps only the digits, so " 142 " gives "142".
                    For Start = 1 To TempStr2.Length
                        If IsNumeric(TempStr2.Substring(Start - 1, 1)) Then
                            Runtime = Runtime & TempStr2.Substring(Start - 1, 1)
                        End If
                    Next

                End If

            Catch
                Runtime = ""
            Finally
            End Try

            'Get Cast:

            Try
                Dim Cast_Source As String
                Cast_Source = ""

                If HTMLSource.Contains("<h2>Cast</h2>") Then

                    ' Skips 50 characters past the Cast heading and stops at the next "</table>".
                    ' The loop below makes one pass per "href="/name/" in that text.
                    Cast_Source = HTMLSource.Substring(HTMLSource.IndexOf("<h2>Cast</h2>") + 50, HTMLSource.IndexOf("</table>", HTMLSource.IndexOf("<h2>Cast</h2>")) - HTMLSource.IndexOf("<h2>Cast</h2>") - 50)

                    Dim StrToHowMany As String = Cast_Source
                    Dim SearchString As String = "href=""/name/"
                    Dim RegexObj As New System.Text.RegularExpressions.Regex(SearchString)
                    Dim NumberOfOccurences As Integer
                    NumberOfOccurences = RegexObj.Matches(StrToHowMany).Count

                    Dim CastArr As New List(Of String)
                    Dim Name As String = ""
                    For Iv = 1 To NumberOfOccurences
                        ' Once 100 or fewer characters remain, later passes take nothing. Each
                        ' name is the title attribute inside the text from 28 characters past the
                        ' link to just before its "</a>". The source is then cut past the next
                        ' "</div>".
                        If Cast_Source.Length > 100 Then
                            Name = Cast_Source.Substring(Cast_Source.IndexOf("href=""/name/") + 28, Cast_Source.IndexOf("</a>", Cast_Source.IndexOf("href=""/name/")) - Cast_Source.IndexOf("href=""/name/") - 29)
                            CastArr.Add(Trim(Name.Substring(Name.IndexOf("title=""") + 7, Name.IndexOf("""", Name.IndexOf("title=""") + 7) - Name.IndexOf("title=""") - 7)))
                            Cast_Source = Cast_Source.Remove(0, Cast_Source.IndexOf("</div>") + 6)
                        End If
                    Next Iv

                    For Each ActorName In CastArr
                        ' Entries holding "alt=" are skipped; everything else that was cut is
                        ' kept.
                        If ActorName.Contains("alt=") = False Then
                            Cast = Cast + ", " + ActorName
                        End If
                    Next

                    If Cast = "" Then
                        ' Exit Try skips the Remove below, which would throw on an empty string,
                        ' so Cast stays empty.
                        Exit Try
                    End If

                    Cast = Cast.Remove(0, 2)

                End If

            Catch
                Cast = ""
            Finally
            End Try

            'Get Director:

            Try
                Dim Director_Source As String
                Director_Source = ""

                If HTMLSource.Contains("<h4 class=""inline"">Director:</h4>") Then

                    ' For one director, the window is a fixed 100 characters starting 53 past the
                    ' first name link after "Director:". The name is the span text after
                    ' itemprop="name" and its ">". If fewer than 100 characters remain, Substring
                    ' throws and Directors becomes empty.
                    Director_Source = HTMLSource.Substring(HTMLSource.IndexOf("href=""/name/", HTMLSource.IndexOf("Director:")) + 53, 100)

                    Directors = Director_Source.Substring(Director_Source.IndexOf("itemprop=""name""") + 16, Director_Source.IndexOf("</span>") - Director_Source.IndexOf("itemprop=""name""") - 16)

                ElseIf HTMLSource.Contains("<h4 class=""inline"">Directors:</h4>") Then

                    ' For several directors, the window runs from 53 characters past the first
                    ' name link to two characters past the next "</div>". The loop makes one pass
                    ' per "</a>" in that window.
                    Director_Source = HTMLSource.Substring(HTMLSource.IndexOf("href=""/name/", HTMLSource.IndexOf("Directors:")) + 53, HTMLSource.IndexOf("</div>", HTMLSource.IndexOf("Directors:")) - HTMLSource.IndexOf("href=""/name/", HTMLSource.IndexOf("Directors:")) - 51)

                    Dim StrToHowMany As String = Director_Source
                    Dim SearchString As String = "</a>"
                    Dim RegexObj As New System.Text.RegularExpressions.Regex(SearchString)
                    Dim NumberOfOccurences As Integer
                    NumberOfOccurences = RegexObj.Matches(StrToHowMany).Count

                    Dim DirectorsArr As New List(Of String)
                    For Iv = 1 To NumberOfOccurences
                        DirectorsArr.Add(Director_Source.Substring(Director_Source.IndexOf("itemprop=""name"">") + 16, Director_Source.IndexOf("</span>") - Director_Source.IndexOf("itemprop=""name"">") - 16))
                        If Iv < NumberOfOccurences Then
                            ' Between names, the source is cut past the next "itemprop='url'>" (15
                            ' characters, single quotes), so the next pass reaches the following
                            ' span. The last pass skips this cut.
                            Director_Source = Director_Source.Remove(0, Director_Source.IndexOf("itemprop='url'>") + 15)
                        End If
                    Next Iv

                    For Each ListItem In DirectorsArr
                        ' Entries containing "=" still hold markup and are dropped.
                        If ListItem.Contains("=") = False Then
                            Directors = Directors + ", " + ListItem
                        End If
                    Next

                    If Directors = "" Then
                        ' As with Cast, leaving the Try here keeps Directors empty without
                        ' reaching the Remove.
                        Exit Try
                    End If

                    Directors = Directors.Remove(0, 2)

                End If

            Catch
                Directors = ""
            Finally
            End Try

            'Set Movie ID:

            MovieID = IMDBid

            'Remove HTML Characters from all results:

            MovieName = ReplaceCharacters(MovieName)
            ' Year, rating, runtime, id and cover are not passed through entity decoding.
            Genres = ReplaceCharacters(Genres)
            Review = ReplaceCharacters(Review)
            Cast = ReplaceCharacters(Cast)
            Directors = ReplaceCharacters(Directors)

            'Handle Movie Cover:

            Dim Cover As String = ""

            Try

                If HTMLSource.Contains("<div class=""image"">") Then

                    ' Takes 100 characters starting six past the first "href=" after the image
                    ' div, which skips href=" itself, and cuts at the next quote. The result is
                    ' the link target exactly as written in the page. If fewer than 100 characters
                    ' remain, Substring throws and the cover stays empty.
                    Cover = HTMLSource.Substring(HTMLSource.IndexOf("href=", HTMLSource.IndexOf("<div class=""image"">")) + 6, 100)
                    Movie_Cover = Cover.Substring(0, Cover.IndexOf(""""))

                End If

            Catch
                Movie_Cover = ""
            Finally
            End Try
        End If

        ' The list always has ten entries in the order of the list above, with empty strings where
        ' a field was not found.
        ResultList.Add(MovieName)
        ResultList.Add(Year)
        ResultList.Add(Genres)
        ResultList.Add(Review)
        ResultList.Add(Rating)
        ResultList.Add(Cast)
        ResultList.Add(Directors)
        ResultList.Add(MovieID)
        ResultList.Add(Movie_Cover)
        ResultList.Add(Runtime)

        Return ResultList

    End Function

    ''' <summary>
    ''' Loads the IMDb page at the given site-relative path, finds the poster URL on it, and
    ''' downloads the image to a fresh temp file under DataPath\Cover. It returns that path relative
    ''' to DataPath, such as "\Cover\temp2.jpg". It returns "NoCover" when the page lacks the poster
    ''' section, when the add-poster link is found, or when any step throws.
    ''' </summary>
    Public Function GetMovieCover(ByVal CoverPageURL As String) As String

        Dim OutputPath As String = ""
        Dim RelativeOutputPath As String = ""
        Dim Cover As String = ""
        Dim CoverURL As String = CoverPageURL

        Try

            Dim CoverPageSource As String = LoadBrowserAndWait("http://www.imdb.com" + CoverPageURL)

            If CoverPageSource.Contains("<div class=""primary"">") Then

                ' Skips 150 characters into the primary div and stops at its first "</div>". The
                ' URL is the src value up to the quote before the two spaces and onmousedown, cut
                ' further at any quote still inside.
                Cover = CoverPageSource.Substring(CoverPageSource.IndexOf("<div class=""primary"">") + 150, CoverPageSource.IndexOf("</div>", CoverPageSource.IndexOf("<div class=""primary"">")) - CoverPageSource.IndexOf("<div class=""primary"">") - 150)

                CoverURL = Cover.Substring(Cover.IndexOf("src=""") + 5, Cover.IndexOf("""  onmousedown") - Cover.IndexOf("src=""") - 5)
                If CoverURL.Contains("""") Then
                    CoverURL = CoverURL.Remove(CoverURL.IndexOf(""""))
                End If

            Else

                ' Using the add-poster path makes the check below return "NoCover" for a page
                ' without the primary div, including an empty download.
                CoverURL = "/rg/action-box-title/title-addposter/publicity/"

            End If

            If CoverURL.Contains("/rg/action-box-title/title-addposter/publicity/") Then

                OutputPath = "NoCover"

            Else

                Dim FoundPath As Boolean = False
                Dim Count As Integer = 0

                ' Probes temp0.jpg, temp1.jpg and so on for the first free name; if temp0 and
                ' temp1 exist, the file becomes temp2.jpg. Count is still incremented after the
                ' match, but the loop ends there.
                While FoundPath = False
                    If My.Computer.FileSystem.FileExists(DataPath & "\Cover\temp" & Count & ".jpg") = False Then
                        FoundPath = True
                        RelativeOutputPath = "\Cover\temp" & Count & ".jpg"
                    End If
                    Count = Count + 1
                End While

                If My.Computer.FileSystem.FileExists(DataPath & RelativeOutputPath) Then
                    My.Computer.FileSystem.DeleteFile(DataPath & RelativeOutputPath)
                End If

                ' New Uri needs an absolute URL, so a relative src throws here and the result is
                ' "NoCover".
                webClient.DownloadFile(New Uri(CoverURL), DataPath & RelativeOutputPath)

                OutputPath = RelativeOutputPath

            End If

        Catch
            OutputPath = "NoCover"
        Finally
        End Try
        Return OutputPath

    End Function

    ''' <summary>
    ''' Collects image links from the title's media index across all its pages. It returns one
    ''' "thumbnailURL;fullURL" string per image in page order, or an empty list when nothing could
    ''' be parsed.
    ''' </summary>
    Public Function GetThumbnails(ByVal IMDBid As String) As List(Of String)

        Dim SearchResults As New List(Of String)

        'Variables:

        Dim HTMLSource As String = LoadBrowserAndWait("http://www.imdb.com/title/" & IMDBid & "/mediaindex")
        Dim Mediaindex As String = ""
        Dim ThumbURLs As New List(Of String)
        Dim FullURLs As New List(Of String)
        Dim Quantity As Integer = 1

        'Find Quantity of Pages:

        If HTMLSource.Contains("<div id=""right"">") Then

            ' The slice runs from the right-hand div to its first "</div>", the area the page
            ' links are read from.
            Dim Select_Source As String = HTMLSource.Substring(HTMLSource.IndexOf("<div id=""right"">"), HTMLSource.IndexOf("</div>", HTMLSource.IndexOf("<div id=""right"">")) - HTMLSource.IndexOf("<div id=""right"">"))
            Dim Count As Integer = 1
            Dim Finished As Boolean = False

            ' Looks for "page=2", "page=3" and so on until one is missing, and Quantity is the
            ' last page found. Links to pages 2 and 3 but not 4 give Quantity 3. With no page
            ' links, Count stops at 2 and Quantity is 1.
            While Finished = False
                Count = Count + 1
                If Select_Source.Contains("page=" & Count) = False Then
                    Finished = True
                    Quantity = Count - 1
                End If
            End While

        End If

        Dim x As Integer

        For x = 1 To Quantity

            'Load next source (if multiple Pages):

            If x > 1 Then
                ' Page 1 is the HTML already loaded above; later pages are fetched with the page
                ' query.
                HTMLSource = LoadBrowserAndWait("http://www.imdb.com/title/" & IMDBid & "/mediaindex?page=" & x)
            End If

            'Get Source for Images:

            Try

                If HTMLSource.Contains("<div class=""thumb_list""") Then
                    ' The slice runs from 46 characters past the start of the thumb_list tag to
                    ' its first "</div>". The loop below consumes this text tag by tag.
                    Mediaindex = HTMLSource.Substring(HTMLSource.IndexOf("<div class=""thumb_list""") + 46, HTMLSource.IndexOf("</div>", HTMLSource.IndexOf("<div class=""thumb_list""")) - HTMLSource.IndexOf("<div class=""thumb_list""") - 46)
                End If

            Catch
                Mediaindex = ""
            Finally
            End Try

            If Mediaindex <> "" Then

                Dim TagNumber As Integer

                Try
                    Dim ListOfTags As New List(Of String)
                    Dim StrToHowMany As String = Mediaindex
                    Dim SearchString As String = "<a"
                    Dim RegexObj As New System.Text.RegularExpressions.Regex(SearchString)
                    Dim NumberOfOccurences As Integer
                    NumberOfOccurences = RegexObj.Matches(StrToHowMany).Count

                    ' One pass per literal "<a" counted above. Each pass copies from the next "<a"
                    ' up to its "</a>" and then cuts through that "</a>". Passes take nothing once
                    ' 20 or fewer characters remain.
                    For TagNumber = 1 To NumberOfOccurences
                        If Mediaindex.Length > 20 Then
                            ListOfTags.Add(Mediaindex.Substring(Mediaindex.IndexOf("<a"), Mediaindex.IndexOf("</a>", Mediaindex.IndexOf("<a")) - Mediaindex.IndexOf("<a")))
                            Mediaindex = Mediaindex.Remove(0, Mediaindex.IndexOf("</a>", Mediaindex.IndexOf("<a")) + 4)
                        End If
                    Next TagNumber

                    Dim TempString As String

                    For Each ImageTag In ListOfTags
                        TempString = ImageTag
                        ' The thumbnail URL runs from src=" through the first ".jpg". The full URL
                        ' starts one character past href=" and ends at the next quote. Both are cut
                        ' out before either is kept, so the two lists stay paired.
                        Dim ThumbURL As String = TempString.Substring(TempString.IndexOf("src=""") + 5, TempString.IndexOf(".jpg") + 4 - TempString.IndexOf("src=""") - 5)
                        FullURLs.Add(TempString.Substring(TempString.IndexOf("href=""") + 7, TempString.IndexOf("""", TempString.IndexOf("href=""") + 7) - TempString.IndexOf("href=""") - 7))
                        ThumbURLs.Add(ThumbURL)
                    Next
                Catch
                Finally
                End Try

            End If

        Next x

        Dim ResultIndex As Integer
        ' The two lists are joined index by index with ";", so entry i pairs the i-th thumbnail
        ' with the i-th full URL.
        For ResultIndex = 0 To ThumbURLs.Count - 1
            SearchResults.Add(ThumbURLs(ResultIndex) + ";" + FullURLs(ResultIndex))
        Next ResultIndex

        Return SearchResults

    End Function

End Module
