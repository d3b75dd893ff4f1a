' A three-step first-run wizard that prepares the per-user data folder, lets the user tick feed
' channels from ten categories, and then imports the ticked channels on a background thread. On
' load, a template folder is copied if missing, and each category array is filled from the bundled
' International.ini. The category combo then decides which array is shown in the checked list and
' which array ticks are written back to. CurrentCategory is the shared link: it is repointed
' whenever the combo changes, and the worker thread drives the combo through Invoke to walk every
' category in turn. The form only closes once the import has finished and Next shows Finish.
Option Explicit On 

Imports System.Threading

Public Class Welcome

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public INIFiles As INIFiles = New INIFiles

    ''' <summary>
    ''' One channel as read from the INI: Title and Link come from the Channel{n}T and Channel{n}U
    ''' keys, and Checked comes from Channel{n}C.
    ''' </summary>
    Structure sCategory
        Dim Title As String
        Dim Link As String
        Dim Checked As Boolean
    End Structure

    ''' <summary>
    ''' One array per category, indexed from 1; slot 0 is left at its default and is never shown or
    ''' imported.
    ''' </summary>
    Public News() As sCategory
    Public Business() As sCategory
    Public TechnologyAndScience() As sCategory
    Public ComputersAndInternet() As sCategory
    Public Entertainment() As sCategory
    Public CarsAndBikes() As sCategory
    Public Sport() As sCategory
    Public Downloads() As sCategory
    Public FunAndWeblogs() As sCategory
    Public Podcasts() As sCategory
    ''' <summary>
    ''' Wizard step shown, 0 to 2; step 2 is the import step.
    ''' </summary>
    Public CurrentWizardStep As Integer = 0
    ''' <summary>
    ''' Created with the form but only started from WW_cmdNext_Click on reaching step 2.
    ''' </summary>
    Public objThread As New Threading.Thread(AddressOf AddCategoriesAndChannels)
    ''' <summary>
    ''' Set by Cancel and checked by the worker after each channel; nothing here sets it back to
    ''' False.
    ''' </summary>
    Public stopThread As Boolean = False
    ''' <summary>
    ''' Refers to the same array as the category last shown in the list, not a copy, so ticks
    ''' written to News and the others are seen through it, and the worker reads the chosen channels
    ''' from it.
    ''' </summary>
    Public CurrentCategory As sCategory()

    ''' <summary>
    ''' Copies Source into Destination recursively. Files that fail to copy, including any that
    ''' already exist since CopyTo does not overwrite, are skipped silently, and any subfolder named
    ''' Webfeeds is left out at every depth.
    ''' </summary>
    Public Sub CopyDirectory(ByVal Source As String, ByVal Destination As String)
        Dim DirInfo As New IO.DirectoryInfo(Source)
        For Each File As IO.FileInfo In DirInfo.GetFiles()
            ' Destination is created only when the folder has at least one file; subfolder targets
            ' are created separately below.
            If Not IO.Directory.Exists(Destination) Then IO.Directory.CreateDirectory(Destination)
            Try
                File.CopyTo(IO.Path.Combine(Destination, File.Name))
            Catch exFile As Exception
            End Try
            ' Keeps the form painting during a long copy, since this runs on the UI thread from
            ' Welcome_Load.
            Application.DoEvents()
        Next

        For Each Dir As IO.DirectoryInfo In DirInfo.GetDirectories
            If Dir.Name = "Webfeeds" Then GoTo skip
            Dim destDir As String = IO.Path.Combine(Destination, Dir.Name)
            Try
                IO.Directory.CreateDirectory(destDir)
            Catch ex As Exception
            End Try
            CopyDirectory(Dir.FullName, destDir)
