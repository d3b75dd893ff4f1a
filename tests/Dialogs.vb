Imports System.Windows.Forms

''' <summary>
''' Answers the modal dialogs and message boxes that a test's step opens: a timer on the test's
''' thread looks at the open forms and hands each new one to the first answer whose type fits.
''' Message boxes are answered with their first button unless an answer names another, and their
''' text is kept in Messages, as is any exception of an answer, whose form is then disposed.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly Answers As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    Private ReadOnly Answered As New HashSet(Of Form)
    Private ReadOnly Ticker As New Timer With {.Interval = 50}
    Public MessageButton As String = ""
    Private Shared ReadOnly ShownRaised As Reflection.FieldInfo = GetType(Form).GetField("shown_raised", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

    Public Sub New()
        AddHandler Ticker.Tick, AddressOf Answer
        Ticker.Start()
    End Sub

    Public Function WhenShown(Of T As Form)(ByVal Action As Action(Of T)) As Dialogs
        Answers.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) Action(CType(f, T))))
        Return Me
    End Function

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        For Each OpenForm As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' A form is answered once its Load has ended and it has shown (Mono's shown_raised).
            If Not OpenForm.Visible OrElse Answered.Contains(OpenForm) OrElse Not CBool(ShownRaised.GetValue(OpenForm)) Then Continue For
            If OpenForm.GetType.Name = "MessageBoxForm" Then
                Answered.Add(OpenForm)
                Dim Text As Object = OpenForm.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(OpenForm)
                Messages.Add(CStr(Text))
                Dim Buttons As List(Of Button) = OpenForm.Controls.OfType(Of Button).OrderBy(Function(b) b.Left).ToList()
                Dim Choice As Button = If(Buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = MessageButton), Buttons(0))
                OpenForm.BeginInvoke(New Action(AddressOf Choice.PerformClick))
            Else
                For Each Entry As KeyValuePair(Of Type, Action(Of Form)) In Answers
                    If Entry.Key.IsInstanceOfType(OpenForm) Then
                        Answered.Add(OpenForm)
                        Dim Target As Form = OpenForm
                        Dim Respond As Action(Of Form) = Entry.Value
                        OpenForm.BeginInvoke(New Action(Sub()
                                                            Try
                                                                Respond(Target)
                                                            Catch ex As Exception
                                                                Messages.Add(ex.ToString)
                                                                Console.Error.WriteLine(ex)
                                                                Target.Dispose()
                                                            End Try
                                                        End Sub))
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>Lets the message loop run until Condition holds or the seconds pass.</summary>
    Public Shared Function WaitFor(ByVal Condition As Func(Of Boolean), Optional ByVal Seconds As Integer = 20) As Boolean
        Dim Until As Date = Now.AddSeconds(Seconds)
        Do Until Condition() OrElse Now > Until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return Condition()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
    End Sub

End Class
