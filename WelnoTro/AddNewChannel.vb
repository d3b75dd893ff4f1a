' Runs a wizard dialog that adds a news feed, either from a feed URL the user types or by scanning
' a web page for feed links. The Next handler acts as a state machine keyed by CurrentWizardPanel
' (a name prefix per path) and CurrentWizardStep. ShowWizardPanel moves the step and shows the
' panel named prefix plus step. The feed path checks the URL, then saves it with a title and
' category, then finishes. The website path fills a list with SearchWebfeedsOnWebsite and hands
' the chosen URL to the feed path, while a timer copies URLs from the clipboard into the active
' text box on step 1.
Imports System.Net
Imports System.IO
Imports System.Text

Partial Class AddNewChannel

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Shared wizard state read by the Next handler, ShowWizardPanel and the clipboard timer. Step
    ''' 0 is the page where the path is chosen, since Next at step 0 reads the option buttons; panel
    ''' names join prefix and step, so prefix ANC_pnlWizardControlOption1_ at step 2 shows
    ''' ANC_pnlWizardControlOption1_2.
    ''' </summary>
    Dim CurrentWizardPanel As String, CurrentWizardStep As Integer = 0
    Private Sub AddNewChannel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The icon comes from a resource embedded in the assembly of this form's type, not from a
        ' file on disk.
        Me.Icon = New System.Drawing.Icon(Me.GetType, "AppIcon.ico")
    End Sub
    ''' <summary>
    ''' Escape and Enter run the Cancel and Next handlers directly, but only while those buttons are
    ''' enabled, so keys cannot bypass a button the wizard has disabled during work or on the final
    ''' page.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal KeyData As System.Windows.Forms.Keys) As Boolean
        'Sends keyboard codes to various default controls
        If KeyData = Keys.Escape Then
            If ANC_cmdCancelButton.Enabled Then ANC_cmdCancelButton_Click("", EventArgs.Empty)
        ElseIf KeyData = Keys.Enter Then
            If ANC_cmdNextButton.Enabled Then ANC_cmdNextButton_Click("", EventArgs.Empty)
        Else
            ' Tab, the arrow keys and the rest move the focus as in any dialog.
            Return MyBase.ProcessDialogKey(KeyData)
        End If
    End Function
    Private Sub ANC_lblHelpLink_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ANC_lblHelpLink.LinkClicked
        ' Any failure to start the browser is discarded, so the click then does nothing.
        On Error Resume Next
        Process.Start("http://www.newsreader-help.example/Support/HowTo/FindWebfeeds.php")
    End Sub
    Private Sub ANC_lblUnableToFindWebfeedsLink_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ANC_lblUnableToFindWebfeedsLink.LinkClicked
        ' Step 6 matches the wizard: with no feeds found the user is on step 2 of the website
        ' path, and two Previous clicks return to step 0.
        MsgBox("WelnoTro was unable to find any webfeeds on this website!" & vbCr & vbCr & _
        "This website might not support auto-discovery of webfeeds." & vbCr & _
        "How to find webfeeds on this website manually?" & vbCr & vbCr & _
        "In your browser:" & vbCr & _
        "1. Visit the website..." & vbCr & _
        "2. Scroll to the end of the website" & vbCr & _
        "3. Look for XML/RSS images (mostly orange) or hyperlinks" & vbCr & _
        "4. Right click the image or hyperlink" & vbCr & _
        "5. Select 'Copy Shortcut' from the context menu" & vbCr & vbCr & _
        "In WelnoTro:" & vbCr & _
        "6. Click the 'Previous' button twice" & vbCr & _
        "7. Select the first option (Enter the URL of a webfeed)" & vbCr & _
        "8. Follow the instructions as shown on-screen..." _
        , MsgBoxStyle.Information)
    End Sub
    Private Sub ANC_cmdPreviousButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ANC_cmdPreviousButton.Click
        ' Going back one step also restores the Next caption and enables Next, see
        ' ShowWizardPanel.
        ShowWizardPanel(True)
    End Sub
    Private Sub ANC_cmdNextButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ANC_cmdNextButton.Click
        ' The caption is Finish only on step 3 of the feed path. The main window's category list
        ' is reloaded and set to the category chosen here, then the new channel is found by URL
        ' and selected.
        If ANC_cmdNextButton.Text = "&Finish" Then
            InstanceReferences.ImportDataClass.PlaceCategoryListIntoComboBox(InstanceReferences.MainWindowClass.ChannelCategoriesCombo)
            InstanceReferences.MainWindowClass.ChannelCategoriesCombo.SelectedIndex = ANC_cmbChooseFeedCategory.SelectedIndex
            Dim i As Integer
            ' The channel array is walked from index 1 and its entries line up with list items one
            ' lower, so a match at array index 4 selects list item 3.
            For i = 1 To UBound(InstanceReferences.MainWindowClass.DBFunctions.RetrieveData.ChannelListArray)
                If InstanceReferences.MainWindowClass.DBFunctions.RetrieveData.ChannelListArray(i).ChannelURL = ANC_txtEnterFeedURL.Text Then
                    InstanceReferences.MainWindowClass.ChannelList.Items(i - 1).Selected = True
                    Exit For
                End If
            Next
            ' The form closes, and no branch below handles step 3, so nothing else runs.
            ANC_cmdCancelButton_Click(sender, e)
        End If
        If ANC_optEnterURL.Checked Then
            'Go to first panel (Enter URL of Feed)
            CurrentWizardPanel = "ANC_pnlWizardControlOption1_"
            If CurrentWizardStep = 0 Then
                ShowWizardPanel(False)
                ANC_txtEnterFeedURL.Focus()
                ANC_txtEnterFeedURL.SelectAll()
                ' The clipboard timer starts only once a path is chosen; it fills the text box
                ' only while the step is 1.
                ANC_CheckForUrlsTimer.Enabled = True
            ElseIf CurrentWizardStep = 1 Then
                If Mid(ANC_txtEnterFeedURL.Text, 1, 7) <> "http://" And Mid(ANC_txtEnterFeedURL.Text, 1, 8) <> "https://" And Mid(ANC_txtEnterFeedURL.Text, 1, 2) <> "\\" Then ANC_txtEnterFeedURL.Text = "http://" & ANC_txtEnterFeedURL.Text
                ANC_lblConnecting.Visible = True
                ANC_cmdNextButton.Enabled = False
                ' Lets the Connecting label paint and the disabled button show before the blocking
                ' call below.
                Application.DoEvents()
                ' Called with an empty title, category 0 and False, and followed by reading the
                ' parsed channel title, so this pass fetches and parses the feed before the user
                ' names it.
                InstanceReferences.MainWindowClass.DBFunctions.ManageFeeds.AddNewChannel(ANC_txtEnterFeedURL.Text, "", 0, False, "ReaderApp.MainWindow.AddNewChannel.ANC_NextButton1")
                ANC_lblConnecting.Visible = False
                ANC_cmdNextButton.Enabled = True
                ' On failure the step stays at 1 so the user can correct the URL and press Next
                ' again.
                If InstanceReferences.MainWindowClass.DBFunctions.ManageFeeds.AddNewChannelError Then
                    MsgBox("WelnoTro was unable to retrieve this webfeed!" & vbCr & vbCr & "Possible Causes:" & vbCr & "-Your Internet Connection is unavailable." & vbCr & "-The entered URL is unavailable at the moment." & vbCr & "-The format of this webfeed is unsupported.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical)
                    ANC_txtEnterFeedURL.Focus()
                Else
                    Dim i As Integer
                    ANC_txtEnterFeedTitle.Text = InstanceReferences.MainWindowClass.DBFunctions.ManageFeeds.RSSFunctions.Parser.Channel.Title
                    ANC_cmbChooseFeedCategory.Items.Clear()
                    ' The category list is copied from the main window so the indices match, and
                    ' the main window's current category is preselected.
                    For i = 0 To InstanceReferences.MainWindowClass.ChannelCategoriesCombo.Items.Count - 1
                        ANC_cmbChooseFeedCategory.Items.Add(InstanceReferences.MainWindowClass.ChannelCategoriesCombo.Items(i))
                    Next
                    ANC_cmbChooseFeedCategory.SelectedIndex = InstanceReferences.MainWindowClass.ChannelCategoriesCombo.SelectedIndex
                    ShowWizardPanel(False)
                End If
            ElseIf CurrentWizardStep = 2 Then
                ANC_cmdNextButton.Enabled = False
                Application.DoEvents()
                ' Both title and category are required; the button is re-enabled before leaving so
                ' the user can retry on the same page.
                If ANC_txtEnterFeedTitle.Text = "" Or ANC_cmbChooseFeedCategory.SelectedIndex = -1 Then
                    MsgBox("Please, specify a Title and/or Category first!", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation)
                    ANC_cmdNextButton.Enabled = True
                    Exit Sub
                End If
                ' The category array is one-based relative to the combo box, so combo index 0 maps
                ' to array element 1. The feed is now stored with True and the chosen title and
                ' category.
                InstanceReferences.MainWindowClass.DBFunctions.ManageFeeds.AddNewChannel(ANC_txtEnterFeedURL.Text, ANC_txtEnterFeedTitle.Text, InstanceReferences.MainWindowClass.DBFunctions.RetrieveData.CategoryListArray(ANC_cmbChooseFeedCategory.SelectedIndex + 1).CategoryID, True, "ReaderApp.MainWindow.AddNewChannel.ANC_NextButton2")
                ANC_cmdNextButton.Enabled = True
                If InstanceReferences.MainWindowClass.DBFunctions.ManageFeeds.AddNewChannelError Then
                    MsgBox("WelnoTro was unable to add this webfeed!" & vbCr & vbCr & "Possible Causes:" & vbCr & "-The webfeed already exists." & vbCr & "-The title contains invalid characters.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical)
                Else
                    ' This advances to step 3, where ShowWizardPanel turns Next into Finish and
                    ' disables Previous and Cancel.
                    ShowWizardPanel(False)
                End If
            End If
        ElseIf ANC_optCheckWebsite.Checked Then
            CurrentWizardPanel = "ANC_pnlWizardControlOption2_"
            If CurrentWizardStep = 0 Then
                ShowWizardPanel(False)
                ANC_txtEnterWebsiteURL.Focus()
                ANC_txtEnterWebsiteURL.SelectAll()
                ANC_CheckForUrlsTimer.Enabled = True
            ElseIf CurrentWizardStep = 1 Then
                ' Same scheme rule as the feed URL box.
                If Mid(ANC_txtEnterWebsiteURL.Text, 1, 7) <> "http://" And Mid(ANC_txtEnterWebsiteURL.Text, 1, 8) <> "https://" And Mid(ANC_txtEnterWebsiteURL.Text, 1, 2) <> "\\" Then ANC_txtEnterWebsiteURL.Text = "http://" & ANC_txtEnterWebsiteURL.Text
                ANC_lblSearchingWebsite.Visible = True
                ANC_cmdNextButton.Enabled = False
                Application.DoEvents()
                SearchWebfeedsOnWebsite(ANC_txtEnterWebsiteURL.Text)
                ANC_lblSearchingWebsite.Visible = False
                ANC_cmdNextButton.Enabled = True
                ' On a failed download the search has already shown its message and focused the
                ' box, so the wizard stays on step 1.
                If SearchWebfeedsOnWebsiteError = False Then
                    ' With nothing found the list is hidden, help text shown and Next disabled,
                    ' leaving only Previous and Cancel.
                    If ANC_lvwWebfeedsFound.Items.Count = 0 Then
                        ANC_lblUnableToFindWebfeeds.Visible = True
                        ANC_lblUnableToFindWebfeedsLink.Visible = True
                        ANC_lvwWebfeedsFound.Visible = False
                        ANC_cmdNextButton.Enabled = False
                    Else
                        ANC_lblUnableToFindWebfeeds.Visible = False
                        ANC_lblUnableToFindWebfeedsLink.Visible = False
                        ANC_lvwWebfeedsFound.Visible = True
                    End If
                    ShowWizardPanel(False)
                End If
            ElseIf CurrentWizardStep = 2 Then
                ' The chosen feed is handed to the feed path. The step is forced to 1 and the
                ' panels swapped by hand, so the recursive Next call below runs the feed path's
                ' step 1 check, which then advances to its step 2.
                If ANC_lvwWebfeedsFound.SelectedIndices.Count > 0 Then
                    ANC_optEnterURL.Checked = True
                    CurrentWizardPanel = "ANC_pnlWizardControlOption1_"
                    CurrentWizardStep = 1
                    ANC_pnlWizardControlOption2_2.Visible = False
                    ANC_pnlWizardControlOption1_1.Visible = True
                    ' Sub-item 1 holds the URL column added by SearchWebfeedsOnWebsite.
                    ANC_txtEnterFeedURL.Text = ANC_lvwWebfeedsFound.Items(ANC_lvwWebfeedsFound.SelectedItems(0).Index).SubItems(1).Text
                    ANC_cmdNextButton_Click(sender, e)
                Else
                    MsgBox("Please, select a webfeed first!", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation)
                End If
            End If
        End If
    End Sub
    Private Sub ANC_cmdCancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ANC_cmdCancelButton.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The step moves first, then every panel tagged WizardControl is hidden except the one named
    ''' prefix plus step. Step 3 of the feed path is the end page; the website path never reaches
    ''' step 3 because its step 2 switches to the feed path.
    ''' </summary>
    Private Sub ShowWizardPanel(ByVal PreviousStep As Boolean)
        Dim objControl As Control
        If PreviousStep Then
            CurrentWizardStep = CurrentWizardStep - 1
        Else
            CurrentWizardStep = CurrentWizardStep + 1
        End If
        For Each objControl In Me.Controls
            If TypeOf objControl Is Panel And objControl.Tag = "WizardControl" Then
                If objControl.Name <> CurrentWizardPanel & CurrentWizardStep Then
                    objControl.Visible = False
                Else
                    objControl.Visible = True
                End If
            End If
        Next
        If PreviousStep Then
            ANC_cmdNextButton.Text = "&Next"
            ANC_cmdNextButton.Enabled = True
        End If
        If PreviousStep = False Then
            ANC_cmdPreviousButton.Enabled = True
        End If
        If CurrentWizardStep = 0 Then
            ANC_cmdPreviousButton.Enabled = False
        End If
        If CurrentWizardPanel = "ANC_pnlWizardControlOption1_" And CurrentWizardStep = 3 Then
            ANC_cmdPreviousButton.Enabled = False
            ANC_cmdNextButton.Text = "&Finish"
            ANC_cmdCancelButton.Enabled = False
        End If
    End Sub
    Dim SearchWebfeedsOnWebsiteError As Boolean
    ''' <summary>
    ''' Downloads the page as text in the system's default encoding, then scans each &lt;link tag
    ''' for RSS or Atom types and adds title and URL rows to the list. The error flag tells the Next
    ''' handler whether the download worked; a parse failure only ends the scan.
    ''' </summary>
    Public Sub SearchWebfeedsOnWebsite(ByVal URL As String)
        Dim WC As New WebClient, Webpage As Stream, WebpageContent As String, PartOfWebpage As String, CloseChar As Integer, FoundItem As ListViewItem, StreamReader As StreamReader
        SearchWebfeedsOnWebsiteError = False
        ANC_lvwWebfeedsFound.Items.Clear()
        Try
            ' Sends a browser-like user-agent header with the request.
            WC.Headers.Add("user-agent", "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.1; .NET CLR 1.0.3705;)")
            Webpage = WC.OpenRead(URL)
            StreamReader = New StreamReader(Webpage, Encoding.Default)
            WebpageContent = StreamReader.ReadToEnd
        Catch
            MsgBox("WelnoTro was unable to connect to this website!" & vbCr & vbCr & "Possible Causes:" & vbCr & "-Your Internet Connection is unavailable." & vbCr & "-The entered URL is unavailable at the moment.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical)
            ANC_txtEnterWebsiteURL.Focus()
            ' Set before leaving so the Next handler keeps the wizard on step 1.
            SearchWebfeedsOnWebsiteError = True
            Exit Sub
        Finally
            ' The page is read whole, so the connection is released here, read or not.
            If Not (StreamReader Is Nothing) Then StreamReader.Close()
            If Not (Webpage Is Nothing) Then Webpage.Close()
            WC.Dispose()
        End Try
        Try
            ' With no <link in the page, InStr gives 0 and Mid with start 0 throws, so the empty
            ' Catch ends the scan with an empty list.
            Dim TitlePosition, URLPosition As Integer, CompleteChannelTitle, CompleteChannelUrl As String, CharPosition As Integer = InStr(WebpageContent, "<link")
            Do
                PartOfWebpage = Mid(WebpageContent, CharPosition)
                ' The tag is cut after its first >; with no > left, CloseChar is 0 and the tag
                ' becomes empty, so nothing matches.
                CloseChar = InStr(PartOfWebpage, ">")
                PartOfWebpage = Mid(PartOfWebpage, 1, CloseChar)
                If InStr(PartOfWebpage, "application/rss+xml") > 0 Or InStr(PartOfWebpage, "application/atom+xml") > 0 Then
                    'Search for title
                    TitlePosition = InStr(PartOfWebpage, "title=")
                    ' The offset of 7 skips the six characters of title= plus the opening quote.
                    ' The value ends at the next quote of the kind that opened it; a tag without
                    ' title= gives "Unknown".
                    CompleteChannelTitle = Mid(PartOfWebpage, TitlePosition + 7)
                    If TitlePosition = 0 Then
                        CompleteChannelTitle = "Unknown"
                    ElseIf Mid(PartOfWebpage, TitlePosition + 6, 1) = "'" And InStr(CompleteChannelTitle, "'") > 0 Then
                        CompleteChannelTitle = Mid(CompleteChannelTitle, 1, InStr(CompleteChannelTitle, "'") - 1)
                    ElseIf InStr(CompleteChannelTitle, """") > 0 Then
                        CompleteChannelTitle = Mid(CompleteChannelTitle, 1, InStr(CompleteChannelTitle, """") - 1)
                    Else
                        CompleteChannelTitle = "Unknown"
                    End If
                    'Search for URL
                    URLPosition = InStr(PartOfWebpage, "href=")
                    CompleteChannelUrl = Mid(PartOfWebpage, URLPosition + 6)
                    If InStr(CompleteChannelUrl, "'") > 0 Then
                        CompleteChannelUrl = Mid(CompleteChannelUrl, 1, InStr(CompleteChannelUrl, "'") - 1)
                    ElseIf InStr(CompleteChannelUrl, """") > 0 Then
                        CompleteChannelUrl = Mid(CompleteChannelUrl, 1, InStr(CompleteChannelUrl, """") - 1)
                    Else
                        CompleteChannelUrl = "http://"
                    End If
                    ' A root-relative href is appended to the typed URL's scheme and host.
                    If CompleteChannelUrl.StartsWith("/") Then CompleteChannelUrl = New Uri(URL).GetLeftPart(UriPartial.Authority) & CompleteChannelUrl
                    If CompleteChannelUrl <> "http://" Then
                        FoundItem = ANC_lvwWebfeedsFound.Items.Add(CompleteChannelTitle)
                        FoundItem.SubItems.Add(CompleteChannelUrl)
                    End If
                End If
                ' Dropping text up to and including the current < makes the next InStr find the
                ' following <link; with <link at position 10, the text keeps from position 11. The
                ' loop ends when none remains.
                WebpageContent = Mid(WebpageContent, CharPosition + 1)
                CharPosition = InStr(WebpageContent, "<link")
            Loop While CharPosition > 0
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Last clipboard URL copied into a box; the same clipboard text is not copied again, so the
    ''' user's edits to the box are not overwritten on every tick.
    ''' </summary>
    Dim PreviousURL As String
    Private Sub ANC_CheckForUrlsTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ANC_CheckForUrlsTimer.Tick
        Dim URLClipboard As String, IsValidFeed As Boolean
        Try
            URLClipboard = Clipboard.GetDataObject.GetData(DataFormats.Text)
            If Mid(URLClipboard, 1, 7) = "http://" Then
                IsValidFeed = True
            ElseIf Mid(URLClipboard, 1, 4) = "www." Then
                URLClipboard = "http://" & URLClipboard
                IsValidFeed = True
            ElseIf Mid(URLClipboard, 1, 2) = "\\" Then
                IsValidFeed = True
            End If
            If IsValidFeed And PreviousURL <> URLClipboard Then
                If ANC_optEnterURL.Checked And CurrentWizardStep = 1 Then
                    ANC_txtEnterFeedURL.Text = URLClipboard
                ElseIf ANC_optCheckWebsite.Checked And CurrentWizardStep = 1 Then
                    ANC_txtEnterWebsiteURL.Text = URLClipboard
                End If
                PreviousURL = URLClipboard
            End If
        Catch
        End Try
    End Sub
End Class
