<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' One test for each thing a user does, each through a main window shown as Sub Main shows it, then
''' the rules that those rest on. Application.StartupPath is this project's output folder.
''' </summary>
Public Class DevotionHourTests
    Implements IDisposable

    ''' <summary>
    ''' Drives the main window through its menus, buttons, tree and viewer as a user would, then
    ''' checks the .dev and .odev files in the startup folder, Home.html and the viewer's
    ''' LocationURL. xUnit builds a new instance for each test, so each test gets its own main
    ''' window, shown in the constructor. Dispose closes every main window and resets the folder to
    ''' no .dev files plus Morning &amp; Evening.odev, so every test starts from the same files.
    ''' With parallelization off, no two tests use the folder at once. Dialogs are answered through
    ''' WhenShown, and the viewer's load events arrive only when messages are pumped.
    ''' </summary>
    Private ReadOnly frmMain As New frmDevotionHour()

    Public Sub New()
        frmMain.Show()
        ' Pumps messages so the load events queued for the first page are handled before the test
        ' begins.
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList copies the set first, because disposing a form removes it from
        ' Application.OpenForms during the loop; this also closes extra windows opened by Start
        ' and NewWindow tests.
        For Each frm As frmDevotionHour In Application.OpenForms.OfType(Of frmDevotionHour)().ToList()
            frm.Dispose()
        Next
        For Each sFile As String In Directory.GetFiles(Application.StartupPath, "*.dev")
            File.Delete(sFile)
        Next
        ' Remove_AsksThenDeletesTheFileAndTheNode deletes this file, so it is written again for
        ' the next test, which expects the node under Offline Devotions.
        File.WriteAllText(Path.Combine(Application.StartupPath, "Morning & Evening.odev"), "")
    End Sub

    Private Shared Function DevotionFile(ByVal sName As String) As String
        Return Path.Combine(Application.StartupPath, sName & ".dev")
    End Function

    Private Function HomePage() As String
        Return File.ReadAllText(Path.Combine(Application.StartupPath, "Home.html"))
    End Function

    Private Function HomePageLink(ByVal sFile As String) As String
        Return Text.RegularExpressions.Regex.Match(HomePage(), "href='([^']*" & Text.RegularExpressions.Regex.Escape(sFile) & ")'").Groups(1).Value
    End Function

    ''' <summary>Writes a devotion's file and refreshes the tree, as the Add dialog's callers do.</summary>
    Private Function AddDevotion(ByVal sName As String) As TreeNode
        ' Writes the file directly rather than through frmAddDevotion; the refresh is needed
        ' before FindNode can see the node, which is Nothing if the tree does not list it.
        File.WriteAllText(DevotionFile(sName), "http://example.org/bread")
        frmMain.RefreshTreeView()
        Return FindNode(sName)
    End Function

    Private Function FindNode(ByVal sText As String) As TreeNode
        ' Looks only at the children of each top-level node, so a group heading such as "Online
        ' Devotions" is never returned itself.
        Return frmMain.TreeView1.Nodes.Cast(Of TreeNode)().SelectMany(Function(tn) tn.Nodes.Cast(Of TreeNode)()).FirstOrDefault(Function(tn) tn.Text = sText)
    End Function

    ''' <summary>Context menu Open on the node; the viewer's events arrive with DoEvents.</summary>
    Private Sub Open(ByVal tn As TreeNode)
        frmMain.TreeView1.SelectedNode = tn
        frmMain.MenuItem10.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Runs action on the modal window of type T once the caller's ShowDialog shows it.</summary>
    Private Shared Sub WhenShown(Of T As Form)(ByVal action As Action(Of T))
        ' The timer ticks from the message loop that ShowDialog runs, so the action runs while the
        ' caller is still blocked in PerformClick; it must therefore be set up before that click.
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 ' Only modal forms match, so with T as Form the main window is
                                 ' skipped and the Remove confirmation is caught.
                                 Dim frm As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Modal)
                                 If frm Is Nothing Then Return
                                 ' Disposed before running the action so no second tick runs it
                                 ' again while the dialog closes.
                                 tmr.Dispose()
                                 action(frm)
                             End Sub
        tmr.Start()
    End Sub

    Private Sub ClickBrowserBar(ByVal sText As String)
        Dim tbb As ToolBarButton = frmMain.ToolBar2.Buttons.Cast(Of ToolBarButton)().First(Function(b) b.Text = sText)
        ' ToolBar offers no public way to click one button, so the protected OnButtonClick is
        ' called by reflection; it raises ButtonClick as a real click does.
        GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frmMain.ToolBar2, {New ToolBarButtonClickEventArgs(tbb)})
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub Start_ShowsThe640x480WindowOnceTheSplashIsGone()
        Dim frm As New frmDevotionHour()
        ' The size is checked before Show and the splash after it, since Show returns only once
        ' the splash has closed.
        Assert.Equal(New Drawing.Size(640, 480), frm.Size)
        frm.Show()
        Assert.True(frm.Visible)
        Assert.Empty(Application.OpenForms.OfType(Of frmSplash)())
        Assert.Equal(Application.StartupPath & "\Home.html", frm.DevotionViewer.LocationURL)
        Assert.Equal(3, frm.TreeView1.Nodes.Count)
    End Sub

    <Fact>
    Public Sub GoHome_WritesTheHomePageAndShowsIt()
        ' At start only the empty .odev exists, so the page built at start-up counts no online
        ' devotions; MenuItem7 rebuilds it after the file is written.
        Assert.Contains("0 internet devotions are in your library.", HomePage())
        File.WriteAllText(DevotionFile("Daily Bread"), "http://example.org/bread")
        frmMain.MenuItem7.PerformClick()
        Assert.Contains(CStr(Now.Date), HomePage())
        Assert.Contains("1 internet devotion is in your library.", HomePage())
        Assert.Contains("1 offline devotion is in your library.", HomePage())
        ' The link's target is the .dev file's full path, not the address inside it; HomePageLink
        ' and the next test rely on this.
        Assert.Contains("<a href='" & DevotionFile("Daily Bread") & "'>Daily Bread</a>", HomePage())
        Assert.Equal(Application.StartupPath & "\Home.html", frmMain.DevotionViewer.LocationURL)
    End Sub

    <Fact>
    Public Sub RefreshTreeView_ListsEachDevotionInItsGroup()
        AddDevotion("Daily Bread")
        Assert.Equal({"<Add Devotion>", "Offline Devotions", "Online Devotions"}, frmMain.TreeView1.Nodes.Cast(Of TreeNode)().Select(Function(tn) tn.Text))
        Assert.Equal("Online Devotions", FindNode("Daily Bread").Parent.Text)
        Assert.Equal("Offline Devotions", FindNode("Morning & Evening").Parent.Text)
    End Sub

    <Fact>
    Public Sub Open_ShowsAnOnlineDevotionInTheViewer()
        Open(AddDevotion("Daily Bread"))
        Assert.Equal("http://example.org/bread", frmMain.DevotionViewer.LocationURL)
        Assert.Equal("Devotion Hour - Daily Bread", frmMain.Text)
        Assert.Equal("Daily Bread", frmMain.Label2.Text)
    End Sub

    <Fact>
    Public Sub HomePageLink_OpensAnOnlineDevotion()
        AddDevotion("Daily Bread")
        ' Navigating to the .dev path makes the main window send the viewer to the address stored
        ' in that file, so LocationURL ends up as the stored address.
        frmMain.DevotionViewer.Navigate(HomePageLink("Daily Bread.dev"))
        Assert.Equal("http://example.org/bread", frmMain.DevotionViewer.LocationURL)
        Assert.Equal("Devotion Hour - Daily Bread", frmMain.Text)
        ' A browser hands the link on with its spaces escaped.
        frmMain.MenuItem7.PerformClick()
        ' Go Home first so this is a new navigation; the link is then given with "%20" in place of
        ' each space.
        frmMain.DevotionViewer.Navigate(HomePageLink("Daily Bread.dev").Replace(" ", "%20"))
        Assert.Equal("http://example.org/bread", frmMain.DevotionViewer.LocationURL)
    End Sub

    <Fact>
    Public Sub HomePageLink_OpensMorningAndEveningAtAnAnchorOfTheShippedPage()
        frmMain.DevotionViewer.Navigate(HomePageLink("Morning & Evening.odev"))
        ' Invariant month, day and AM/PM with literal slashes; at 9:30 on 4 March this gives
        ' "03/04/AM".
        Dim sAnchor As String = Now.ToString("MM\/dd\/tt", Globalization.CultureInfo.InvariantCulture)
        Assert.Equal(Application.StartupPath & "\morn_eve.htm#" & sAnchor, frmMain.DevotionViewer.LocationURL)
        ' Confirms the shipped page really has a heading with that id, so the anchor lands on
        ' something.
        Assert.Contains("<h3 id=" & sAnchor & ">", File.ReadAllText(Path.Combine(Application.StartupPath, "morn_eve.htm")))
        frmMain.MenuItem7.PerformClick()
        frmMain.DevotionViewer.Navigate(HomePageLink("Morning & Evening.odev").Replace(" ", "%20"))
        Assert.Equal(Application.StartupPath & "\morn_eve.htm#" & sAnchor, frmMain.DevotionViewer.LocationURL)
    End Sub

    <Fact>
    Public Sub AddDevotion_WritesTheFileAndTheTreeShowsIt()
        ' Registered before MenuItem14 because that click blocks in ShowDialog until btnAdd closes
        ' the dialog.
        WhenShown(Of frmAddDevotion)(Sub(frm)
                                         frm.txtName.Text = "Daily Bread"
                                         frm.txtAddress.Text = "http://example.org/bread"
                                         frm.btnAdd.PerformClick()
                                     End Sub)
        frmMain.MenuItem14.PerformClick()
        Assert.Equal("http://example.org/bread", File.ReadAllText(DevotionFile("Daily Bread")))
        Assert.NotNull(FindNode("Daily Bread"))
    End Sub

    <Fact>
    Public Sub ModifyDevotions_ChangesTheAddressAndTheName()
        AddDevotion("Daily Bread")
        WhenShown(Of frmEditDevotions)(Sub(frm)
                                           ' Selecting raises SelectedIndexChanged, which fills
                                           ' both boxes from the file before they are overwritten;
                                           ' Save then writes the new address into the old file
                                           ' and moves it to the new name.
                                           frm.lstDevotions.SelectedItem = "Daily Bread"
                                           frm.txtName.Text = "Our Daily Bread"
                                           frm.txtAddress.Text = "http://example.org/odb"
                                           frm.btnSave.PerformClick()
                                           frm.btnClose.PerformClick()
                                       End Sub)
        frmMain.MenuItem16.PerformClick()
        Assert.False(File.Exists(DevotionFile("Daily Bread")))
        Assert.Equal("http://example.org/odb", File.ReadAllText(DevotionFile("Our Daily Bread")))
        Assert.NotNull(FindNode("Our Daily Bread"))
    End Sub

    <Fact>
    Public Sub Dialogs_WithAFieldLeftEmpty_WriteNothingAndSayWhatIsMissing()
        Dim sAddMessage As String = Nothing, sEditMessage As String = Nothing
        WhenShown(Of frmAddDevotion)(Sub(frm)
                                         ' Address without a name, so btnAdd only sets the message
                                         ' and Cancel closes the dialog unwritten.
                                         frm.txtAddress.Text = "http://example.org/odb"
                                         frm.btnAdd.PerformClick()
                                         sAddMessage = frm.lblMessage.Text
                                         frm.btnCancel.PerformClick()
                                     End Sub)
        frmMain.Button3.PerformClick()
        AddDevotion("Daily Bread")
        WhenShown(Of frmEditDevotions)(Sub(frm)
                                           frm.lstDevotions.SelectedItem = "Daily Bread"
                                           frm.txtAddress.Text = ""
                                           frm.btnSave.PerformClick()
                                           sEditMessage = frm.lblMessage.Text
                                           frm.btnClose.PerformClick()
                                       End Sub)
        frmMain.Button1.PerformClick()
        Assert.Contains("name", sAddMessage)
        Assert.Contains("address", sEditMessage)
        ' Exactly one .dev file, with its first address, shows neither dialog wrote anything.
        Assert.Equal({DevotionFile("Daily Bread")}, Directory.GetFiles(Application.StartupPath, "*.dev"))
        Assert.Equal("http://example.org/bread", File.ReadAllText(DevotionFile("Daily Bread")))
    End Sub

    <Fact>
    Public Sub Remove_AsksThenDeletesTheFileAndTheNode()
        AddDevotion("Our Daily Bread")
        Open(AddDevotion("Daily Bread"))
        ' Answering No leaves the file; the same click answered Yes deletes it.
        WhenShown(Of Form)(Sub(frm) frm.DialogResult = DialogResult.No)
        frmMain.Button2.PerformClick()
        Assert.True(File.Exists(DevotionFile("Daily Bread")))
        WhenShown(Of Form)(Sub(frm) frm.DialogResult = DialogResult.Yes)
        frmMain.Button2.PerformClick()
        Assert.False(File.Exists(DevotionFile("Daily Bread")))
        Assert.Null(FindNode("Daily Bread"))
        ' Context menu Delete takes the node selected since the last one opened, as by the arrow keys.
        Open(AddDevotion("Daily Bread"))
        ' Selection moves to another node without opening it; Delete must take this selected node,
        ' not the one opened.
        frmMain.TreeView1.SelectedNode = FindNode("Our Daily Bread")
        WhenShown(Of Form)(Sub(frm) frm.DialogResult = DialogResult.Yes)
        frmMain.MenuItem11.PerformClick()
        Assert.True(File.Exists(DevotionFile("Daily Bread")))
        Assert.False(File.Exists(DevotionFile("Our Daily Bread")))
        ' The Remove button takes Morning & Evening once it is opened after an online devotion.
        Open(FindNode("Morning & Evening"))
        WhenShown(Of Form)(Sub(frm) frm.DialogResult = DialogResult.Yes)
        frmMain.Button2.PerformClick()
        Assert.True(File.Exists(DevotionFile("Daily Bread")))
        Assert.False(File.Exists(Path.Combine(Application.StartupPath, "Morning & Evening.odev")))
        Assert.Null(FindNode("Morning & Evening"))
    End Sub

    <Fact>
    Public Sub NewWindow_OpensASecondMainWindow()
        frmMain.MenuItem8.PerformClick()
        ' OpenForms lists forms in the order they opened, so the last one is the new window.
        Dim frmNew As frmDevotionHour = Application.OpenForms.OfType(Of frmDevotionHour)().Last()
        Assert.NotSame(frmMain, frmNew)
        Assert.True(frmNew.Visible)
        Assert.Equal(3, frmNew.TreeView1.Nodes.Count)
    End Sub

    <Fact>
    Public Sub BrowserBar_GoesBackForwardAndHome()
        Open(AddDevotion("Daily Bread"))
        ' The history holds Home.html then the devotion's address, so Back returns home and
        ' Forward returns to the address.
        ClickBrowserBar("Back")
        Assert.Equal(Application.StartupPath & "\Home.html", frmMain.DevotionViewer.LocationURL)
        ClickBrowserBar("Foward")
        Assert.Equal("http://example.org/bread", frmMain.DevotionViewer.LocationURL)
        ClickBrowserBar("Home")
        Assert.Equal(Application.StartupPath & "\Home.html", frmMain.DevotionViewer.LocationURL)
    End Sub

    <Fact>
    Public Sub Loading_ShowsProgressUntilNavigateComplete2()
        ' Selecting and pumping first clears earlier load events, so the checks below see only
        ' this navigation.
        frmMain.TreeView1.SelectedNode = AddDevotion("Daily Bread")
        Application.DoEvents()
        frmMain.MenuItem10.PerformClick()
        ' Checked before DoEvents: the progress bar shows and both buttons stay disabled until
        ' NavigateComplete2 is delivered.
        Assert.True(frmMain.ProgressBar1.Visible)
        Assert.False(frmMain.Button2.Enabled Or frmMain.Button1.Enabled)
        Application.DoEvents()
        Assert.False(frmMain.ProgressBar1.Visible)
        Assert.True(frmMain.Button2.Enabled And frmMain.Button1.Enabled)
    End Sub

    <Fact>
    Public Sub HelpAbout_OpensTheAboutBox()
        Dim bShown As Boolean
        WhenShown(Of frmAbout)(Sub(frm)
                                   bShown = True
                                   frm.btnOK.PerformClick()
                               End Sub)
        frmMain.MenuItem4.PerformClick()
        Assert.True(bShown)
    End Sub

    <Fact>
    Public Sub FileClose_ClosesTheWindow()
        frmMain.MenuItem9.PerformClick()
        ' Disposal shows the window really closed rather than just hid; Dispose then finds no main
        ' window left to close.
        Assert.True(frmMain.IsDisposed)
    End Sub
End Class
