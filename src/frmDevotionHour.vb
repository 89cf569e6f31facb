' Builds a devotion library from the files in the application's startup folder and shows devotions
' in an embedded web browser. BuildHomepage writes Home.html with links to every .dev and .odev
' file, and RefreshTreeView rebuilds the tree and then calls BuildHomepage, so both stay in step
' with the folder. Selecting a tree node, or clicking a homepage link that BeforeNavigate2
' intercepts, ends in ShowOnlineDevotion or ShowOfflineDevotion. Those two methods set
' CurrentDevotion, which the Remove button later uses to pick the file to delete. Each add or
' manage dialog is followed by RefreshTreeView so that the deleted or added files show at once.
Imports System.IO

Public Class frmDevotionHour

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call

        On Error Resume Next
        ' The window always starts at 640 by 480, and because of the On Error Resume Next above, a
        ' failure here is passed over silently.
        Me.Size = New Size(640, 480)

    End Sub

    ''' <summary>
    ''' Entry point: Application.Run shows this first window and keeps the message loop running
    ''' until that window closes.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New frmDevotionHour())
    End Sub

    ''' <summary>
    ''' True only for the window started from Main. The New Window commands set it to False after
    ''' construction but before Show, and Load runs on Show, so those windows skip the splash
    ''' screen.
    ''' </summary>
    Dim FirstTime As Boolean = True
    ''' <summary>
    ''' Name of the devotion last opened. It stays empty until one is shown, and while it is empty
    ''' the Remove button does nothing.
    ''' </summary>
    Dim CurrentDevotion As String

#Region "Startup"
    Private Sub frmDevotionHour_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        Dim frmSplashScreen As New frmSplash()
        If FirstTime = True Then
            frmSplashScreen.Show()
            ' DoEvents lets the splash screen paint before the slow file scanning below blocks the
            ' UI thread.
            Application.DoEvents()
        End If

        ' RefreshTreeView below calls BuildHomepage again, so Home.html is written twice before
        ' this method returns.
        BuildHomepage()

        DevotionViewer.Navigate(Application.StartupPath & "\Home.html")
        RefreshTreeView()

        '...Unload splash screen
        If FirstTime = True Then
            frmSplashScreen.Dispose()
            frmSplashScreen = Nothing
        End If

    End Sub
#End Region

