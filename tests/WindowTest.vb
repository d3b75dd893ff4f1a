Imports Xunit
Imports System.Windows.Forms
Imports WelnoTro
Imports NETXP.Controls.Bars

''' <summary>MainWindow as the start builds it, on a user folder that the first run has filled.</summary>
Public MustInherit Class WindowTest
    Implements IDisposable

    ''' <summary>
    ''' Field initializers run in order for each test instance, so the user folder is reset before
    ''' the server and the dialog answers are created.
    ''' </summary>
    Protected ReadOnly Folder As String = ResetUserFolder()
    Protected ReadOnly Server As New FeedServer
    ''' <summary>
    ''' The trial dialog that appears at start is answered by clicking its start button.
    ''' </summary>
    Protected ReadOnly Answers As Dialogs = New Dialogs().WhenShown(Of TrialInformation)(Sub(t) t.OI_cmdStart.PerformClick())
    ''' <summary>
    ''' Window is set only by Start. Tests that never start leave it Nothing, which Dispose allows
    ''' for.
    ''' </summary>
    Protected Window As MainWindow

    Public Sub Dispose() Implements IDisposable.Dispose
        If Window IsNot Nothing AndAlso Not Window.IsDisposed Then Window.Close()
        Answers.Dispose()
        Server.Dispose()
    End Sub

    Protected Function Start() As MainWindow
        ' A second Start closes the earlier window first, so only one MainWindow is open at a
        ' time.
        If Window IsNot Nothing AndAlso Not Window.IsDisposed Then Window.Close()
        Window = New MainWindow
        Window.Show()
        Application.DoEvents()
        Return Window
    End Function

    ''' <summary>A category "News" with the channel /feed.xml (three items, or the items given), added before the start.</summary>
    Protected Sub AddNewsChannel(Optional ByVal Items As String = Nothing)
        ' When no items are given, the feed has three items, and only the second one carries an
        ' enclosure.
        Server.Pages("/feed.xml") = RssFeed("Daily", If(Items,
            RssItem("Winter", "Wed, 31 Dec 2025 10:00:00 GMT") &
            RssItem("January", "Mon, 05 Jan 2026 10:00:00 GMT", "<enclosure url=""http://127.0.0.1/a.mp3"" length=""1"" type=""audio/mpeg"" />", "Other") &
            RssItem("November", "Mon, 02 Nov 2026 10:00:00 GMT")))
        Dim Setup As New DB.Functions
        Setup.ManageFeeds.AddNewCategory("News")
        Setup.ManageFeeds.AddNewCategory("Sports")
        Setup.ManageFeeds.AddNewChannel(Server.Url("/feed.xml"), "Daily", 1, False, "Test")
        Setup.ManageFeeds.AddNewChannel(Server.Url("/feed.xml"), "Daily", 1, True, "Test")
    End Sub

    ''' <summary>Starts, then chooses the category News and the channel Daily.</summary>
    Protected Function StartInChannel(Optional ByVal Items As String = Nothing) As MainWindow
        AddNewsChannel(Items)
        Start()
        ' Index 0 is the first category added, News.
        Window.ChannelCategoriesCombo.SelectedIndex = 0
        ' Selecting the channel and pumping messages loads its items into the list before the test
        ' acts.
        Window.ChannelList.Items(0).Selected = True
        Application.DoEvents()
        Return Window
    End Function

    Protected Shared Sub Click(ByVal Item As CommandBarItem)
        ' PerformClick on the underlying tool item runs the command as a user click would, and
        ' DoEvents lets any posted work finish.
        Item.ToolItem.PerformClick()
        Application.DoEvents()
    End Sub

    Protected Shared Sub Click(ByVal Target As Control)
        ' Control.OnClick is protected, so reflection raises Click on controls that have no
        ' PerformClick.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    Protected Function Titles() As String()
        ' Column 1 holds the title.
        Return Window.ItemsList.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray()
    End Function

    Protected Function UnreadInDatabase() As Integer
        Dim Count As Integer = 0
        ' Counts come from the stored channel list rather than from the window's labels, so they
        ' show what was written to storage.
        Window.DBFunctions.RetrieveData.RetrieveChannelList(1, "Test")
        ' The loop starts at 1, leaving slot 0 out.
        For i As Integer = 1 To UBound(Window.DBFunctions.RetrieveData.ChannelListArray)
            Count += Window.DBFunctions.RetrieveData.ChannelListArray(i).UnreadItems
        Next
        Return Count
    End Function

End Class
