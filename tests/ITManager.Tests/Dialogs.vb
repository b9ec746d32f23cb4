''' <summary>
''' Answers the modal dialogs (message boxes, the program's own dialogs) that a step opens, so
''' that no test waits on one: a timer on the UI thread closes each new modal form with the next
''' answer and records its text.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Private ReadOnly answers As New Queue(Of Func(Of Form, Boolean))
    Private ReadOnly known As New HashSet(Of Form)
    Private WithEvents timer As New Timer With {.Interval = 50}
    Public ReadOnly Texts As New List(Of String)

    Public Sub New()
        For Each f As Form In Application.OpenForms
            known.Add(f)
        Next
        timer.Start()
    End Sub

    ''' <summary>Clicks the button with this text (for example "Yes", "No", "OK").</summary>
    Public Function Click(ByVal button As String) As Dialogs
        answers.Enqueue(Function(f) PressButton(f, button))
        Return Me
    End Function

    ''' <summary>Lets the test act on the dialog; the action closes it or leaves it open.</summary>
    Public Function Handle(ByVal action As Action(Of Form)) As Dialogs
        answers.Enqueue(Function(f)
                            action(f)
                            Return True
                        End Function)
        Return Me
    End Function

    Private Shared Function PressButton(ByVal f As Form, ByVal text As String) As Boolean
        For Each b As Button In AllControls(f).OfType(Of Button)()
            If b.Text.Replace("&", "") = text Then
                b.PerformClick()
                Return True
            End If
        Next
        Return False
    End Function

    Public Shared Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        Dim list As New List(Of Control)
        For Each child As Control In c.Controls
            list.Add(child)
            list.AddRange(AllControls(child))
        Next
        Return list
    End Function

    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If known.Contains(f) OrElse Not f.Visible OrElse Not f.Modal Then Continue For
            known.Add(f)
            Texts.Add(f.Text & ": " & String.Join(" ", AllControls(f).Where(Function(c) TypeOf c IsNot Button).Select(Function(c) c.Text)) & MessageText(f))
            If answers.Count > 0 Then
                answers.Dequeue()(f)
            Else
                f.Close()
            End If
        Next
    End Sub

    ' Mono's message box paints its text instead of holding it in a control.
    Private Shared Function MessageText(ByVal f As Form) As String
        Dim field = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If field Is Nothing Then Return ""
        Return " " & CStr(field.GetValue(f))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Stop()
        timer.Dispose()
    End Sub

End Class
