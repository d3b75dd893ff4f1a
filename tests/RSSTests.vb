Imports Xunit

Public Class RSSTests

    ''' <summary>
    ''' xUnit creates a new class instance for each test, so parser state does not carry over
    ''' between tests.
    ''' </summary>
    Private ReadOnly RSSFunctions As New RSS.Functions

    Public Sub New()
        ' UserFolder is called before each test, and the parse tests later search that folder for
        ' leftover Temp.Feed files.
        UserFolder()
    End Sub

    <Fact>
    Public Sub ParsesServedFeed()
        Using Server As New FeedServer
            ' The first item carries two enclosures and the second none. The extra channel markup
            ' supplies the language, ttl and image.
            Server.Pages("/feed.xml") = RssFeed("Daily",
                RssItem("First", "Mon, 02 Nov 2026 10:00:00 GMT", "<enclosure url=""http://127.0.0.1/a.mp3"" length=""1234"" type=""audio/mpeg"" /><enclosure url=""http://127.0.0.1/b.ogg"" length=""99"" type=""audio/ogg"" />") &
                RssItem("Second", "Tue, 03 Nov 2026 11:30:00 GMT"),
                "<language>en</language><ttl>45</ttl><image><url>http://127.0.0.1/logo.png</url><title>Logo</title></image>")

            ' The parse runs inside the Using block because End Using disposes the server; its
            ' results are read afterwards from the parser's properties.
            RSSFunctions.Parser.ParseRSSFeed(Server.Url("/feed.xml"), "", "Test")
        End Using

        With RSSFunctions.Parser
            Assert.False(.ParseRSSFeedError)
            Assert.Equal("2.0", .RSS.Version)
            Assert.Equal("Daily", .Channel.Title)
            Assert.Equal("About Daily", .Channel.Description)
            Assert.Equal("en", .Channel.Language)
            Assert.Equal(45, .Channel.TTL)
            Assert.Equal("http://127.0.0.1/logo.png", .Image.Url)
            ' Item is indexed from 1, so UBound 2 means two items.
            Assert.Equal(2, UBound(.Item))
            Assert.Equal("First", .Item(1).Title)
            Assert.Equal("Second", .Item(2).Title)
            Assert.Equal(.FormatDateString("Mon, 02 Nov 2026 10:00:00 GMT"), .Item(1).PubDate)
            ' The enclosure arrays also start at 1: slot 0 holds Nothing for Url and 0 for Lenght,
            ' and the two enclosures follow in document order.
            Assert.Equal(New String() {Nothing, "http://127.0.0.1/a.mp3", "http://127.0.0.1/b.ogg"}, .Enclosures(1).Url)
            Assert.Equal(New Integer() {0, 1234, 99}, .Enclosures(1).Lenght)
            Assert.Equal("audio/ogg", .Enclosures(1).Type(2))
            ' The second item has no enclosures, so its Url array is Nothing rather than empty.
            Assert.Null(.Enclosures(2).Url)
        End With
        Assert.Empty(IO.Directory.GetFiles(UserFolder(), "Temp.Feed.*"))
    End Sub

    <Fact>
    Public Sub ReadsAtomThroughStylesheet()
        Using Server As New FeedServer
            Server.Pages("/atom.xml") = "<?xml version=""1.0""?><feed xmlns=""http://www.w3.org/2005/Atom""><title>Atom News</title>" &
                "<link rel=""alternate"" href=""http://127.0.0.1/atom/"" /><subtitle>Sub</subtitle><updated>2026-11-05T08:00:00Z</updated>" &
                "<entry><title>Entry One</title><link href=""http://127.0.0.1/atom/1"" /><id>urn:1</id><author><name>Ann</name></author>" &
                "<summary>Short</summary><published>2026-11-04T08:00:00Z</published></entry></feed>"

            ' Atom input goes through the same call that reads RSS.
            RSSFunctions.Parser.ParseRSSFeed(Server.Url("/atom.xml"), "", "Test")
        End Using

        With RSSFunctions.Parser
            Assert.False(.ParseRSSFeedError)
            ' ConvertATOMToRSSError being false shows that the Atom feed was converted before the
            ' usual RSS parse.
            Assert.False(.ConvertATOMToRSSError)
            Assert.Equal("Atom News", .Channel.Title)
            Assert.Equal("http://127.0.0.1/atom/", .Channel.Link)
            Assert.Equal("Sub", .Channel.Description)
            Assert.Equal(1, UBound(.Item))
            Assert.Equal("Entry One", .Item(1).Title)
            Assert.Equal("http://127.0.0.1/atom/1", .Item(1).Link)
            Assert.Equal("Short", .Item(1).Description)
            Assert.Equal("Ann", .Item(1).Author)
            Assert.Equal("urn:1", .Item(1).GUID)
            ' Only the UTC date is compared, because PubDate is a local-time string whose exact
            ' form depends on the machine's time zone and culture.
            Assert.Equal(New Date(2026, 11, 4), CDate(.Item(1).PubDate).ToUniversalTime.Date)
        End With
        Assert.Empty(IO.Directory.GetFiles(UserFolder(), "Temp.Feed.*"))
    End Sub

    <Fact>
    Public Sub NonNumericTTLFailsTheParse()
        Using Server As New FeedServer
            Server.Pages("/bad.xml") = RssFeed("Bad", RssItem("One", "Mon, 02 Nov 2026 10:00:00 GMT"), "<ttl>soon</ttl>")
            RSSFunctions.Parser.ParseRSSFeed(Server.Url("/bad.xml"), "", "Test")
        End Using

        ' A ttl that is not a number fails the whole parse, not only that field.
        Assert.True(RSSFunctions.Parser.ParseRSSFeedError)
    End Sub

    <Fact>
    Public Sub UnreachableAddressSetsDownloadError()
        Dim Port As Integer
        Using Server As New FeedServer
            ' The server is started and disposed only to learn a free port, so nothing is
            ' listening there when the parse runs.
            Port = New Uri(Server.BaseUrl).Port
        End Using

        RSSFunctions.Parser.ParseRSSFeed("http://127.0.0.1:" & Port & "/gone.xml", "", "Test")

        Assert.True(RSSFunctions.Download.DownloadXMLFileError)
        ' A failed download also sets the parse error flag.
        Assert.True(RSSFunctions.Parser.ParseRSSFeedError)
    End Sub

    <Fact>
    Public Sub EscapeCharactersGivesAPlainApostropheForEveryForm()
        ' The numeric and named apostrophe entities, including the double-escaped &amp;#39; form,
        ' all become a plain apostrophe, and &quot; becomes a double quote.
        Assert.Equal("it's 'a' 'b' 'c' 'd' ""q""", RSSFunctions.Parser.EscapeCharacters("it's &#39;a&#39; &#039;b&#039; &apos;c&apos; &amp;#39;d&amp;#39; &quot;q&quot;"))
    End Sub

    <Fact>
    Public Sub FormatDateStringFallsBack()
        With RSSFunctions.Parser
            ' A zone abbreviation is honoured: 10:00 at UTC−5 is expected to be converted to local
            ' time before formatting.
            Assert.Equal(FormatDateTime(New DateTimeOffset(2026, 11, 2, 10, 0, 0, TimeSpan.FromHours(-5)).LocalDateTime, DateFormat.GeneralDate),
                         .FormatDateString("02 Nov 2026 10:00:00 EST"))
            ' An unknown weekday name is dropped, and the rest is read as a plain time with no
            ' zone conversion.
            Assert.Equal(FormatDateTime(New Date(2026, 11, 2, 10, 0, 0), DateFormat.GeneralDate), .FormatDateString("Sometime, 02 Nov 2026 10:00:00"))
            ' Text that cannot be parsed falls back to the current time, so the result is checked
            ' within two seconds either side.
            Dim Before As Date = Now.AddSeconds(-2)
            Dim Fallback As Date = CDate(.FormatDateString("no date at all"))
            Assert.InRange(Fallback, Before, Now.AddSeconds(2))
        End With
    End Sub

End Class
