''' <summary>
''' Downloads RSS or Atom feeds and flattens them into public fields that callers read after the
''' call. Creating a Functions object also creates one Parser, one Download and one Structures, and
''' each constructor stores its instance in the InstanceReferences module; that is how the parser
''' reaches the downloader and the log writer. ParseRSSFeed takes a URL or a local file and calls
''' DownloadXMLFile when no file is given. Atom documents go through ConvertATOMToRSS and back into
''' ParseRSSFeed, and the results fill RSS, Channel, Image, Item and Enclosures. Failures set
''' Boolean error flags and write a log entry instead of throwing.
''' </summary>
Public Class Structures

    Public Sub New()

        ' Registers this instance globally, so a later Structures instance replaces the earlier
        ' one in InstanceReferences.
        InstanceReferences.StructuresClass = Me

    End Sub

    Structure sChannel

        Dim Title As String
        Dim Link As String
        Dim Description As String
        Dim Language As String
        Dim Copyright As String
        Dim ManagingEditor As String
        Dim WebMaster As String
        Dim LastBuildDate As String
        Dim Category As String
        Dim Generator As String
        Dim TTL As Integer

    End Structure

    Structure sEnclosures

        ''' <summary>
        ''' Parallel arrays: index k of Url, Lenght and Type describes the same enclosure. The
        ''' parser leaves index 0 empty, so the first enclosure of an item sits at index 1.
        ''' </summary>
        Dim Url() As String
        Dim Lenght() As Integer
        Dim Type() As String

    End Structure

    Structure sImage

        Dim Url As String
        Dim Title As String
        Dim Description As String

    End Structure

    Structure sItem

        Dim Title As String
        Dim Link As String
        Dim Description As String
        Dim Author As String
        Dim Category As String
        Dim Comments As String
        Dim GUID As String
        Dim PubDate As String
        Dim Source As String
        Dim SourceUrl As String

    End Structure

    Structure sRSS

        Dim Version As String

    End Structure

End Class

Public Class Functions

    ''' <summary>
    ''' Field initializers run before the constructor body, so creating a Functions object registers
    ''' Parser, Download and Structures in InstanceReferences before FunctionsClass itself is set.
    ''' </summary>
    Public SaveLoadSettingsFunctions As New SaveLoadSettings.Functions

    Public Parser As New Parser
    Public Download As New Download

    Public Structures As New Structures

    Public Sub New()

        InstanceReferences.FunctionsClass = Me

    End Sub

End Class

Public Class Parser

    Public RSS As Structures.sRSS
    Public Channel As Structures.sChannel
    Public Image As Structures.sImage
    ''' <summary>
    ''' Item and Enclosures are resized together, so Enclosures(i) belongs to Item(i). ItemCount is
    ''' raised before each ReDim, so index 0 stays empty and a feed with three items gives both
    ''' arrays an upper bound of 3.
    ''' </summary>
    Public Item() As Structures.sItem
    Public Enclosures() As Structures.sEnclosures

    ''' <summary>
    ''' Callers must check these flags after a call, because the parse and conversion methods report
    ''' failure here instead of throwing.
    ''' </summary>
    Public ParseRSSFeedError As Boolean
    Public ConvertATOMToRSSError As Boolean

    Public Sub New()

        InstanceReferences.ParserClass = Me

    End Sub

    ''' <summary>
    ''' Returns no value; the results are left in the public fields. It streams the XML once and
    ''' tracks the current container in Parent (rss, channel, image, item or textinput) and the
    ''' current field element in ChildParent. Each value is routed by the key Parent &amp; "." &amp;
    ''' ChildParent, and every value passes through EscapeCharacters.
    ''' </summary>
    Public Function ParseRSSFeed(ByVal URL As String, ByVal InputFile As String, ByVal Caller As String)

        Dim ItemCount As Integer
        Dim ItemElement As String

        Dim Parent As String
        Dim ChildParent As String

        Dim ParseNode As String

        Dim tRSSReader As System.Xml.XmlTextReader

        ParseRSSFeedError = False

        ' Clears the previous call's results, so fields absent from this feed read Nothing (TTL
        ' reads 0) instead of holding old values.
        RSS.Version = Nothing

        Channel.Category = Nothing
        Channel.Copyright = Nothing
        Channel.Description = Nothing
        Channel.Generator = Nothing
        Channel.Language = Nothing
        Channel.LastBuildDate = Nothing
        Channel.Link = Nothing
        Channel.ManagingEditor = Nothing
        Channel.Title = Nothing
        Channel.TTL = Nothing
        Channel.WebMaster = Nothing

        Image.Description = Nothing
        Image.Title = Nothing
        Image.Url = Nothing

        Item = Nothing
        Enclosures = Nothing

        Try

            ' An empty InputFile means the feed must be downloaded. The downloader returns its
            ' temp path even when it fails, so the flag must be checked before that path is
            ' opened.
            If InputFile = "" Then

                InputFile = InstanceReferences.DownloadClass.DownloadXMLFile(URL, "RSS.Functions.Parser.ParseRSSFeed")

                If InstanceReferences.DownloadClass.DownloadXMLFileError = True Then

                    ParseRSSFeedError = True
                    Exit Function

                End If

            End If

            tRSSReader = New System.Xml.XmlTextReader(InputFile)
            tRSSReader.XmlResolver = Nothing
            ' Whitespace-only text nodes are skipped, so indentation between elements is never
            ' taken as a field value.
            tRSSReader.WhitespaceHandling = System.Xml.WhitespaceHandling.None

            Do While tRSSReader.Read()

                Select Case tRSSReader.NodeType

                    Case Xml.XmlNodeType.Element

                        ' An Atom root is converted into an RSS file next to the input, and this
                        ' method runs again on that file.
                        If LCase(tRSSReader.Name) = "feed" Then

                            ' The converted file is passed as InputFile, so the nested call skips
                            ' downloading, resets and fills the fields, and deletes the .rss file
                            ' itself. This call's Finally then deletes the Atom file.
                            ParseRSSFeed("", ConvertATOMToRSS(InputFile, InputFile & ".rss", "RSS.Functions.Parser.ATOMFeed"), "RSS.Functions.Parser.ATOMFeed")

                            Exit Function

                        ElseIf LCase(tRSSReader.Name) = "rss" Or LCase(tRSSReader.Name) = "channel" Or LCase(tRSSReader.Name) = "image" Or LCase(tRSSReader.Name) = "item" Or LCase(tRSSReader.Name) = "textinput" Then

                            ' Container elements only change Parent; they never hold values
                            ' themselves.
                            Parent = LCase(tRSSReader.Name)

                            If Parent = "item" Then

                                ItemCount = ItemCount + 1

                                ReDim Preserve Item(ItemCount)
                                ReDim Preserve Enclosures(ItemCount)

                            End If

                        Else

                            ' Any other element counts as a field of the current container,
                            ' including prefixed names such as dc:date.
                            ChildParent = LCase(tRSSReader.Name)

                        End If

                    Case Xml.XmlNodeType.EndElement

                        ' Closing a container moves Parent back out one level. Image, item and
                        ' textinput nest inside channel, and channel nests inside rss.
                        If LCase(tRSSReader.Name) = "channel" Then

                            Parent = "rss"

                        End If

                        If LCase(tRSSReader.Name) = "image" Then

                            Parent = "channel"

                        End If

                        If LCase(tRSSReader.Name) = "item" Then

                            Parent = "channel"

                        End If

                        If LCase(tRSSReader.Name) = "textinput" Then

                            Parent = "channel"

                        End If

                        ' Reset so the text that follows a closed field is not attributed to it.
                        ChildParent = ""

                End Select

                ' Text and CDATA nodes carry values, and start elements with attributes cover rss,
                ' enclosure and source. For example, with <item><title>A</title>, item sets
                ' Parent, title sets ChildParent, and the text node A arrives with ParseNode
                ' "item.title".
                If tRSSReader.HasValue = True Or tRSSReader.AttributeCount > 0 Then

                    ParseNode = Parent & "." & ChildParent

                    ' The rss element itself arrives here with an empty ChildParent, because
                    ' Nothing concatenates as an empty string, which gives the key "rss.".
                    If ParseNode = "rss." Then

                        If tRSSReader.GetAttribute("version") <> "" Then RSS.Version = EscapeCharacters(tRSSReader.GetAttribute("version"))

                    ElseIf ParseNode = "channel.title" Then

                        Channel.Title = EscapeCharacters(tRSSReader.Value)

                    ElseIf ParseNode = "channel.link" Then

                        Channel.Link = EscapeCharacters(tRSSReader.Value)

                    ElseIf ParseNode = "channel.description" Then

                        Channel.Description = EscapeCharacters(tRSSReader.Value)

                    ElseIf ParseNode = "channel.language" Then

                        Channel.Language = EscapeCharacters(tRSSReader.Value)

                    ElseIf ParseNode = "channel.dc:language" Then

                        Channel.Language = EscapeCharacters(tRSSReader.Value)

                    ElseIf ParseNode = "channel.copyright" Then

                        Channel.Copyright = EscapeCharacters(tRSSReader.Value)

                    ElseIf ParseNode = "channel.dc:rights" Then

                        Channel.Copyright = EscapeCharacters(tRSSReader.Value)

                    ElseIf ParseNode = "channel.managingeditor" Then

                        Channel.ManagingEditor = EscapeCharacters(tRSSReader.Value)

                    ElseIf ParseNode = "channel.dc:creator" Then

                        Channel.ManagingEditor = EscapeCharacters(tRSSReader.Value)

                    ElseIf ParseNode = "channel.webmaster" Then

                        Channel.WebMaster = EscapeCharacters(tRSSReader.Value)

                    ElseIf ParseNode = "channel.lastbuilddate" Then

                        ' Both the RSS and Dublin Core date forms go through FormatDateString, so
                        ' the stored value is always a formatted date string.
                        Channel.LastBuildDate = FormatDateString(EscapeCharacters(tRSSReader.Value))

                    ElseIf ParseNode = "channel.dc:date" Then

                        Channel.LastBuildDate = FormatDateString(EscapeCharacters(tRSSReader.Value))

                    ElseIf ParseNode = "channel.category" Then

                        Channel.Category = EscapeCharacters(tRSSReader.Value)

                    ElseIf ParseNode = "channel.generator" Then

                        Channel.Generator = EscapeCharacters(tRSSReader.Value)

                    ElseIf ParseNode = "channel.ttl" Then

                        ' CInt throws on non-numeric text; the outer Catch then flags the whole
                        ' parse as failed.
                        Channel.TTL = CInt(EscapeCharacters(tRSSReader.Value))

                    ElseIf ParseNode = "image.url" Then

                        Image.Url = EscapeCharacters(tRSSReader.Value)

                    ElseIf ParseNode = "image.title" Then

                        Image.Title = EscapeCharacters(tRSSReader.Value)

                    ElseIf ParseNode = "image.description" Then

                        Image.Description = EscapeCharacters(tRSSReader.Value)

                    ElseIf ParseNode = "item.title" Then

                        ' Title and link are trimmed, so surrounding whitespace inside the element
                        ' does not reach the caller.
                        Item(ItemCount).Title = EscapeCharacters(tRSSReader.Value).Trim

                    ElseIf ParseNode = "item.link" Then

                        Item(ItemCount).Link = EscapeCharacters(tRSSReader.Value).Trim

                    ElseIf ParseNode = "item.description" Then

                        ' Appended rather than assigned, so a description split across several
                        ' text or CDATA nodes is joined into one value.
                        Item(ItemCount).Description = Item(ItemCount).Description & EscapeCharacters(tRSSReader.Value)

                    ElseIf ParseNode = "item.content:encoded" Then

                        ' content:encoded replaces whatever the description element collected for
                        ' this item.
                        Item(ItemCount).Description = EscapeCharacters(tRSSReader.Value)

                    ElseIf ParseNode = "item.author" Then

                        Item(ItemCount).Author = EscapeCharacters(tRSSReader.Value)

                    ElseIf ParseNode = "item.dc:creator" Then

                        Item(ItemCount).Author = EscapeCharacters(tRSSReader.Value)

                    ElseIf ParseNode = "item.category" Then

                        Item(ItemCount).Category = EscapeCharacters(tRSSReader.Value)

                    ElseIf ParseNode = "item.dc:subject" Then

                        Item(ItemCount).Category = EscapeCharacters(tRSSReader.Value)

                    ElseIf ParseNode = "item.comments" Then

                        Item(ItemCount).Comments = EscapeCharacters(tRSSReader.Value)

                    ElseIf ParseNode = "item.enclosure" Then

                        ' For the first enclosure the arrays are created with upper bound 1, and
                        ' the value is written at 1. A second enclosure grows them to 2, and so
                        ' on. The value always goes to UBound.
                        If Enclosures(ItemCount).Url Is Nothing = True Then

                            ReDim Preserve Enclosures(ItemCount).Url(1)
                            ReDim Preserve Enclosures(ItemCount).Lenght(1)
                            ReDim Preserve Enclosures(ItemCount).Type(1)

                        Else

                            ReDim Preserve Enclosures(ItemCount).Url(UBound(Enclosures(ItemCount).Url) + 1)
                            ReDim Preserve Enclosures(ItemCount).Lenght(UBound(Enclosures(ItemCount).Lenght) + 1)
                            ReDim Preserve Enclosures(ItemCount).Type(UBound(Enclosures(ItemCount).Type) + 1)

                        End If

                        ' A missing attribute leaves its slot at Nothing, or 0 for Lenght.
                        If tRSSReader.GetAttribute("url") <> "" Then Enclosures(ItemCount).Url(UBound(Enclosures(ItemCount).Url)) = EscapeCharacters(tRSSReader.GetAttribute("url"))
                        If tRSSReader.GetAttribute("length") <> "" Then Enclosures(ItemCount).Lenght(UBound(Enclosures(ItemCount).Lenght)) = CInt(EscapeCharacters(tRSSReader.GetAttribute("length")))
                        If tRSSReader.GetAttribute("type") <> "" Then Enclosures(ItemCount).Type(UBound(Enclosures(ItemCount).Type)) = EscapeCharacters(tRSSReader.GetAttribute("type"))

                    ElseIf ParseNode = "item.guid" Then

                        Item(ItemCount).GUID = EscapeCharacters(tRSSReader.Value)

                    ElseIf ParseNode = "item.pubdate" Then

                        Item(ItemCount).PubDate = FormatDateString(EscapeCharacters(tRSSReader.Value))

                    ElseIf ParseNode = "item.dc:date" Then

                        Item(ItemCount).PubDate = FormatDateString(EscapeCharacters(tRSSReader.Value))

                    ElseIf ParseNode = "item.source" Then

                        Item(ItemCount).Source = EscapeCharacters(tRSSReader.Value)

                        ' The source element's attributes are read on its start element; its text
                        ' arrives on the next node, and GetAttribute returns nothing there, so the
                        ' URL set here is not overwritten.
                        If tRSSReader.GetAttribute("url") <> "" Then Item(ItemCount).SourceUrl = EscapeCharacters(tRSSReader.GetAttribute("url"))

                    End If

                End If

            Loop

        Catch

            ' Any exception, including malformed XML or a bad number, ends the parse. Fields
            ' filled up to that point stay filled.
            ParseRSSFeedError = True

            InstanceReferences.FunctionsClass.SaveLoadSettingsFunctions.SaveSettings.SaveEntryToLOGFile("*** Error ***" & vbCr & _
                                                                                                        "Error: (" & Err.Number & ") " & Err.Description & vbCr & _
                                                                                                   "URL: " & URL & vbCr & _
                                                                                                   "Caller: " & Caller & vbCr & _
                                                                                                   "Source: RSS.Functions.Parser.ParseRSSFeed")

        Finally

            ' The reader is closed first, because an open reader holds the file and the delete
            ' below would fail.
            If tRSSReader Is Nothing = False Then tRSSReader.Close()

            Try

                ' The input file is deleted whether it was downloaded or supplied by the caller.
                ' Delete errors are ignored.
                Dim dFile As New System.IO.FileInfo(InputFile)

                dFile.Delete()

            Catch

            End Try

        End Try

    End Function

    ''' <summary>
    ''' Tries progressively looser forms of the string and never throws. If nothing parses, the
    ''' current time is returned. The output uses the runtime's general date format for the current
    ''' culture.
    ''' </summary>
    Public Function FormatDateString(ByVal DateString As String) As String

        ' Removes the space before a numeric zone offset, so "04:00:00 -0500" becomes
        ' "04:00:00-0500" before the first parse attempt.
        DateString = Replace(DateString, " +", "+")
        DateString = Replace(DateString, " -", "-")

        Try

            FormatDateString = FormatDateTime(DateString, DateFormat.GeneralDate)

        Catch

            ' Posible future correction to system time ;-)
            DateString = Replace(DateString, " AST", "-4")
            ' Named zones become hour offsets, for example " EST" becomes "-5". Only the
            ' abbreviations listed here are handled.
            DateString = Replace(DateString, " EST", "-5")
            DateString = Replace(DateString, " EDT", "-4")
            DateString = Replace(DateString, " CST", "-6")
            DateString = Replace(DateString, " CDT", "-5")
            DateString = Replace(DateString, " CET", "+1")
            DateString = Replace(DateString, " EET", "+2")
            DateString = Replace(DateString, " MST", "-7")
            DateString = Replace(DateString, " MDT", "-6")
            DateString = Replace(DateString, " PST", "-8")
            DateString = Replace(DateString, " PDT", "-7")

            Try

                FormatDateString = FormatDateTime(DateString, DateFormat.GeneralDate)

            Catch

                ' Drops everything up to the first comma, such as a leading weekday name. With no
                ' comma InStr returns 0 and Mid starts at 1, so the string is unchanged.
                DateString = Mid(DateString, InStr(DateString, ",") + 1)

                Try

                    FormatDateString = FormatDateTime(DateString, DateFormat.GeneralDate)

                Catch

                    ' The last resort stamps the current time, so an unparseable date still yields
                    ' a valid value.
                    FormatDateString = FormatDateTime(Now, DateFormat.GeneralDate)

                End Try

            End Try

        End Try

    End Function

    ''' <summary>
    ''' Returns OutputFile on success. On failure it returns Nothing, sets ConvertATOMToRSSError
    ''' and logs the error.
    ''' </summary>
    Public Function ConvertATOMToRSS(ByVal InputFile As String, ByVal OutputFile As String, ByVal Caller As String)

        ' Converts an Atom file into RSS using an XSL stylesheet that ships with the application,
        ' so ParseRSSFeed can read both formats the same way.
        Dim xslt As New System.Xml.Xsl.XslTransform
        Dim xsettings As New System.Xml.XmlReaderSettings

        xsettings.DtdProcessing = System.Xml.DtdProcessing.Parse
        ' With no resolver, DTDs are parsed but no external resources are fetched.
        xsettings.XmlResolver = Nothing

        ConvertATOMToRSSError = False

        Try

            ' The stylesheet is loaded from the Modules folder under the executable's directory;
            ' if that file is missing, Load throws and the Catch handles it.
            xslt.Load(Application.StartupPath & "\Modules\Atom-2-RSS.xsl")
            Using xreader As System.Xml.XmlReader = System.Xml.XmlReader.Create(InputFile, xsettings)

                Dim xdocument As New System.Xml.XPath.XPathDocument(xreader)

                ' FileMode.Create overwrites any existing output file. Both Using blocks close
                ' their files before the path is returned to the caller, which then reopens it.
                Using xoutput As New System.IO.FileStream(OutputFile, System.IO.FileMode.Create)

                    xslt.Transform(xdocument, Nothing, xoutput, Nothing)

                End Using

            End Using

            ConvertATOMToRSS = OutputFile

        Catch

            ConvertATOMToRSSError = True

            InstanceReferences.FunctionsClass.SaveLoadSettingsFunctions.SaveSettings.SaveEntryToLOGFile("*** Error ***" & vbCr & _
                                                                                                        "Error: (" & Err.Number & ") " & Err.Description & vbCr & _
                                                                                                   "Caller: " & Caller & vbCr & _
                                                                                                   "Source: RSS.Functions.Parser.ConvertATOMToRSS")

        End Try

    End Function

    ''' <summary>
    ''' Only the apostrophe and quote entities listed here are changed; every other entity passes
    ''' through untouched.
    ''' </summary>
    Public Function EscapeCharacters(ByVal XMLReaderValue As String) As String

        ' Every apostrophe form ends as a plain apostrophe, and &quot; becomes a plain double
        ' quote. The values are shown as they are; doubling apostrophes for SQL is DB's work.
        XMLReaderValue = Replace(XMLReaderValue, "&amp;#39;", "'")
        XMLReaderValue = Replace(XMLReaderValue, "&#39;", "'")
        XMLReaderValue = Replace(XMLReaderValue, "&#039;", "'")
        XMLReaderValue = Replace(XMLReaderValue, "&apos;", "'")
        XMLReaderValue = Replace(XMLReaderValue, "&quot;", """")

        Return XMLReaderValue

    End Function

End Class

Public Class Download

    Public DownloadXMLFileError As Boolean
    Public DownloadFavIconError As Boolean

    Public Sub New()

        InstanceReferences.DownloadClass = Me

    End Sub

    ''' <summary>
    ''' Downloads a feed into a temp file and returns that file's path. The path is returned even on
    ''' failure, so callers must check DownloadXMLFileError before opening it.
    ''' </summary>
    Public Function DownloadXMLFile(ByVal URL As String, ByVal Caller As String) As String

        Dim cDownload As New System.Net.WebClient
        Dim str_OutputFile As String

        DownloadXMLFileError = False

        ' The name holds only the current seconds (00 to 59), so calls at the same second of any
        ' minute reuse the same file.
        str_OutputFile = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WelnoTro\Temp.Feed." & Format(Now, "ss") & ".xml"

        Try

            cDownload.Headers.Add("user-agent", "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.1; .NET CLR 1.0.3705;)")
            ' Only WebException is caught below; any other exception type goes up to the caller.
            cDownload.DownloadFile(URL, str_OutputFile)

        Catch ex As Net.WebException

            DownloadXMLFileError = True

            InstanceReferences.FunctionsClass.SaveLoadSettingsFunctions.SaveSettings.SaveEntryToLOGFile("*** Error ***" & vbCr & _
                                                                                                     "Error: (" & Err.Number & ") " & Err.Description & vbCr & _
                                                                                                     "Details:" & vbCr & _
                                                                                                     "-" & URL & vbCr & _
                                                                                                     "-" & ex.Message & vbCr & _
                                                                                                     "-" & ex.Source & _
                                                                                                     "-" & vbCr & _
                                                                                                     "Caller: " & Caller & vbCr & _
                                                                                                     "Source: RSS.Functions.Download.DownloadXMLFile")

        End Try

        cDownload = Nothing

        ' On failure this path may not exist or may hold partial data, which is why the flag must
        ' be checked.
        Return str_OutputFile

    End Function

    ''' <summary>
    ''' Downloads the site icon for a channel into the icon cache, named by ChannelID. Failure is
    ''' reported only through DownloadFavIconError; nothing is logged.
    ''' </summary>
    Public Sub DownloadFavIcon(ByVal ChannelID As Integer, ByVal ChannelUrl As String, ByVal Caller As String)

        Dim cDownload As New System.Net.WebClient

        DownloadFavIconError = False

        ' Built outside the Try, so a malformed ChannelUrl throws UriFormatException to the caller
        ' instead of setting the flag.
        Dim dUri As New Uri(ChannelUrl)

        Dim str_OutputFile As String
        Dim str_FavIconUrl As String

        str_FavIconUrl = "http://" & dUri.Host & "/favicon.ico"

        Try

            cDownload.Headers.Add("user-agent", "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.1; .NET CLR 1.0.3705;)")
            ' An existing icon for the same ChannelID is overwritten.
            str_OutputFile = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WelnoTro\Cache\ChannelIcons\" & ChannelID & ".ico"
            cDownload.DownloadFile(str_FavIconUrl, str_OutputFile)

        Catch ex As Net.WebException

            DownloadFavIconError = True

        End Try

    End Sub

End Class

''' <summary>
''' Global handles filled by the constructors above. ParseRSSFeed relies on DownloadClass and
''' FunctionsClass, so a Functions object must exist before parsing.
''' </summary>
Module InstanceReferences

    Friend FunctionsClass As Functions
    Friend ParserClass As Parser
    Friend DownloadClass As Download
    Friend StructuresClass As Structures

End Module