skip:
        Next
    End Sub

    ''' <summary>
    ''' Moves one step back or forward, then shows only the panel named WW_pnlWizardControl_ plus
    ''' the new step number among the form's direct Panel children tagged WizardControl. For
    ''' example, going forward from step 1 shows WW_pnlWizardControl_2 and hides the other tagged
    ''' panels.
    ''' </summary>
    Private Sub ShowWizardPanel(ByVal PreviousStep As Boolean)
        If PreviousStep Then
            CurrentWizardStep -= 1
        Else
            CurrentWizardStep += 1
        End If

        For Each crlControl As Control In Me.Controls
            If TypeOf crlControl Is Panel And crlControl.Tag = "WizardControl" Then
                If crlControl.Name <> "WW_pnlWizardControl_" & CurrentWizardStep Then
                    crlControl.Visible = False
                Else
                    crlControl.Visible = True
                End If
            End If
        Next

        If PreviousStep Then
            WW_cmdNext.Text = "&Next"
            WW_cmdNext.Enabled = True
        End If

        If Not PreviousStep Then
            WW_cmdPrevious.Enabled = True
        End If

        If CurrentWizardStep = 0 Then
            WW_cmdPrevious.Enabled = False
        End If

        ' At step 2 both buttons are locked; AddCategoriesAndChannels re-enables Next when the
        ' import ends, and the Finish text then lets Welcome_Closing allow the close.
        If CurrentWizardStep = 2 Then
            WW_cmdNext.Text = "&Finish"
            WW_cmdNext.Enabled = False
            WW_cmdPrevious.Enabled = False
        End If
    End Sub

    Private Sub Welcome_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = New Icon(Me.GetType(), "AppIcon.ico")

        Try
            ' The per-user folder under local application data is seeded from the _Default
            ' template only when it does not exist yet, so an existing folder is never refreshed.
            Dim DirInfo = New IO.DirectoryInfo(System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WelnoTro\")
            If Not DirInfo.Exists() Then
                Me.CopyDirectory(Application.StartupPath & "\_Default\", System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WelnoTro\")
            End If
        Catch
            MsgBox("Unable to create directory structure!" & vbCr & "Please, re-install WelnoTro...", MsgBoxStyle.Critical)
        End Try

        ' Channel lists are read from the install folder's International.ini, since CopyDirectory
        ' leaves Webfeeds out of the per-user copy.
        AddItemsToCategoryArray(News, "News")
        AddItemsToCategoryArray(Business, "Business")
        AddItemsToCategoryArray(TechnologyAndScience, "TechnologyAndScience")
        AddItemsToCategoryArray(ComputersAndInternet, "ComputersAndInternet")
        AddItemsToCategoryArray(Entertainment, "Entertainment")
        AddItemsToCategoryArray(CarsAndBikes, "CarsAndBikes")
        AddItemsToCategoryArray(Sport, "Sport")
        AddItemsToCategoryArray(Downloads, "Downloads")
        AddItemsToCategoryArray(FunAndWeblogs, "FunAndWeblogs")
        AddItemsToCategoryArray(Podcasts, "Podcasts")
        WW_TutorialBrowser.Navigate(Application.StartupPath & "\QuickTutorial\QuickTutorial1.htm")
    End Sub

    Private Sub Welcome_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Closing is cancelled unless Next both shows Finish and is enabled, which only happens
        ' after the import has run; at steps 0 and 1 the window cannot be closed.
        If WW_cmdNext.Text <> "&Finish" Or WW_cmdNext.Enabled = False Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    Private Sub WW_cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WW_cmdPrevious.Click
        Me.ShowWizardPanel(True)
    End Sub

    Private Sub WW_cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WW_cmdNext.Click
        If WW_cmdNext.Text = "&Finish" Then
            Me.Close()
        Else
            Me.ShowWizardPanel(False)
            ' Setting index 0 on step 1 fills the list with the News channels through
            ' WW_cmbCategories_SelectedIndexChanged when the index changes.
            If CurrentWizardStep = 1 Then
                WW_cmbCategories.SelectedIndex = 0
                WW_cmbCategories.Focus()
            ElseIf CurrentWizardStep = 2 Then
                WW_cmdCancel.Enabled = True
                WW_cmdCancel.Focus()
                ' Starts the import; from here the buttons stay locked until the worker finishes.
                objThread.Start()
            End If
        End If
    End Sub

    Private Sub WW_cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WW_cmdCancel.Click
        If CurrentWizardStep = 2 Then
            If MsgBox("Are you sure you would like to cancel?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                ' Only raises the flag; the worker stops after the channel in progress and then
                ' runs its normal closing block.
                stopThread = True
                WW_cmdCancel.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sizes the array from the Count key of the Category section, so its upper bound equals the
    ''' channel count, then fills slots 1 to Count. With Count 3, ReDim gives slots 0 to 3 and slots
    ''' 1 to 3 are filled; with Count 0 the loop does not run. A Count or C value that CInt or CBool
    ''' cannot convert throws an exception.
    ''' </summary>
    Public Sub AddItemsToCategoryArray(ByRef CategoryArray As sCategory(), ByVal Category As String)
        ReDim CategoryArray(CInt(INIFilesClass.ReadFromINI(Application.StartupPath & "\_Default\Webfeeds\International.ini", Category, "Count", "0")))
        Dim intLoop As Integer

        For intLoop = 1 To UBound(CategoryArray)
            CategoryArray(intLoop).Title = INIFilesClass.ReadFromINI(Application.StartupPath & "\_Default\Webfeeds\International.ini", Category, "Channel" & intLoop & "T", "")
            CategoryArray(intLoop).Link = INIFilesClass.ReadFromINI(Application.StartupPath & "\_Default\Webfeeds\International.ini", Category, "Channel" & intLoop & "U", "")
            ' A missing C key falls back to "0", which CBool turns into False.
            CategoryArray(intLoop).Checked = CBool(INIFilesClass.ReadFromINI(Application.StartupPath & "\_Default\Webfeeds\International.ini", Category, "Channel" & intLoop & "C", "0"))
        Next intLoop
    End Sub

    ''' <summary>
    ''' List position i holds array slot i + 1, the mapping WW_lstChannels_ItemCheck relies on.
    ''' </summary>
    Public Sub PlaceChannelsInListbox(ByVal CategoryArray As sCategory(), ByVal OutputListbox As CheckedListBox)
        OutputListbox.Items.Clear()
        Dim intLoop As Integer

        For intLoop = 1 To UBound(CategoryArray)
            OutputListbox.Items.Add(CategoryArray(intLoop).Title, CategoryArray(intLoop).Checked)
        Next intLoop
        CurrentCategory = CategoryArray
    End Sub

    Private Sub WW_cmbCategories_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WW_cmbCategories.SelectedIndexChanged
        ' The combo index order, News at 0 through Podcasts at 9, has to match the order used in
        ' WW_lstChannels_ItemCheck; an index outside 0 to 9 leaves the list and CurrentCategory
        ' unchanged.
        If WW_cmbCategories.SelectedIndex = 0 Then : PlaceChannelsInListbox(News, WW_lstChannels)
        ElseIf WW_cmbCategories.SelectedIndex = 1 Then : PlaceChannelsInListbox(Business, WW_lstChannels)
        ElseIf WW_cmbCategories.SelectedIndex = 2 Then : PlaceChannelsInListbox(TechnologyAndScience, WW_lstChannels)
        ElseIf WW_cmbCategories.SelectedIndex = 3 Then : PlaceChannelsInListbox(ComputersAndInternet, WW_lstChannels)
        ElseIf WW_cmbCategories.SelectedIndex = 4 Then : PlaceChannelsInListbox(Entertainment, WW_lstChannels)
        ElseIf WW_cmbCategories.SelectedIndex = 5 Then : PlaceChannelsInListbox(CarsAndBikes, WW_lstChannels)
        ElseIf WW_cmbCategories.SelectedIndex = 6 Then : PlaceChannelsInListbox(Sport, WW_lstChannels)
        ElseIf WW_cmbCategories.SelectedIndex = 7 Then : PlaceChannelsInListbox(Downloads, WW_lstChannels)
        ElseIf WW_cmbCategories.SelectedIndex = 8 Then : PlaceChannelsInListbox(FunAndWeblogs, WW_lstChannels)
        ElseIf WW_cmbCategories.SelectedIndex = 9 Then : PlaceChannelsInListbox(Podcasts, WW_lstChannels)
        End If
    End Sub

    Private Sub WW_lstChannels_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles WW_lstChannels.ItemCheck
        ' Each tick, by mouse, key or code, is stored as it is made. The + 1 maps the list position
        ' back to the array slot, as in PlaceChannelsInListbox.
        If WW_cmbCategories.SelectedIndex = 0 Then : News(e.Index + 1).Checked = (e.NewValue = CheckState.Checked)
        ElseIf WW_cmbCategories.SelectedIndex = 1 Then : Business(e.Index + 1).Checked = (e.NewValue = CheckState.Checked)
        ElseIf WW_cmbCategories.SelectedIndex = 2 Then : TechnologyAndScience(e.Index + 1).Checked = (e.NewValue = CheckState.Checked)
        ElseIf WW_cmbCategories.SelectedIndex = 3 Then : ComputersAndInternet(e.Index + 1).Checked = (e.NewValue = CheckState.Checked)
        ElseIf WW_cmbCategories.SelectedIndex = 4 Then : Entertainment(e.Index + 1).Checked = (e.NewValue = CheckState.Checked)
        ElseIf WW_cmbCategories.SelectedIndex = 5 Then : CarsAndBikes(e.Index + 1).Checked = (e.NewValue = CheckState.Checked)
        ElseIf WW_cmbCategories.SelectedIndex = 6 Then : Sport(e.Index + 1).Checked = (e.NewValue = CheckState.Checked)
        ElseIf WW_cmbCategories.SelectedIndex = 7 Then : Downloads(e.Index + 1).Checked = (e.NewValue = CheckState.Checked)
        ElseIf WW_cmbCategories.SelectedIndex = 8 Then : FunAndWeblogs(e.Index + 1).Checked = (e.NewValue = CheckState.Checked)
        ElseIf WW_cmbCategories.SelectedIndex = 9 Then : Podcasts(e.Index + 1).Checked = (e.NewValue = CheckState.Checked)
        End If
    End Sub

    ''' <summary>
    ''' Runs on objThread, so what it changes on the wizard is handed to the wizard's thread with
    ''' Invoke, as every control wants.
    ''' </summary>
    Public Sub AddCategoriesAndChannels()
        ' intPreviousCategoryIndex marks the category already added to the database, so each
        ' category is added once, and only when it has at least one ticked channel.
        Dim intCategoryLoop As Integer, intChannelLoop As Integer, intPreviousCategoryIndex As Integer = -1

        Dim DBFunctions As DB.Functions = New DB.Functions
        Me.Invoke(New MethodInvoker(Sub() WW_ProgressBar.Maximum = 41))
        For intCategoryLoop = 0 To CInt(Me.Invoke(New Func(Of Integer)(Function() WW_cmbCategories.Items.Count))) - 1
            ' Invoke waits for the UI thread, whose SelectedIndexChanged handler repoints
            ' CurrentCategory, so the loop below reads this category's array. The lambdas capture
            ' the loop variables and still see the current values because each Invoke returns
            ' before the loop moves on.
            Me.Invoke(New MethodInvoker(Sub() WW_cmbCategories.SelectedIndex = intCategoryLoop))
            For intChannelLoop = 1 To UBound(CurrentCategory)
                If CurrentCategory(intChannelLoop).Checked Then
                    If intPreviousCategoryIndex <> intCategoryLoop Then
                        DBFunctions.ManageFeeds.AddNewCategory(CStr(Me.Invoke(New Func(Of String)(Function() WW_cmbCategories.Text))))
                        ' The list is refreshed right after the new category is added, and the
                        ' second AddNewChannel call below takes the CategoryID of its last entry.
                        DBFunctions.RetrieveData.RetrieveCategoryList("ReaderApp.Welcome.BuildCategoryList")
                        intPreviousCategoryIndex = intCategoryLoop
                    End If
                    Me.Invoke(New MethodInvoker(Sub() WW_lblCurrentChannel.Text = "Current Channel: " & CurrentCategory(intChannelLoop).Title))
                    DBFunctions.ManageFeeds.AddNewChannel(CurrentCategory(intChannelLoop).Link, "", 0, False, "ReaderApp.Welcome.AddChannels.Sub1")
                    ' The call with title and category runs only when the AddNewChannelError
                    ' flag of this DBFunctions is not set.
                    If Not (DBFunctions.ManageFeeds.AddNewChannelError) Then DBFunctions.ManageFeeds.AddNewChannel(CurrentCategory(intChannelLoop).Link, CurrentCategory(intChannelLoop).Title, DBFunctions.RetrieveData.CategoryListArray(UBound(DBFunctions.RetrieveData.CategoryListArray)).CategoryID, True, "ReaderApp.Welcome.AddChannels.Sub2")
                End If
                ' The bar advances for every channel looked at, ticked or not, and is set to its
                ' maximum at the end whatever count it reached.
                Me.Invoke(New MethodInvoker(Sub() WW_ProgressBar.Value = (WW_ProgressBar.Value + 1)))
                If stopThread Then Exit For
            Next intChannelLoop
            If stopThread Then Exit For
        Next intCategoryLoop
        ' This block runs after a cancel too, so the message and the enabled Finish button appear
        ' either way.
        Me.Invoke(New MethodInvoker(Sub()
                                        WW_ProgressBar.Value = WW_ProgressBar.Maximum
                                        WW_lblCurrentChannel.Visible = False
                                        WW_cmdCancel.Enabled = False
                                        WW_cmdNext.Enabled = True
                                        WW_cmdNext.Focus()
                                        MsgBox("Your selected channels have been imported successfully!", MsgBoxStyle.Information)
                                    End Sub))
    End Sub

End Class
