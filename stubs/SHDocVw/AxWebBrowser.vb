' Stand-in for Internet Explorer's WebBrowser control: no browser engine. It shows a local page's
' text, or the address of any other page, raises the control's navigation events and keeps its
' own history.
Namespace SHDocVw

    Public Enum tagREADYSTATE
        READYSTATE_UNINITIALIZED = 0
        READYSTATE_LOADING = 1
        READYSTATE_LOADED = 2
        READYSTATE_INTERACTIVE = 3
        READYSTATE_COMPLETE = 4
    End Enum

    Public Enum OLECMDID
        OLECMDID_PRINT = 6
    End Enum

End Namespace

Namespace AxSHDocVw

    Public Class DWebBrowserEvents2_BeforeNavigate2Event
        Public uRL As Object
        Public cancel As Boolean
    End Class

    Public Class DWebBrowserEvents2_ProgressChangeEvent
        Public progress As Integer
        Public progressMax As Integer
    End Class

    Public Class DWebBrowserEvents2_NavigateComplete2Event
        Public uRL As Object
    End Class

    Public Class DWebBrowserEvents2_NewWindow2Event
        Public cancel As Boolean
    End Class

    Public Class AxWebBrowser
        Inherits TextBox
        Implements ComponentModel.ISupportInitialize

        Public Event BeforeNavigate2(ByVal sender As Object, ByVal e As DWebBrowserEvents2_BeforeNavigate2Event)
        Public Event ProgressChange(ByVal sender As Object, ByVal e As DWebBrowserEvents2_ProgressChangeEvent)
        Public Event NavigateComplete2(ByVal sender As Object, ByVal e As DWebBrowserEvents2_NavigateComplete2Event)
        Public Event DownloadComplete As EventHandler
        ''' <summary>Never raised here: there are no pages that open windows.</summary>
        Public Event NewWindow2(ByVal sender As Object, ByVal e As DWebBrowserEvents2_NewWindow2Event)

        Public Property ContainingControl As ContainerControl
        Public Property OcxState As AxHost.State
        ''' <summary>
        ''' Always READYSTATE_COMPLETE in this stub; Internet Explorer's control passes through the
        ''' loading states while a page loads.
        ''' </summary>
        Public ReadOnly Property ReadyState As SHDocVw.tagREADYSTATE = SHDocVw.tagREADYSTATE.READYSTATE_COMPLETE
        Public ReadOnly Property LocationURL As String = ""

        Private ReadOnly History As New List(Of String)
        Private HistoryIndex As Integer = -1

        Public Sub New()
            Multiline = True
            [ReadOnly] = True
            ScrollBars = ScrollBars.Both
        End Sub

        ''' <summary>
        ''' The whole navigation, events included, ends before this returns, unlike Internet
        ''' Explorer's control, which navigates asynchronously. A navigation cancelled in
        ''' BeforeNavigate2 leaves the history as it was. A new one drops any forward entries past
        ''' HistoryIndex.
        ''' </summary>
        Public Sub Navigate(ByVal URL As String)
            If Show(URL) Then
                History.RemoveRange(HistoryIndex + 1, History.Count - HistoryIndex - 1)
                History.Add(URL)
                HistoryIndex = History.Count - 1
            End If
        End Sub

        Public Sub GoBack()
            If HistoryIndex > 0 AndAlso Show(History(HistoryIndex - 1)) Then HistoryIndex -= 1
        End Sub

        Public Sub GoForward()
            If HistoryIndex < History.Count - 1 AndAlso Show(History(HistoryIndex + 1)) Then HistoryIndex += 1
        End Sub

        Public Sub Refresh2()
            If HistoryIndex >= 0 Then Show(History(HistoryIndex))
        End Sub

        ''' <summary>
        ''' Does nothing in this stub; Internet Explorer's control halts a pending navigation.
        ''' </summary>
        Public Sub [Stop]()
        End Sub

        ''' <summary>Printing: there is no printer here, so nothing is printed.</summary>
        Public Sub ExecWB(ByVal Command As SHDocVw.OLECMDID, ByVal Options As Object)
        End Sub

        ''' <summary>Shows a page unless BeforeNavigate2 cancels it; True when shown.</summary>
        Private Function Show(ByVal URL As String) As Boolean
            Dim Before As New DWebBrowserEvents2_BeforeNavigate2Event With {.uRL = URL}
            RaiseEvent BeforeNavigate2(Me, Before)
            If Before.cancel Then Return False

            _LocationURL = URL
            Dim Page As String = URL
            Try
                If Not URL.Contains("://") AndAlso IO.File.Exists(URL) Then Page = IO.File.ReadAllText(URL)
            Catch
            End Try
            Text = Page
            [Select](0, 0)

            RaiseEvent ProgressChange(Me, New DWebBrowserEvents2_ProgressChangeEvent With {.progress = 1, .progressMax = 1})
            RaiseEvent NavigateComplete2(Me, New DWebBrowserEvents2_NavigateComplete2Event With {.uRL = URL})
            RaiseEvent DownloadComplete(Me, EventArgs.Empty)
            Return True
        End Function

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
