''' <summary>
''' Stand-in for AxSHDocVw.AxWebBrowser, the wrapper that Windows generates for Internet Explorer's
''' WebBrowser ActiveX control, which cannot be had here. It renders nothing: it keeps a back/forward
''' history and shows the current address and, for a local file, that file's text. Navigate raises
''' BeforeNavigate2 at once; ProgressChange and NavigateComplete2 follow from the message loop, as
''' the real control's do, so they come after the code that started the navigation.
''' </summary>
Public Class AxWebBrowser
    Inherits TextBox
    Implements System.ComponentModel.ISupportInitialize

    Public Event BeforeNavigate2(ByVal sender As Object, ByVal e As DWebBrowserEvents2_BeforeNavigate2Event)
    Public Event ProgressChange(ByVal sender As Object, ByVal e As DWebBrowserEvents2_ProgressChangeEvent)
    Public Event NavigateComplete2(ByVal sender As Object, ByVal e As DWebBrowserEvents2_NavigateComplete2Event)

    Public Property ContainingControl As ContainerControl
    Public Property OcxState As AxHost.State

    Private ReadOnly History As New List(Of String)
    Private Current As Integer = -1

    Public Sub New()
        Me.Multiline = True
        Me.ReadOnly = True
        Me.ScrollBars = ScrollBars.Both
    End Sub

    ''' <summary>The address of the page on show.</summary>
    Public ReadOnly Property LocationURL As String
        Get
            If Current < 0 Then Return ""
            Return History(Current)
        End Get
    End Property

    Public Sub Navigate(ByVal URL As String)
        Dim e As New DWebBrowserEvents2_BeforeNavigate2Event(URL)
        RaiseEvent BeforeNavigate2(Me, e)
        If e.cancel Then Exit Sub

        History.RemoveRange(Current + 1, History.Count - Current - 1)
        History.Add(URL)
        ShowPage(History.Count - 1)
    End Sub

    Public Sub Navigate2(ByVal URL As Object)
        Navigate(CStr(URL))
    End Sub

    Public Sub GoBack()
        If Current > 0 Then ShowPage(Current - 1)
    End Sub

    Public Sub GoForward()
        If Current < History.Count - 1 Then ShowPage(Current + 1)
    End Sub

    Public Sub Refresh2()
        If Current >= 0 Then ShowPage(Current)
    End Sub

    ''' <summary>A page loads as soon as it is asked for, so there is nothing to stop.</summary>
    Public Sub [Stop]()
    End Sub

    Private Sub ShowPage(ByVal index As Integer)
        Current = index
        Dim sFile As String = LocationURL.Split("#"c)(0)
        Text = LocationURL
        If File.Exists(sFile) Then Text &= vbCrLf & vbCrLf & File.ReadAllText(sFile)
        BeginInvoke(New MethodInvoker(AddressOf PageLoaded))
    End Sub

    Private Sub PageLoaded()
        RaiseEvent ProgressChange(Me, New DWebBrowserEvents2_ProgressChangeEvent(100, 100))
        RaiseEvent NavigateComplete2(Me, New DWebBrowserEvents2_NavigateComplete2Event())
    End Sub

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    End Sub
End Class

Public Class DWebBrowserEvents2_BeforeNavigate2Event
    Public uRL As Object
    Public cancel As Boolean

    Public Sub New(ByVal uRL As Object)
        Me.uRL = uRL
    End Sub
End Class

Public Class DWebBrowserEvents2_ProgressChangeEvent
    Public progress As Integer
    Public progressMax As Integer

    Public Sub New(ByVal progress As Integer, ByVal progressMax As Integer)
        Me.progress = progress
        Me.progressMax = progressMax
    End Sub
End Class

Public Class DWebBrowserEvents2_NavigateComplete2Event
End Class
