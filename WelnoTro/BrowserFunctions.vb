''' <summary>
''' Forwards back, forward, stop, refresh, print and navigate requests to the web browser control
''' passed in, and opens the default mail handler with a prefilled message. Each method begins with
''' On Error Resume Next, so a failing call is ignored and no error reaches the caller. The
''' constructor records this instance in InstanceReferences.
''' </summary>
Public Class BrowserFunctions
    Public Sub New()
        InstanceReferences.BrowserFunctionsClass = Me
    End Sub

    Public Sub Back(ByVal BrowserControl As AxSHDocVw.AxWebBrowser)
        On Error Resume Next

        BrowserControl.GoBack()
    End Sub

    Public Sub Forward(ByVal BrowserControl As AxSHDocVw.AxWebBrowser)
        On Error Resume Next

        BrowserControl.GoForward()
    End Sub

    Public Sub StopLoading(ByVal BrowserControl As AxSHDocVw.AxWebBrowser)
        On Error Resume Next

        BrowserControl.Stop()
    End Sub

    Public Sub Refresh(ByVal BrowserControl As AxSHDocVw.AxWebBrowser)
        On Error Resume Next

        BrowserControl.Refresh2()
    End Sub

    Public Sub ChannelHome(ByVal BrowserControl As AxSHDocVw.AxWebBrowser)
        On Error Resume Next

        ' The channel list is filled from array element 1 onward, so list row 0 maps to element 1,
        ' hence the added one.
        BrowserControl.Navigate(MainWindowClass.DBFunctions.RetrieveData.ChannelListArray(MainWindowClass.CurrentChannelsListIndex + 1).Link)
    End Sub

    Public Sub Mail(ByVal Subject As String, ByVal Body As String)
        On Error Resume Next

        ' Each value is percent-encoded, so an "&", "#", "%" or line break in it stays in it.
        System.Diagnostics.Process.Start("mailto:?subject=" & Uri.EscapeDataString(Subject) & "&body=" & Uri.EscapeDataString(Body))
    End Sub

    Public Sub Print(ByVal BrowserControl As AxSHDocVw.AxWebBrowser)
        On Error Resume Next

        ' Option 1 asks the user through the print dialog rather than printing at once.
        BrowserControl.ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, 1)
    End Sub

    Public Sub Go(ByVal BrowserControl As AxSHDocVw.AxWebBrowser, ByVal URL As String)
        On Error Resume Next

        BrowserControl.Navigate(URL)
    End Sub
End Class
