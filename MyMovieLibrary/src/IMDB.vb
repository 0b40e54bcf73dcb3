' Searches IMDb by keyword and scrapes a title's web pages into plain strings: title, year,
' genres, plot, rating, runtime, cast, director, poster and gallery images. Every page is fetched
' as raw HTML through LoadBrowserAndWait. Fields are then cut out with IndexOf and Substring
' around fixed markup markers and fixed character offsets, so any change in the page layout
' silently yields empty fields. SearchForMovies either returns matching IDs or, when the site
' jumps straight to a title page, that page's HTML, which GetMovieInformation can parse directly
' with Type 1. GetMovieInformation also yields the poster page path that GetMovieCover takes as
' input.
Imports System
Imports System.Net
Imports System.Windows
Imports System.Text.RegularExpressions
Module IMDB
    ''' <summary>
    ''' One WebClient instance is shared by every page download in this module.
    ''' </summary>
    Public webClient As New WebClient()
    ' #########################################################################################################################################
    Public Function LoadBrowserAndWait(ByVal URL As String)
        Try
            Return webClient.DownloadString(URL)
        Catch
            ' Ten-second pause before the single retry.
            System.Threading.Thread.Sleep(10000)
            Dim MoviePage As String
            MoviePage = webClient.DownloadString(URL)
            Return MoviePage
        Finally
        End Try
    End Function
    ' ###########################################################################################################################################
    Public Function ReplaceCharacters(ByVal OrgText As String) As String
        ' The constant is the inclusive upper bound, so the table holds 106 rows, 0 to 105. Adding
        ' a row means raising it, or the new index throws IndexOutOfRangeException. Column 0 is
        ' the text searched for and column 1 its replacement.
        Const ReplaceCharArraySize = 105
        Dim ReplaceCharArray(ReplaceCharArraySize, 1) As String
        Dim ReplaceChars(ReplaceCharArraySize, 1) As String

        ReplaceChars(0, 0) = "</a>"
        ReplaceChars(0, 1) = ""
        ReplaceChars(1, 0) = "&#x22;"
        ReplaceChars(1, 1) = ""
        ReplaceChars(2, 0) = "&#x26;"
        ReplaceChars(2, 1) = "&"
        ReplaceChars(3, 0) = "&#x27;"
        ReplaceChars(3, 1) = "'"
        ReplaceChars(4, 0) = "&#39;"
        ReplaceChars(4, 1) = "'"
        ReplaceChars(5, 0) = "&#xA1;"
        ReplaceChars(5, 1) = "¡"
        ReplaceChars(6, 0) = "&#xA2;"
        ReplaceChars(6, 1) = "¢"
        ReplaceChars(7, 0) = "&#xA3;"
        ReplaceChars(7, 1) = "£"
        ReplaceChars(8, 0) = "&#xA4;"
        ReplaceChars(8, 1) = "¤"
        ReplaceChars(9, 0) = "&#xA5;"
        ReplaceChars(9, 1) = "¥"
        ReplaceChars(10, 0) = "&#xA6;"
        ReplaceChars(10, 1) = "¦"
        ReplaceChars(11, 0) = "&#xA7;"
        ReplaceChars(11, 1) = "§"
        ReplaceChars(12, 0) = "&#xA8;"
        ReplaceChars(12, 1) = "¨"
        ReplaceChars(13, 0) = "&#xA9;"
        ReplaceChars(13, 1) = "©"
        ReplaceChars(14, 0) = "&#xAA;"
        ReplaceChars(14, 1) = "ª"
        ReplaceChars(15, 0) = "&#xAB;"
        ReplaceChars(15, 1) = "«"
        ReplaceChars(16, 0) = "&#xAC;"
        ReplaceChars(16, 1) = "¬"
        ReplaceChars(17, 0) = "&#xAE;"
        ReplaceChars(17, 1) = "®"
        ReplaceChars(18, 0) = "&#xAF;"
        ReplaceChars(18, 1) = "¯"
        ReplaceChars(19, 0) = "&#xB0;"
        ReplaceChars(19, 1) = "°"
        ReplaceChars(20, 0) = "&#xB1;"
        ReplaceChars(20, 1) = "±"
        ReplaceChars(21, 0) = "&#xB2;"
        ReplaceChars(21, 1) = "²"
        ReplaceChars(22, 0) = "&#xB3;"
        ReplaceChars(22, 1) = "³"
        ReplaceChars(23, 0) = "&#xB4;"
        ReplaceChars(23, 1) = "´"
        ReplaceChars(24, 0) = "&#xB5;"
        ReplaceChars(24, 1) = "µ"
        ReplaceChars(25, 0) = "&#xB6;"
        ReplaceChars(25, 1) = "¶"
        ReplaceChars(26, 0) = "&#xB7;"
        ReplaceChars(26, 1) = "·"
        ReplaceChars(27, 0) = "&#xB8;"
        ReplaceChars(27, 1) = "¸"
        ReplaceChars(28, 0) = "&#xB9;"
        ReplaceChars(28, 1) = "¹"
        ReplaceChars(29, 0) = "&#xBA;"
        ReplaceChars(29, 1) = "º"
        ReplaceChars(30, 0) = "&#xBB;"
        ReplaceChars(30, 1) = "»"
        ReplaceChars(31, 0) = "&#xBC;"
        ReplaceChars(31, 1) = "¼"
        ReplaceChars(32, 0) = "&#xBD;"
        ReplaceChars(32, 1) = "½"
        ReplaceChars(33, 0) = "&#xBE;"
        ReplaceChars(33, 1) = "¾"
        ReplaceChars(34, 0) = "&#xBF;"
        ReplaceChars(34, 1) = "¿"
        ReplaceChars(35, 0) = "&#xC0;"
        ReplaceChars(35, 1) = "À"
        ReplaceChars(36, 0) = "&#xC1;"
        ReplaceChars(36, 1) = "Á"
        ReplaceChars(37, 0) = "&#xC2;"
        ReplaceChars(37, 1) = "Â"
        ReplaceChars(38, 0) = "&#xC3;"
        ReplaceChars(38, 1) = "Ã"
        ReplaceChars(39, 0) = "&#xC4;"
        ReplaceChars(39, 1) = "Ä"
        ReplaceChars(40, 0) = "&#xC5;"
        ReplaceChars(40, 1) = "Å"
        ReplaceChars(41, 0) = "&#xC6;"
        ReplaceChars(41, 1) = "Æ"
        ReplaceChars(42, 0) = "&#xC7;"
        ReplaceChars(42, 1) = "Ç"
        ReplaceChars(43, 0) = "&#xC8;"
        ReplaceChars(43, 1) = "È"
        ReplaceChars(44, 0) = "&#xC9;"
        ReplaceChars(44, 1) = "É"
        ReplaceChars(45, 0) = "&#xCA;"
        ReplaceChars(45, 1) = "Ê"
        ReplaceChars(46, 0) = "&#xCB;"
        ReplaceChars(46, 1) = "Ë"
        ReplaceChars(47, 0) = "&#xCC;"
        ReplaceChars(47, 1) = "Ì"
        ReplaceChars(48, 0) = "&#xCD;"
        ReplaceChars(48, 1) = "Í"
        ReplaceChars(49, 0) = "&#xCE;"
        ReplaceChars(49, 1) = "Î"
        ReplaceChars(50, 0) = "&#xCF;"
        ReplaceChars(50, 1) = "Ï"
        ReplaceChars(51, 0) = "&#xD0;"
        ReplaceChars(51, 1) = "Ð"
        ReplaceChars(52, 0) = "&#xD1;"
        ReplaceChars(52, 1) = "Ñ"
        ReplaceChars(53, 0) = "&#xD2;"
        ReplaceChars(53, 1) = "Ò"
        ReplaceChars(54, 0) = "&#xD3;"
        ReplaceChars(54, 1) = "Ó"
        ReplaceChars(55, 0) = "&#xD4;"
        ReplaceChars(55, 1) = "Ô"
        ReplaceChars(56, 0) = "&#xD5;"
        ReplaceChars(56, 1) = "Õ"
        ReplaceChars(57, 0) = "&#xD6;"
        ReplaceChars(57, 1) = "Ö"
        ReplaceChars(58, 0) = "&#xD7;"
        ReplaceChars(58, 1) = "×"
        ReplaceChars(59, 0) = "&#xD8;"
        ReplaceChars(59, 1) = "Ø"
        ReplaceChars(60, 0) = "&#xD9;"
        ReplaceChars(60, 1) = "Ù"
        ReplaceChars(61, 0) = "&#xDA;"
        ReplaceChars(61, 1) = "Ú"
        ReplaceChars(62, 0) = "&#xDB;"
        ReplaceChars(62, 1) = "Û"
        ReplaceChars(63, 0) = "&#xDC;"
        ReplaceChars(63, 1) = "Ü"
        ReplaceChars(64, 0) = "&#xDD;"
        ReplaceChars(64, 1) = "Ý"
        ReplaceChars(65, 0) = "&#xDE;"
        ReplaceChars(65, 1) = "Þ"
        ReplaceChars(66, 0) = "&#xDF;"
        ReplaceChars(66, 1) = "ß"
        ReplaceChars(67, 0) = "&#xE0;"
        ReplaceChars(67, 1) = "à"
        ReplaceChars(68, 0) = "&agrave;"
        ReplaceChars(68, 1) = "à"
        ReplaceChars(69, 0) = "&#xE1;"
        ReplaceChars(69, 1) = "á"
        ReplaceChars(70, 0) = "&aacute;"
        ReplaceChars(70, 1) = "á"
        ReplaceChars(71, 0) = "&#xE2;"
        ReplaceChars(71, 1) = "â"
        ReplaceChars(72, 0) = "&#xE3;"
        ReplaceChars(72, 1) = "ã"
        ReplaceChars(73, 0) = "&#xE4;"
        ReplaceChars(73, 1) = "ä"
        ReplaceChars(74, 0) = "&#xE5;"
        ReplaceChars(74, 1) = "å"
        ReplaceChars(75, 0) = "&#xE6;"
        ReplaceChars(75, 1) = "æ"
        ReplaceChars(76, 0) = "&#xE7;"
        ReplaceChars(76, 1) = "ç"
        ReplaceChars(77, 0) = "&ccedil;"
        ReplaceChars(77, 1) = "ç"
        ReplaceChars(78, 0) = "&#xE8;"
        ReplaceChars(78, 1) = "è"
        ReplaceChars(79, 0) = "&#xE9;"
        ReplaceChars(79, 1) = "é"
        ReplaceChars(80, 0) = "&eacute;"
        ReplaceChars(80, 1) = "é"
        ReplaceChars(81, 0) = "&#xEA;"
        ReplaceChars(81, 1) = "ê"
        ReplaceChars(82, 0) = "&#xEB;"
        ReplaceChars(82, 1) = "ë"
        ReplaceChars(83, 0) = "&#xEC;"
        ReplaceChars(83, 1) = "ì"
        ReplaceChars(84, 0) = "&#xED;"
        ReplaceChars(84, 1) = "í"
        ReplaceChars(85, 0) = "&#xEE;"
        ReplaceChars(85, 1) = "î"
        ReplaceChars(86, 0) = "&#xEF;"
        ReplaceChars(86, 1) = "ï"
        ReplaceChars(87, 0) = "&#xF0;"
        ReplaceChars(87, 1) = "ð"
        ReplaceChars(88, 0) = "&#xF1;"
        ReplaceChars(88, 1) = "ñ"
        ReplaceChars(89, 0) = "&ntilde;"
        ReplaceChars(89, 1) = "ñ"
        ReplaceChars(90, 0) = "&#xF2;"
        ReplaceChars(90, 1) = "ò"
        ReplaceChars(91, 0) = "&#xF3;"
        ReplaceChars(91, 1) = "ó"
        ReplaceChars(92, 0) = "&oacute;"
        ReplaceChars(92, 1) = "ó"
        ReplaceChars(93, 0) = "&#xF4;"
        ReplaceChars(93, 1) = "ô"
        ReplaceChars(94, 0) = "&#xF5;"
        ReplaceChars(94, 1) = "õ"
        ReplaceChars(95, 0) = "&#xF6;"
        ReplaceChars(95, 1) = "ö"
        ReplaceChars(96, 0) = "&#xF7;"
        ReplaceChars(96, 1) = "÷"
        ReplaceChars(97, 0) = "&#xF8;"
        ReplaceChars(97, 1) = "ø"
        ReplaceChars(98, 0) = "&#xF9;"
        ReplaceChars(98, 1) = "ù"
        ReplaceChars(99, 0) = "&#xFA;"
        ReplaceChars(99, 1) = "ú"
        ReplaceChars(100, 0) = "&uacute;"
        ReplaceChars(100, 1) = "ú"
        ReplaceChars(101, 0) = "&#xFB;"
        ReplaceChars(101, 1) = "û"
        ReplaceChars(102, 0) = "&#xFC;"
        ReplaceChars(102, 1) = "ü"
        ReplaceChars(103, 0) = "&#xFD;"
        ReplaceChars(103, 1) = "ý"
        ReplaceChars(104, 0) = "&#xFE;"
        ReplaceChars(104, 1) = "þ"
        ReplaceChars(105, 0) = "&#xFF;"
        ReplaceChars(105, 1) = "ÿ"

        ' Both names now refer to the same table, and the loop below reads it through
        ' ReplaceCharArray.
        ReplaceCharArray = ReplaceChars

        Dim i As Integer

        For i = 0 To ReplaceCharArraySize
            ' Order matters. Row 2 turns "&#x26;" into "&" before the named entities further down
            ' are tried, so "&#x26;eacute;" ends up as "é". Replace is ordinal and case-sensitive,
            ' so "&#XE9;" is left as is. Row 1 maps "&#x22;" to an empty string, so those quotes
            ' vanish.
            OrgText = OrgText.Replace(ReplaceCharArray(i, 0), ReplaceCharArray(i, 1))
        Next i

        Return OrgText
    End Function
    ' ###########################################################################################################################################
    Public Function RemoveSpacesAtEnd(ByVal OrgText As String) As String
        ' Strips only trailing " " characters, one per pass; tabs and line breaks stay. An empty
        ' or all-space string comes back empty.
        Dim Done As Boolean = False
        Do Until Done = True
            If OrgText.EndsWith(" ") Then
                OrgText = OrgText.Remove(OrgText.Length - 1, 1)
            Else
                Done = True
            End If
        Loop
        Return OrgText
    End Function
    ' #########################################################################################################################################
    Public Function SearchForMovies(ByVal Keyword As String) As String(,)
        ' Result is a two-column table. On a search page each row is (IMDb ID, "Title (Year)").
        ' Otherwise there is a single row ("ResultPage", full page HTML). These one-slot arrays
        ' are grown with ReDim once the entries are counted.
        Dim Correction(1) As String
        Dim Results(1) As String
        Dim IMDBids(1) As String
        Dim i As Integer
        Dim ResultCount As Integer
        Dim MoviePage As String
        Dim IMDBidKeywords(1) As String
        Dim SplittedMoviePage As New List(Of String)
        Dim MovieEntries As New List(Of String)
        Dim SplittedPage As String
        Dim IMDBlist(,) As String
        Dim YearOLD As String
        Dim j As Integer

        ' Keyword is URL-encoded, with spaces as "+".
        MoviePage = IMDB.LoadBrowserAndWait("http://www.imdb.com/find?s=all&q=" + Uri.EscapeDataString(Keyword).Replace("%20", "+"))
        ' The search title marks a result list. Any other page, such as a title page reached by a
        ' direct redirect, goes to the Else branch.
        If MoviePage.Contains("<title>IMDb Search</title>") Then
            ' Drops everything before the first "<p><b>". If that marker is missing, IndexOf gives
            ' -1 and Remove throws, and nothing in this function catches it.
            SplittedPage = MoviePage.Remove(0, MoviePage.IndexOf("<p><b>"))
            ' Each title link becomes "[split]" followed by the digits of its ID, so splitting on
            ' "[" leaves one piece per link.
            SplittedPage = SplittedPage.Replace("<a href=" + Chr(34) + "/title/tt", "[split]")

            SplittedMoviePage.AddRange(SplittedPage.Split("["))
            For Each foo As String In SplittedMoviePage
                ' Only pieces that began with a title link are kept. Pieces ending in "<br>" are
                ' dropped, as is the text before the first link, which never starts with "split]".
                If foo.StartsWith("split]") And Not foo.EndsWith("<br>") Then
                    MovieEntries.Add(foo)
                End If
            Next

            ' ReDim to Count gives slots 0 to Count. Results and IMDBids are filled from index 1,
            ' because ResultCount starts at 0 and is raised before use, so slot 0 of those two
            ' stays empty.
            ReDim Results(MovieEntries.Count)
            ReDim Correction(MovieEntries.Count)
            ReDim IMDBids(MovieEntries.Count)
            ReDim IMDBidKeywords(MovieEntries.Count)
            YearOLD = ""

            For Each bar As String In MovieEntries
                ResultCount = ResultCount + 1
                ' The piece starts with "split]" (6 characters), so the next 7 characters are the
                ' numeric part of the ID, prefixed again with "tt".
                IMDBids(ResultCount) = "tt" + bar.Substring(6, 7)
                ' Pieces of 100 characters or fewer get no title. Results stays Nothing, and the
                ' year step below turns it into just " (Year)".
                If bar.Length > 100 Then
                    If bar.Contains(Chr(34) + "&nbsp;- USA <em>(original title)</em>") Then
                        ' With an "original title" suffix, the title is taken from after the last
                        ' "aka " plus one more character, up to the quote before that suffix.
                        ' Otherwise it is the link text between the first ">" and the first
                        ' "</a>".
                        Results(ResultCount) = bar.Substring(0, bar.IndexOf(Chr(34) + "&nbsp;- USA <em>(original title)</em>"))
                        Results(ResultCount) = Results(ResultCount).Substring(Results(ResultCount).LastIndexOf("aka ") + 5)
                    Else
                        Results(ResultCount) = bar.Substring(bar.IndexOf(">") + 1, bar.IndexOf("</a>") - bar.IndexOf(">") - 1)
                    End If
                    Results(ResultCount) = ReplaceCharacters(Results(ResultCount))
                End If

                YearOLD = ""
                ' Skips "</a>" and two more characters, then reads four. For "</a> (1999)" that is
                ' "1999".
                YearOLD = bar.Substring(bar.IndexOf("</a>") + 6, 4)
                Results(ResultCount) = Results(ResultCount) + " (" + YearOLD + ")"
            Next
            ResultCount = 0

            ' Removes duplicate IDs, keeping the first title seen, and packs the rows from index
            ' 0. For IDs A, B, A the rows are A and B, ResultCount ends at 2, and j becomes 1.
            For i = 1 To MovieEntries.Count
                If Not IMDBidKeywords.Contains(IMDBids(i)) Then
                    IMDBidKeywords(ResultCount) = IMDBids(i)
                    Correction(ResultCount) = Results(i)
                    ResultCount = ResultCount + 1
                End If
            Next
            ' j is the last row index. With no matching entries it is -1, so the ReDim below gives
            ' a table with no rows.
            j = ResultCount - 1
        Else
            ' Non-search page: one row whose second column carries the HTML itself, for a caller
            ' to hand to GetMovieInformation with Type 1.
            j = 0
            IMDBidKeywords(0) = "ResultPage"
            Correction(0) = MoviePage
        End If

        ' Copies the packed rows into the two-column result; column 0 is the ID and column 1 the
        ' display text or page.
        ReDim IMDBlist(j, 1)

        For i = 0 To j
            IMDBlist(i, 0) = IMDBidKeywords(i)
            IMDBlist(i, 1) = Correction(i)
        Next
        Return IMDBlist
    End Function
    ' ###########################################################################################################################################
    Public Function GetMovieInformation(ByVal Type As Integer, ByVal IMDBid As String) As List(Of String)
        'Type
        '0 = IMDBID / 1 = MoviePage
        Dim MoviePage As String = ""
        ' Filled at the end in a fixed order of ten entries: name, year, genre, plot, rating,
        ' cast, director, ID, poster page path, runtime. Callers rely on these positions. Each
        ' field is parsed in its own Try, so one failed field becomes "" and the rest still parse.
        Dim MovieInfo As New List(Of String)
        Dim MovieName As String = ""
        Dim Year As String = ""
        Dim Genre As String = ""
        Dim Plot As String = ""
        Dim Rating As String = ""
        Dim RuntimeOne As String = ""
        Dim Cast As String = ""
        Dim Director As String = ""
        Dim AppURL As String = ""
        Dim k As String = ""
        Dim r As String = ""

        ' Type 0 downloads the title page for the ID. Type 1 treats the argument as page HTML
        ' already loaded. Any other Type leaves MoviePage empty, so every field ends up "" and
        ' only the ID is returned.
        If Type = 0 Then MoviePage = IMDB.LoadBrowserAndWait("http://www.imdb.com/title/" + IMDBid)
        If Type = 1 Then
            MoviePage = IMDBid
            ' The canonical-link marker is exactly 54 characters long, so the 9 characters after
            ' it are read as the ID, "tt" plus seven digits.
            IMDBid = MoviePage.Substring(MoviePage.IndexOf("<link rel=" + Chr(34) + "canonical" + Chr(34) + " href=" + Chr(34) + "http://www.imdb.com/title/") + 54, 9)
        End If

        Try
            ' Takes the text between the 19-character header h1 marker and the next "</h1>", with
            ' line feeds removed below.
            k = MoviePage.Substring(MoviePage.IndexOf("<h1 class=" + Chr(34) + "header" + Chr(34) + ">") + 19, MoviePage.IndexOf("</h1>", MoviePage.IndexOf("<h1 class=" + Chr(34) + "header" + Chr(34) + ">")) - MoviePage.IndexOf("<h1 class=" + Chr(34) + "header" + Chr(34) + ">") - 19)
            k = k.Replace(vbLf, "")
            ' With an original-title tag, the name is the text after the last quote-and-bracket up
            ' to that tag. Otherwise it is everything before the first "<span". Only one trailing
            ' space is trimmed.
            If k.Contains("<i>(original title)</i>") Then
                MovieName = k.Substring(k.LastIndexOf("" + Chr(34) + ">") + 2, k.IndexOf("<i>(original title)</i>") - k.LastIndexOf("" + Chr(34) + ">") - 2)
            Else
                MovieName = k.Substring(0, k.IndexOf("<span"))
            End If
            If MovieName.EndsWith(" ") Then MovieName = MovieName.Remove(MovieName.Length - 1)
            ' Year is the four characters right before the first "</a>" when the heading has a
            ' link, otherwise the four before ")</".
            If k.Contains("</a>") Then
                Year = k.Substring(k.IndexOf("</a>") - 4, 4)
            Else
                Year = k.Substring(k.IndexOf(")</") - 4, 4)
            End If
        Catch
            MovieName = ""
            Year = ""
        Finally
        End Try

        Try
            If MoviePage.Contains("<h4 class=" + Chr(34) + "inline" + Chr(34) + ">Genres:</h4>") Then
                ' The region runs from one character past the 31-character Genres marker to the
                ' next "</div>".
                r = MoviePage.Substring(MoviePage.IndexOf("<h4 class=" + Chr(34) + "inline" + Chr(34) + ">Genres:</h4>") + 32, MoviePage.IndexOf("</div>", MoviePage.IndexOf("<h4 class=" + Chr(34) + "inline" + Chr(34) + ">Genres:</h4>")) - MoviePage.IndexOf("<h4 class=" + Chr(34) + "inline" + Chr(34) + ">Genres:</h4>") - 32)
                Dim GenreCount As Integer
                Dim GenreList As List(Of String)
                ' One pass per "</a>". Each pass takes the text between the first
                ' quote-and-bracket and the first "</a>", then cuts the region through that "</a>"
                ' so the next pass sees the next link.
                GenreCount = Regex.Matches(r, "</a>").Count
                GenreList = New List(Of String)
                Dim GenreName As String
                For i As Integer = 1 To GenreCount
                    GenreList.Add(r.Substring(r.IndexOf("" + Chr(34) + ">") + 2, r.IndexOf("</a>") - r.IndexOf("" + Chr(34) + ">") - 2))
                    r = r.Remove(0, r.IndexOf("</a>") + 4)
                Next i
                For Each GenreName In GenreList
                    ' "See more" links and captures that still contain markup are skipped. The
                    ' rest are joined with a leading ", ".
                    If Not GenreName.Contains("See more") And Not GenreName.Contains("href") Then
                        Genre = Genre + ", " + GenreName
                    End If
                Next
                ' Drops the leading ", ". If nothing was kept, Genre is "" and Remove(0, 2)
                ' throws, and the Catch then leaves Genre empty.
                Genre = Genre.Remove(0, 2)
            End If
        Catch
            Genre = ""
        Finally
        End Try

        Try
            If MoviePage.Contains("<span class=" + Chr(34) + "nobr" + Chr(34) + ">") Then
                ' Region is from the end of the 19-character nobr span marker to the next "</p>".
                ' The plot is the text after the last "<p>" in it, cut at the first "<".
                r = MoviePage.Substring(MoviePage.IndexOf("<span class=" + Chr(34) + "nobr" + Chr(34) + ">") + 19, MoviePage.IndexOf("</p>", MoviePage.IndexOf("<span class=" + Chr(34) + "nobr" + Chr(34) + ">")) - MoviePage.IndexOf("<span class=" + Chr(34) + "nobr" + Chr(34) + ">") - 19)
                Plot = r.Substring(r.LastIndexOf("<p>") + 3)
                If Plot.Contains("<") Then
                    Plot = Plot.Remove(Plot.IndexOf("<"))
                End If
            End If
        Catch
            Plot = ""
        Finally
        End Try

        Try
            If MoviePage.Contains("<span class=" + Chr(34) + "rating-rating" + Chr(34) + ">") Then
                ' Rating is the text between the 28-character rating marker and the next "<span>".
                ' A placeholder containing "awaiting" becomes "".
                Rating = MoviePage.Substring(MoviePage.IndexOf("<span class=" + Chr(34) + "rating-rating" + Chr(34) + ">") + 28, MoviePage.IndexOf("<span>", MoviePage.IndexOf("<span class=" + Chr(34) + "rating-rating" + Chr(34) + ">")) - MoviePage.IndexOf("<span class=" + Chr(34) + "rating-rating" + Chr(34) + ">") - 28)
                If Rating.Contains("awaiting") Then
                    Rating = ""
                End If
            End If
        Catch
            Rating = ""
        Finally
        End Try

        Try
            If MoviePage.Contains("<h4 class=" + Chr(34) + "inline" + Chr(34) + ">Runtime:</h4>") Then
                ' Reads from three characters past the Runtime marker up to one character before
                ' the next "min". The loop then keeps only characters IsNumeric accepts, so "  142
                ' " becomes "142".
                RuntimeOne = MoviePage.Substring(MoviePage.IndexOf("<h4 class=" + Chr(34) + "inline" + Chr(34) + ">Runtime:</h4>") + 35, MoviePage.IndexOf("min", MoviePage.IndexOf("<h4 class=" + Chr(34) + "inline" + Chr(34) + ">Runtime:</h4>")) - MoviePage.IndexOf("<h4 class=" + Chr(34) + "inline" + Chr(34) + ">Runtime:</h4>") - 36)
                Dim Temp1 As String
                Temp1 = RuntimeOne
                RuntimeOne = ""
                For i As Integer = 1 To Temp1.Length
                    If IsNumeric(Temp1.Substring(i - 1, 1)) Then RuntimeOne = RuntimeOne + Temp1.Substring(i - 1, 1)
                Next
            End If
        Catch
            RuntimeOne = ""
        Finally
        End Try

        Dim tempcast As String
        Try
            tempcast = ""
            If MoviePage.Contains("<h2>Cast</h2>") Then
                ' Cast region starts 50 characters past "<h2>Cast</h2>" and ends at the next
                ' "</table>".
                tempcast = MoviePage.Substring(MoviePage.IndexOf("<h2>Cast</h2>") + 50, MoviePage.IndexOf("</table>", MoviePage.IndexOf("<h2>Cast</h2>")) - MoviePage.IndexOf("<h2>Cast</h2>") - 50)
                Dim castname As String
                Dim castAnz As Integer
                ' Counts name links written with two spaces after "<a". Each pass takes the text
                ' from 28 characters past such a link to its "</a>", then cuts the region through
                ' that "</a>". Passes stop adding once 20 or fewer characters remain.
                castAnz = Regex.Matches(tempcast, "<a  href=" + Chr(34) + "/name/").Count
                Dim CastList As List(Of String)
                CastList = New List(Of String)
                For i As Integer = 1 To castAnz
                    If tempcast.Length > 20 Then
                        CastList.Add(tempcast.Substring(tempcast.IndexOf("<a  href=" + Chr(34) + "/name/") + 28, tempcast.IndexOf("</a>", tempcast.IndexOf("<a  href=" + Chr(34) + "/name/")) - tempcast.IndexOf("<a  href=" + Chr(34) + "/name/") - 28))
                        tempcast = tempcast.Remove(0, tempcast.IndexOf("</a>", tempcast.IndexOf("<a  href=" + Chr(34) + "/name/")) + 4)
                    End If
                Next
                For Each castname In CastList
                    ' Captures holding an image tag are skipped.
                    If Not castname.Contains("<img") Then
                        Cast = Cast + ", " + castname
                    End If
                Next
                ' With no names kept, Exit Try leaves Cast as "" before Remove(0, 2) could throw.
                If Cast = "" Then Exit Try
                Cast = Cast.Remove(0, 2)
            End If
        Catch
            Cast = ""
        Finally
        End Try


        Try
            Dim tempdir As String = ""
            If MoviePage.Contains("Director:") Then
                ' Takes 100 characters starting 28 past the first name link after "Director:",
                ' then cuts at "</a>". If fewer than 100 characters remain, Substring throws and
                ' Director becomes "".
                tempdir = MoviePage.Substring(MoviePage.IndexOf("<a  href=" + Chr(34) + "/name/", MoviePage.IndexOf("Director:")) + 28, 100)
                Director = tempdir.Substring(0, tempdir.IndexOf("</a>"))
            End If
        Catch
            Director = ""
        Finally
        End Try

        ' The ID, taken from the argument or read from the page for Type 1, is returned in the URL
        ' slot.
        AppURL = IMDBid
        ' Entities are decoded only after all fields are cut out, because the markers above are
        ' matched against the raw HTML. Year, rating and runtime are not decoded.
        MovieName = ReplaceCharacters(MovieName)
        Genre = ReplaceCharacters(Genre)
        Plot = ReplaceCharacters(Plot)
        Cast = ReplaceCharacters(Cast)
        Director = ReplaceCharacters(Director)

        Dim tempCoverPage As String = ""
        Dim tempCoverURL As String = ""
        Try
            If MoviePage.Contains("rg/title-overview/primary/images/b.gif") Then
                ' The poster link is the href after the image marker. It skips href= and the
                ' quote, takes 100 characters and stops at the next quote. The result is a
                ' site-relative path for GetMovieCover.
                tempCoverPage = MoviePage.Substring(MoviePage.IndexOf("href=", MoviePage.IndexOf("rg/title-overview/primary/images/b.gif")) + 6, 100)
                tempCoverURL = tempCoverPage.Substring(0, tempCoverPage.IndexOf(Chr(34)))
            End If
        Catch
            tempCoverURL = ""
        Finally
        End Try

        ' Ten entries in fixed order; the poster path and runtime are last.
        MovieInfo.Add(MovieName)
        MovieInfo.Add(Year)
        MovieInfo.Add(Genre)
        MovieInfo.Add(Plot)
        MovieInfo.Add(Rating)
        MovieInfo.Add(Cast)
        MovieInfo.Add(Director)
        MovieInfo.Add(AppURL)
        MovieInfo.Add(tempCoverURL)
        MovieInfo.Add(RuntimeOne)
        Return MovieInfo
    End Function
    ' #########################################################################################################################################
    Public Function GetMovieCover(ByVal IMDBid As String, ByVal CoverPageURL As String) As String
        ' Returns the saved file name relative to Main.DataPath, or "NoCover" when the page has no
        ' poster or any step throws.
        Dim Cover As String = ""
        Dim MoviePage As String
        Dim CoverPage As String = ""
        Dim CoverURL As String = CoverPageURL
        Dim CoverFilename As String
        Dim CoverExists As Boolean
        Try
            ' CoverPageURL is a site-relative path, such as the one GetMovieInformation returns.
            MoviePage = IMDB.LoadBrowserAndWait("http://www.imdb.com" + CoverURL)
            If MoviePage.Contains("<div class=" + Chr(34) + "primary" + Chr(34) + ">") Then
                ' The region runs from 150 characters past the primary div marker to the next
                ' "</div>". The image URL is the src value ending before a quote followed by two
                ' spaces and onmousedown.
                CoverPage = MoviePage.Substring(MoviePage.IndexOf("<div class=" + Chr(34) + "primary" + Chr(34) + ">") + 150, MoviePage.IndexOf("</div>", MoviePage.IndexOf("<div class=" + Chr(34) + "primary" + Chr(34) + ">")) - MoviePage.IndexOf("<div class=" + Chr(34) + "primary" + Chr(34) + ">") - 150)
                CoverURL = CoverPage.Substring(CoverPage.IndexOf("src=" + Chr(34)) + 5, CoverPage.IndexOf(Chr(34) + "  onmousedown") - CoverPage.IndexOf("src=" + Chr(34)) - 5)
            Else
                ' No primary div: this sentinel path makes the check below return "NoCover".
                CoverURL = "/rg/action-box-title/title-addposter/publicity/"
            End If
            ' A link to the add-poster page means the title has no poster.
            If CoverURL.Contains("/rg/action-box-title/title-addposter/publicity/") Then
                Cover = "NoCover"
            Else
                CoverFilename = "\Cover\" + IMDBid + ".jpg"
                ' Never overwrites a file. While the name exists, ".jpg" becomes "B.jpg", so
                ' "<id>.jpg" turns into "<id>B.jpg", then "<id>BB.jpg", until a free name is
                ' found.
                Do Until CoverExists = True
                    If My.Computer.FileSystem.FileExists(Main.DataPath + CoverFilename) Then
                        CoverFilename = CoverFilename.Replace(".jpg", "B.jpg")
                    Else
                        CoverExists = True
                    End If
                Loop
                ' Saves the image under Main.DataPath. The returned name stays relative, starting
                ' with "\Cover\".
                My.Computer.Network.DownloadFile(CoverURL, Main.DataPath + CoverFilename)
                Cover = CoverFilename
            End If
        Catch
            ' Any failure, including the download, gives "NoCover".
            Cover = "NoCover"
        Finally
        End Try
        Return Cover
    End Function
    ' ###########################################################################################################################################
    Public Function GetThumbnails(ByVal IMDBid As String) As List(Of String)
        ' Each entry is "imageURL;link", pairing a thumbnail image with the link it sits in,
        ' collected over all gallery pages.
        Dim Count As New List(Of String)
        Dim MoviePage As String
        Dim n As Integer
        Dim ThumbnailList As String = ""
        Dim PictureURLs As New List(Of String)
        Dim PictureLinks As New List(Of String)
        Dim PageRegion As String
        Dim ThumbStart As Integer = 1

        ' Page 1 is loaded once here and reused by the first pass of the loop below.
        MoviePage = IMDB.LoadBrowserAndWait("http://www.imdb.com/title/" + IMDBid + "/mediaindex")

        If MoviePage.Contains("<div id=" + Chr(34) + "right" + Chr(34) + ">") Then
            ' Region is from the right div marker up to its next "</div>", where page links are
            ' looked for.
            PageRegion = MoviePage.Substring(MoviePage.IndexOf("<div id=" + Chr(34) + "right" + Chr(34) + ">"), MoviePage.IndexOf("</div>", MoviePage.IndexOf("<div id=" + Chr(34) + "right" + Chr(34) + ">")) - MoviePage.IndexOf("<div id=" + Chr(34) + "right" + Chr(34) + ">"))
            Dim PageNumber As Integer = 1
            Dim Done As Boolean = False
            ' Probes "page=2", "page=3" and so on until one is missing, and keeps the last page
            ' found. If the region links page=2 and page=3, the check fails at 4 and ThumbStart is
            ' 3. Without the right div ThumbStart stays 1, so only the first page is read.
            Do Until Done = True
                PageNumber = PageNumber + 1
                If Not PageRegion.Contains("page=" & PageNumber) Then
                    Done = True
                    ThumbStart = PageNumber - 1
                End If
            Loop
        End If

        ' Pages 2 to ThumbStart are downloaded with a page query. Page 1 uses the HTML already
        ' loaded above.
        For n = 1 To ThumbStart
            If n > 1 Then
                MoviePage = IMDB.LoadBrowserAndWait("http://www.imdb.com/title/" + IMDBid + "/mediaindex?page=" & n)
            End If
            Try
                If MoviePage.Contains("<div class=" + Chr(34) + "thumb_list" + Chr(34)) Then
                    ' Thumbnail region is from 46 characters past the thumb_list marker to the
                    ' next "</div>".
                    ThumbnailList = MoviePage.Substring(MoviePage.IndexOf("<div class=" + Chr(34) + "thumb_list" + Chr(34)) + 46, MoviePage.IndexOf("</div>", MoviePage.IndexOf("<div class=" + Chr(34) + "thumb_list" + Chr(34))) - MoviePage.IndexOf("<div class=" + Chr(34) + "thumb_list" + Chr(34)) - 46)
                End If
            Catch
                ThumbnailList = ""
            Finally
            End Try

            If Not ThumbnailList = "" Then
                Try
                    Dim ThumbnailSplitted As New List(Of String)
                    Dim ThumbnailLinks As Integer
                    ' One pass per "<a". Each pass takes from "<a" up to, but not including, its
                    ' "</a>", then cuts the region through that "</a>". Passes stop adding once 20
                    ' or fewer characters remain.
                    ThumbnailLinks = Regex.Matches(ThumbnailList, "<a").Count
                    For i As Integer = 1 To ThumbnailLinks
                        ' A parsing exception anywhere in this Try skips the rest of that page's
                        ' thumbnails. Pairs already added stay.
                        If ThumbnailList.Length > 20 Then
                            ThumbnailSplitted.Add(ThumbnailList.Substring(ThumbnailList.IndexOf("<a"), ThumbnailList.IndexOf("</a>", ThumbnailList.IndexOf("<a")) - ThumbnailList.IndexOf("<a")))
                            ThumbnailList = ThumbnailList.Remove(0, ThumbnailList.IndexOf("</a>", ThumbnailList.IndexOf("<a")) + 4)
                        End If
                    Next

                    For Each foo As String In ThumbnailSplitted
                        ' The image URL runs through ".jpg" inclusive. The link skips href=" and
                        ' one more character.
                        ' Both are parsed before either is added, so the two lists stay paired.
                        Dim PictureURL As String = foo.Substring((foo.IndexOf("src=" + Chr(34)) + 5), foo.IndexOf(".jpg") + 4 - foo.IndexOf("src=" + Chr(34)) - 5)
                        PictureLinks.Add(foo.Substring((foo.IndexOf("href=" + Chr(34)) + 7), foo.IndexOf(Chr(34), foo.IndexOf("href=" + Chr(34)) + 7) - foo.IndexOf("href=" + Chr(34)) - 7))
                        PictureURLs.Add(PictureURL)
                    Next
                Catch
                Finally
                End Try

            End If

        Next

        ' Pairs are built by index, so both lists must have the same length, which the paired adds
        ' above keep.
        For i As Integer = 0 To PictureURLs.Count - 1
            Count.Add(PictureURLs(i) + ";" + PictureLinks(i))
        Next

        Return Count
    End Function
End Module