#Region "MenuItems"
    ''' <summary>
    ''' Rewrites Home.html from scratch: a date header, then a table of links to each .dev file,
    ''' then a table for each .odev file. At the end it navigates the viewer to the new page. The
    ''' 'online' and 'offline' anchors let each table's header jump to the other table.
    ''' </summary>
    Public Sub BuildHomepage()
        On Error Resume Next
        Dim sDevotionDocs() As String = Directory.GetFiles(Application.StartupPath, "*.dev")
        Dim i As Integer
        Dim sDevotionName As String
        ' The StreamWriter replaces any existing Home.html instead of appending to it.
        Dim swHome As New StreamWriter(Application.StartupPath + "\Home.html")
        ' Now.Date has no time part, so the implicit conversion gives only the date, in the
        ' current culture's format.
        Dim sToday As String = Now.Date

        Dim strLibrary As String

        ' The wording follows the count: one file gives "1 internet devotion is", while zero or
        ' two or more files give, for example, "0 internet devotions are".
        If sDevotionDocs.Length = 1 Then
            strLibrary = "<a name='online'></a>" & sDevotionDocs.Length & " internet devotion is in your library.<a href='#offline'>Go to offline devotions</a>"
        Else
            strLibrary = "<a name='online'></a>" & sDevotionDocs.Length & " internet devotions are in your library.<a href='#offline'>Go to offline devotions</a>"
        End If
        swHome.Write("<table width='100%' border='0' cellspacing='0' cellpadding='0'>" & _
         "<tr><td width='10%'><img src='Header_Tiny.gif' width='225' height='42'></td>" & _
         "<td width='90%'><font size='+2'>" & sToday & "</font></td></tr></table>" & _
         "<p>Please click on a devotion below to go to it, or select one from the list to the left." & _
         "<a href='Readme.html'>Click here for help</a>.</p>" & _
         "<table width='100%' border='0' cellspacing='1' cellpadding='2'>" & _
         "<tr><td bgcolor='#99CCFF'>" & strLibrary & "</td></tr>")

        For i = 0 To sDevotionDocs.Length - 1
            ' For example, "C:\App\Daily Bread.dev" becomes "Daily Bread". Only the extension is
            ' removed, so a ".dev" inside the name stays.
            sDevotionName = sDevotionDocs(i).Replace(Application.StartupPath, "")
            sDevotionName = Path.ChangeExtension(sDevotionName, Nothing)
            sDevotionName = sDevotionName.Replace(Path.DirectorySeparatorChar, "")
            ' The link target is the full file path. BeforeNavigate2 recognizes it by its
            ' extension and opens the devotion instead of loading the file.
            swHome.WriteLine("<tr><td><a href='" & sDevotionDocs(i) & "'>" & sDevotionName & "</a></td></tr>")
        Next

        swHome.Write("</table>")

        ' The same array is reused for the offline files, and the rows follow the same pattern as
        ' the online table.
        sDevotionDocs = Directory.GetFiles(Application.StartupPath, "*.odev")
        If sDevotionDocs.Length = 1 Then
            strLibrary = "<a name='offline'></a>" & sDevotionDocs.Length & " offline devotion is in your library.<a href='#online'>Go to online devotions</a>"
        Else
            strLibrary = "<a name='offline'></a>" & sDevotionDocs.Length & " offline devotions are in your library.<a href='#online'>Go to online devotions</a>"
        End If
        swHome.Write("<table width='100%' border='0' cellspacing='1' cellpadding='2'>" & _
                "<tr><td bgcolor='#99CCFF'>" & strLibrary & "</td></tr>")

        For i = 0 To sDevotionDocs.Length - 1
            sDevotionName = sDevotionDocs(i).Replace(Application.StartupPath, "")
            sDevotionName = Path.ChangeExtension(sDevotionName, Nothing)
            sDevotionName = sDevotionName.Replace(Path.DirectorySeparatorChar, "")
            swHome.WriteLine("<tr><td><a href='" & sDevotionDocs(i) & "'>" & sDevotionName & "</a></td></tr>")
        Next

        swHome.Write("</table>")


        ' Closing flushes the buffered HTML and releases the file before the browser is pointed at
        ' it.
        swHome.Close()
        sDevotionDocs = Nothing
        swHome = Nothing
        i = Nothing
        sDevotionName = Nothing
        sToday = Nothing
        strLibrary = Nothing

        ' Stop cancels any page still loading, so the freshly written homepage replaces it.
        DevotionViewer.Stop()
        DevotionViewer.Navigate2(Application.StartupPath + "\Home.html")
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        On Error Resume Next
        Dim frm As New frmAbout
        frm.ShowDialog()
        frm = Nothing
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        On Error Resume Next
        Me.Close()
    End Sub
#End Region

#Region "Misc Controls"

    Private Sub lnkAdd_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        On Error Resume Next
        Dim frmAdd As New frmAddDevotion()
        frmAdd.ShowDialog()
        frmAdd = Nothing
        RefreshTreeView()
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        On Error Resume Next
        Dim frmAdd As New frmAddDevotion()
        frmAdd.ShowDialog()
        frmAdd = Nothing
        RefreshTreeView()
    End Sub

    ''' <summary>
    ''' Rebuilds the tree with three top-level nodes: "&lt;Add Devotion&gt;", "Online Devotions"
    ''' with one child per .dev file, and "Offline Devotions" with the single fixed child "Morning
    ''' &amp; Evening". Files with the .odev extension appear only on the homepage. Any exception is
    ''' swallowed and leaves the tree as far as it got.
    ''' </summary>
    Public Sub RefreshTreeView()
        Try
            Dim sDevotionDocs() As String = Directory.GetFiles(Application.StartupPath, "*.dev")
            Dim i As Integer
            Dim sDevotionName As String

            ' Clearing removes the selection, but CurrentDevotion keeps its value.
            TreeView1.Nodes.Clear()

            'Add Devotion
            Dim tnParent As New TreeNode
            tnParent.Text = "<Add Devotion>"
            tnParent.ImageIndex = 1
            tnParent.SelectedImageIndex = 1
            tnParent.ExpandAll()
            TreeView1.Nodes.Add(tnParent)
            tnParent = New TreeNode
            tnParent.Text = "Online Devotions"
            tnParent.ImageIndex = 2
            tnParent.SelectedImageIndex = 2
            TreeView1.Nodes.Add(tnParent)

            Dim tnDevotion As New TreeNode

            For i = 0 To sDevotionDocs.Length - 1
                sDevotionName = sDevotionDocs(i).Replace(Application.StartupPath, "")
                sDevotionName = Path.ChangeExtension(sDevotionName, Nothing)
                sDevotionName = sDevotionName.Replace(Path.DirectorySeparatorChar, "")
                tnDevotion = New TreeNode()
                tnDevotion.Text = sDevotionName
                tnDevotion.ImageIndex = 2
                tnDevotion.SelectedImageIndex = 2
                ' tnParent still refers to "Online Devotions" here, so every file becomes a child
                ' of that node. The lookup by index happens before Sorted is set, while the nodes
                ' are still in insertion order.
                TreeView1.Nodes(tnParent.Index).Nodes.Add(tnDevotion)
            Next

            tnParent = New TreeNode
            tnParent.Text = "Offline Devotions"
            tnParent.ImageIndex = 2
            tnParent.SelectedImageIndex = 2
            tnParent.ExpandAll()
            TreeView1.Nodes.Add(tnParent)

            tnDevotion = New TreeNode
            tnDevotion.Text = "Morning & Evening"
            tnDevotion.ImageIndex = 2
            tnDevotion.SelectedImageIndex = 2
            TreeView1.Nodes(tnParent.Index).Nodes.Add(tnDevotion)

            ' From here on, the display order comes from the node text and not from the order in
            ' which nodes were added.
            TreeView1.Sorted = True
            TreeView1.ExpandAll()

            ' Each refresh after an add or a removal also regenerates Home.html and sends the
            ' viewer back to it.
            BuildHomepage()

            sDevotionDocs = Nothing
            tnDevotion = Nothing
            tnParent = Nothing
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        On Error Resume Next
        ' Buttons are told apart by image index. Indices 2 and 3 have no action.
        Select Case e.Button.ImageIndex
            Case 0 'New Window
                Dim frm As New frmDevotionHour()
                ' The flag must be set before Show, because Load reads it when the form is first
                ' shown.
                frm.FirstTime = False
                frm.Show()

            Case 1 'Add Devotion
                Dim frmAdd As New frmAddDevotion()
                frmAdd.ShowDialog()
                frmAdd = Nothing
                RefreshTreeView()

            Case 2
            Case 3
            Case 4 'Manage Devotions
                Dim frm As New frmEditDevotions()
                frm.ShowDialog()
                frm = Nothing
                RefreshTreeView()
        End Select
    End Sub

    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        On Error Resume Next
        Dim frmManage As New frmEditDevotions()
        frmManage.ShowDialog()
        frmManage = Nothing
        RefreshTreeView()
    End Sub
#End Region

#Region "Navigation"
    ''' <summary>
    ''' Maximum is set first so that Value is checked against the new range. A value outside the
    ''' range, such as -1, throws and is ignored by the empty Catch.
    ''' </summary>
    Private Sub DevotionViewer_ProgressChange(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_ProgressChangeEvent) Handles DevotionViewer.ProgressChange
        Try
            ProgressBar1.Maximum = e.progressMax
            ProgressBar1.Value = e.progress
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Undoes what ShowOnlineDevotion and ShowOfflineDevotion do at the start of a navigation: it
    ''' hides the progress bar and re-enables Button2 (Remove) and Button1 (Manage).
    ''' </summary>
    Private Sub DevotionViewer_NavigateComplete2(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_NavigateComplete2Event) Handles DevotionViewer.NavigateComplete2
        On Error Resume Next
        'Hide ProgressBar
        If ProgressBar1.Visible = True Then
            ProgressBar1.Visible = False
            Button2.Enabled = True
            Button1.Enabled = True
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        On Error Resume Next
        Dim frm As New frmAddDevotion()
        frm.ShowDialog()
        frm = Nothing
        RefreshTreeView()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim frm As New frmEditDevotions()
        frm.ShowDialog()
        frm = Nothing
        RefreshTreeView()
    End Sub
#End Region

#Region "TreeView1 Events"
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' Only mouse selections open a devotion, so selections made by keyboard or by code, such
        ' as those during a refresh, do nothing.
        If e.Action <> TreeViewAction.ByMouse Then Exit Sub

        Try
            Select Case e.Node.Text
                Case "Online Devotions"
                Case "Offline Devotions"
                Case "<Add Devotion>"
                    Dim frm As New frmAddDevotion()
                    frm.ShowDialog()
                    frm = Nothing
                    RefreshTreeView()
                Case Else
                    ' Only the three fixed top-level nodes lack a parent, and all three are
                    ' handled above, so a node reaching this point is always a child. Children of
                    ' "Online Devotions" go to ShowOnlineDevotion.
                    Select Case e.Node.Parent.Text

                        Case "Offline Devotions"
                            ShowOfflineDevotion(e.Node.Text)

                        Case Else
                            ShowOnlineDevotion(e.Node.Text)
                    End Select
            End Select
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Only "Morning &amp; Evening" is recognized, and any other name leaves the view unchanged.
    ''' The devotion is a single page, morn_eve.htm, in which the browser jumps to an anchor built
    ''' from today's date and the half of the day.
    ''' </summary>
    Public Sub ShowOfflineDevotion(ByVal s As String)
        On Error Resume Next
        Dim strFragment As String

        Select Case s
            Case "Morning & Evening"
                CurrentDevotion = s

                'Have to build a String so the browser knows where to go

                'Month
                If Today.Month < 10 Then
                    ' The month and day are padded to two digits. For example, 3 July at 14:05
                    ' gives "07/03/PM", and the viewer goes to morn_eve.htm#07/03/PM.
                    strFragment = "0" & Today.Month
                Else
                    strFragment = Today.Month
                End If
                strFragment = strFragment & "/"

                'Day
                If Today.Day < 10 Then
                    strFragment = strFragment & "0" & Today.Day
                Else
                    strFragment = strFragment & Today.Day
                End If

                ' Hours 0 to 11 give AM, and 12 to 23 give PM, so noon counts as PM.
                If Now().Hour < 12 Then
                    strFragment = strFragment & "/AM"
                Else
                    strFragment = strFragment & "/PM"
                End If

                DevotionViewer.Navigate(Application.StartupPath & "\morn_eve.htm#" & strFragment)

                'Display Devotion
                Me.Text = "Devotion Hour - " & s

                'Show Beginning Animation
                ProgressBar1.Visible = True
                ' Remove and Manage stay disabled until NavigateComplete2 fires.
                Button2.Enabled = False
                Button1.Enabled = False
                Label2.Text = s
        End Select

    End Sub

    ''' <summary>
    ''' Opens an online devotion by name. The .dev file holds the link, which is read in full, and
    ''' it is either opened with the system's default handler or shown in the embedded viewer.
    ''' </summary>
    Public Sub ShowOnlineDevotion(ByVal s As String)
        On Error Resume Next
        Dim sFileAsString As String
        Dim sr As StreamReader

        sFileAsString = Path.GetFullPath(Application.StartupPath & "\" & s & ".dev")
        ' GetFullPath resolves any ".." in the name. The method exits unless the file exists
        ' directly in the startup folder.
        If Not String.Equals(Path.GetDirectoryName(sFileAsString), Path.GetFullPath(Application.StartupPath), StringComparison.OrdinalIgnoreCase) Then Exit Sub
        If Not File.Exists(sFileAsString) Then Exit Sub

        ' This is set only after the path check. The Remove button uses it to name the file it
        ' deletes.
        CurrentDevotion = s

        ' A link file outside the startup folder never gets this far, because of the checks above.
        sr = New StreamReader(sFileAsString)

        'Read the file
        Dim strLink As String = sr.ReadToEnd()

        'Close the file
        sr.Close()
        sr = Nothing

        ' In the external case the window title, label and progress bar are left unchanged, and
        ' the buttons stay enabled.
        If chkNewWindow.Checked = True Then
            Process.Start(strLink)
        Else
            'Display Devotion
            DevotionViewer.Navigate(strLink)
            Me.Text = "Devotion Hour - " & s

            'Show Beginning Animation
            ProgressBar1.Visible = True
            Button2.Enabled = False
            Button1.Enabled = False
            Label2.Text = s
        End If

        sFileAsString = Nothing
        strLink = Nothing

    End Sub
#End Region

#Region "Remove Devotion Button"
    ''' <summary>
    ''' Asks for confirmation, deletes the file named by CurrentDevotion, and removes the selected
    ''' node. The extension is taken from the selected node's parent: .dev under "Online Devotions"
    ''' and .odev otherwise. The names of the fixed nodes are rejected first.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        If CurrentDevotion = "" Then Exit Sub
        If CurrentDevotion = "Devotions" Then Exit Sub
        If CurrentDevotion = "<Add Devotion>" Then Exit Sub
        If CurrentDevotion = "Online Devotions" Then Exit Sub
        If CurrentDevotion = "Offline Devotions" Then Exit Sub
        Dim nResult As MsgBoxResult
        ' A title of Nothing lets MsgBox fall back to the application's title.
        nResult = MsgBox("Remove " & vbNewLine & CurrentDevotion & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Nothing)
        If nResult = MsgBoxResult.Yes Then
            If TreeView1.SelectedNode.Parent.Text = "Online Devotions" Then
                File.Delete(Application.StartupPath & "\" & CurrentDevotion & ".dev")
            Else
                File.Delete(Application.StartupPath & "\" & CurrentDevotion & ".odev")
            End If
            TreeView1.SelectedNode.Remove()
        End If
        nResult = Nothing

    End Sub
#End Region

#Region "Misc Events that call things easier"
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        On Error Resume Next
        ' The relative file name is resolved against the current directory, not the startup
        ' folder, and the file is opened with its default handler.
        Process.Start("Readme.html")
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        On Error Resume Next
        Process.Start("GNU General Public License.rtf")
    End Sub

    ''' <summary>
    ''' Intercepts homepage links to devotion files. It cancels the browser's own load and turns the
    ''' URL back into a devotion name. For example, with a startup folder of C:\App, the URL
    ''' C:\App\Daily%20Bread.dev is unescaped, loses the folder prefix and then the extension, which
    ''' gives "Daily Bread".
    ''' </summary>
    Private Sub DevotionViewer_BeforeNavigate2(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles DevotionViewer.BeforeNavigate2
        On Error Resume Next
        Dim strGoingTo As String = CStr(e.uRL)
        ' EndsWith here is case-sensitive, so a link ending in ".DEV" is loaded by the browser as
        ' usual.
        If strGoingTo.EndsWith(".dev") = True Then
            e.cancel = True

            strGoingTo = Uri.UnescapeDataString(strGoingTo)
            strGoingTo = strGoingTo.Replace(Application.StartupPath & Path.DirectorySeparatorChar, "")
            strGoingTo = Path.ChangeExtension(strGoingTo, Nothing)
            ShowOnlineDevotion(strGoingTo)
        ElseIf strGoingTo.EndsWith(".odev") = True Then
            e.cancel = True

            strGoingTo = Uri.UnescapeDataString(strGoingTo)
            strGoingTo = strGoingTo.Replace(Application.StartupPath & Path.DirectorySeparatorChar, "")
            strGoingTo = Path.ChangeExtension(strGoingTo, Nothing)
            ShowOfflineDevotion(strGoingTo)
        End If
    End Sub

    Private Sub ToolBar2_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar2.ButtonClick
        Try
            ' Buttons are matched by their exact Text, and a button whose text matches no Case
            ' does nothing.
            Select Case e.Button.Text
                Case "Back"
                    DevotionViewer.GoBack()
                Case "Foward"
                    DevotionViewer.GoForward()
                Case "Stop"
                    DevotionViewer.Stop()
                Case "Refresh"
                    DevotionViewer.Refresh2()
                Case "Home"
                    ' BuildHomepage already navigates to the page, so this is a second navigation
                    ' to the same file.
                    BuildHomepage()
                    DevotionViewer.Navigate(Application.StartupPath + "\Home.html")
            End Select
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "File Menu"
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        On Error Resume Next
        ' Opens another main window without the splash screen. FirstTime is set before Show, as in
        ' the toolbar's New Window button.
        Dim frm As New frmDevotionHour()
        frm.FirstTime = False
        frm.Show()
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        On Error Resume Next
        BuildHomepage()
        DevotionViewer.Navigate(Application.StartupPath & "\Home.html")
    End Sub
#End Region

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        On Error Resume Next
        Dim frm As New frmEditDevotions()
        frm.ShowDialog()
        frm = Nothing
        RefreshTreeView()
    End Sub

    ''' <summary>
    ''' Works like the Remove button, but it takes the name from the selected node's text instead of
    ''' CurrentDevotion, so a devotion can be deleted without opening it first.
    ''' </summary>
    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        On Error Resume Next
        If TreeView1.SelectedNode.Text = "" Then Exit Sub
        If TreeView1.SelectedNode.Text = "Devotions" Then Exit Sub
        If TreeView1.SelectedNode.Text = "<Add Devotion>" Then Exit Sub
        If TreeView1.SelectedNode.Text = "Online Devotions" Then Exit Sub
        If TreeView1.SelectedNode.Text = "Offline Devotions" Then Exit Sub
        Dim nResult As MsgBoxResult
        nResult = MsgBox("Remove " & vbNewLine & TreeView1.SelectedNode.Text & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Nothing)
        If nResult = MsgBoxResult.Yes Then
            If TreeView1.SelectedNode.Parent.Text = "Online Devotions" Then
                File.Delete(Application.StartupPath & "\" & TreeView1.SelectedNode.Text & ".dev")
            Else
                File.Delete(Application.StartupPath & "\" & TreeView1.SelectedNode.Text & ".odev")
            End If
            TreeView1.SelectedNode.Remove()
        End If
        nResult = Nothing

    End Sub

    ''' <summary>
    ''' Opens the selected node with the same branching as TreeView1_AfterSelect, but without the
    ''' mouse-only check, so a node selected by keyboard can be opened here. A missing selection or
    ''' parent throws and is swallowed.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        Try
            Select Case TreeView1.SelectedNode.Text
                Case "Online Devotions"
                Case "Offline Devotions"
                Case "<Add Devotion>"
                    Dim frm As New frmAddDevotion()
                    frm.ShowDialog()
                    RefreshTreeView()
                Case Else
                    Select Case TreeView1.SelectedNode.Parent.Text
                        Case "Offline Devotions"
                            ShowOfflineDevotion(TreeView1.SelectedNode.Text)
                        Case Else
                            ShowOnlineDevotion(TreeView1.SelectedNode.Text)
                    End Select
            End Select
        Catch ex As Exception
        End Try
    End Sub

#Region "Code for New Designs"
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error Resume Next
        Dim frm As New frmAddDevotion()
        frm.ShowDialog()
        frm = Nothing
        RefreshTreeView()
    End Sub
#End Region
End Class
