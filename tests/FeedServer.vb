Imports System.Net
Imports System.Threading

''' <summary>
''' Serves feeds and pages on 127.0.0.1 for the tests: each path answers with the text set for it
''' in Pages, any other path with 404. Dispose stops it.
''' </summary>
Public Class FeedServer
    Implements IDisposable

    ''' <summary>
    ''' Maps a request path such as /first.xml to its body. The test thread writes entries while the
    ''' worker thread reads them, hence the concurrent dictionary.
    ''' </summary>
    Public Pages As New Collections.Concurrent.ConcurrentDictionary(Of String, String)
    Public ReadOnly BaseUrl As String
    Private Listener As New HttpListener

    Public Sub New()
        ' Binding port 0 lets the system pick a free loopback port. The probe is stopped at once
        ' so the HttpListener can take that same port.
        Dim Probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        Probe.Start()
        Dim Port As Integer = CType(Probe.LocalEndpoint, IPEndPoint).Port
        Probe.Stop()
        BaseUrl = "http://127.0.0.1:" & Port
        Listener.Prefixes.Add(BaseUrl & "/")
        Listener.Start()
        ' A background thread does not keep the test process alive after the tests end.
        Dim Worker As New Thread(AddressOf Serve)
        Worker.IsBackground = True
        Worker.Start()
    End Sub

    Private Sub Serve()
        ' Dispose stops the listener, which makes the blocked GetContext throw. The empty Catch
        ' swallows that, and the loop then ends because IsListening is False. A failure while
        ' answering any other request is dropped too, and the next request is awaited.
        Do While Listener.IsListening
            Try
                Dim Context As HttpListenerContext = Listener.GetContext()
                Dim Body As String = Nothing
                If Pages.TryGetValue(Context.Request.Url.AbsolutePath, Body) Then
                    Dim Data As Byte() = Text.Encoding.UTF8.GetBytes(Body)
                    ' A body containing <html is sent as text/html and anything else as text/xml.
                    ' The page-discovery test needs its site page to take the first branch.
                    Context.Response.ContentType = If(Body.Contains("<html"), "text/html", "text/xml")
                    Context.Response.OutputStream.Write(Data, 0, Data.Length)
                Else
                    Context.Response.StatusCode = 404
                End If
                Context.Response.Close()
            Catch
            End Try
        Loop
    End Sub

    Public Function Url(ByVal Path As String) As String
        Return BaseUrl & Path
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Listener.Stop()
            Listener.Close()
        Catch
        End Try
    End Sub

End Class

''' <summary>The per-user folder that the program keeps its files in, under the test's HOME.</summary>
Public Module TestFolders

    Public Function UserFolder() As String
        Dim Folder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "WelnoTro")
        IO.Directory.CreateDirectory(Folder)
        Return Folder
    End Function

    ''' <summary>
    ''' A new user folder holding a copy of the shipped _Default folder, as the first run leaves it, and
    ''' no saved settings.
    ''' </summary>
    Public Function ResetUserFolder() As String
        ' UserFolder creates the folder first, so the recursive Delete never meets a missing
        ' folder. Passing False to DeleteSubKeyTree makes a missing settings key no error either.
        Dim Folder As String = UserFolder()
        IO.Directory.Delete(Folder, True)
        CopyFolder(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "_Default"), Folder)
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\WelnoTro", False)
        Return Folder
    End Function

    Private Sub CopyFolder(ByVal Source As String, ByVal Target As String)
        IO.Directory.CreateDirectory(Target)
        For Each SourceFile As String In IO.Directory.GetFiles(Source)
            IO.File.Copy(SourceFile, IO.Path.Combine(Target, IO.Path.GetFileName(SourceFile)), True)
        Next
        For Each SourceFolder As String In IO.Directory.GetDirectories(Source)
            CopyFolder(SourceFolder, IO.Path.Combine(Target, IO.Path.GetFileName(SourceFolder)))
        Next
    End Sub

    ''' <summary>
    ''' Joins every .log file at the top of the user folder, in the order GetFiles returns them.
    ''' Gives an empty string when there are none.
    ''' </summary>
    Public Function LogText() As String
        Dim Text As String = ""
        For Each LogFile As String In IO.Directory.GetFiles(UserFolder(), "*.log")
            Text &= IO.File.ReadAllText(LogFile)
        Next
        Return Text
    End Function

    ''' <summary>
    ''' Title, Items and Extra go in unescaped, so callers write XML entities themselves, as with
    ''' &amp;apos; in the apostrophe test.
    ''' </summary>
    Public Function RssFeed(ByVal Title As String, ByVal Items As String, Optional ByVal Extra As String = "") As String
        Return "<?xml version=""1.0""?><rss version=""2.0""><channel><title>" & Title & "</title><link>http://127.0.0.1/news/</link>" &
               "<description>About " & Title & "</description>" & Extra & Items & "</channel></rss>"
    End Function

    ''' <summary>
    ''' The item's link is built from its title. Extra, such as an enclosure element, follows
    ''' pubDate inside the item.
    ''' </summary>
    Public Function RssItem(ByVal Title As String, ByVal PubDate As String, Optional ByVal Extra As String = "", Optional ByVal Category As String = "General") As String
        Return "<item><title>" & Title & "</title><link>http://127.0.0.1/news/" & Title & "</link><description>Text of " & Title &
               "</description><category>" & Category & "</category><pubDate>" & PubDate & "</pubDate>" & Extra & "</item>"
    End Function

End Module
