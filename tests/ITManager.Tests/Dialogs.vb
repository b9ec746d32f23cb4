''' <summary>
''' Answers the modal dialogs (message boxes, the program's own dialogs) that a step opens, so
''' that no test waits on one: a timer on the UI thread hands each new modal form to the first
''' answer that fits it, or closes it, and records its text.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Private ReadOnly answers As New List(Of KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form)))
    Private ReadOnly known As New HashSet(Of Form)
    Private ReadOnly answered As New List(Of Form)
    Private WithEvents timer As New Timer With {.Interval = 50}
    Private failure As Exception
    Public ReadOnly Texts As New List(Of String)

    Public Sub New()
        For Each f As Form In Application.OpenForms
            known.Add(f)
        Next
        timer.Start()
    End Sub

    ''' <summary>Clicks the button with this text (for example "Yes", "No") in the next message box.</summary>
    Public Function Click(ByVal button As String) As Dialogs
        Return Handle("MessageBoxForm", Sub(f) PressButton(f, button))
    End Function

    ''' <summary>Acts on the next dialog of type T.</summary>
    Public Function Handle(Of T As Form)(ByVal action As Action(Of T)) As Dialogs
        answers.Add(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(Function(f) TypeOf f Is T, Sub(f) action(DirectCast(f, T))))
        Return Me
    End Function

    ''' <summary>Acts on the next dialog whose class has this name (Mono's own dialogs).</summary>
    Public Function Handle(ByVal typeName As String, ByVal action As Action(Of Form)) As Dialogs
        answers.Add(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(Function(f) f.GetType.Name = typeName, action))
        Return Me
    End Function

    Public Shared Sub PressButton(ByVal f As Form, ByVal text As String)
        AllControls(f).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = text).PerformClick()
    End Sub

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
            answered.Add(f)
            Texts.Add(f.Text & ": " & String.Join(" ", AllControls(f).Where(Function(c) TypeOf c IsNot Button).Select(Function(c) c.Text)) & MessageText(f))
            Dim i As Integer = answers.FindIndex(Function(a) a.Key(f))
            Dim answer As Action(Of Form) = AddressOf CloseForm
            If i >= 0 Then
                answer = answers(i).Value
                answers.RemoveAt(i)
            End If
            ' posted, so that this tick ends and the timer goes on serving dialogs the answer opens
            Dim dialog As Form = f
            f.BeginInvoke(Sub()
                              Try
                                  answer(dialog)
                              Catch ex As Exception
                                  If failure Is Nothing Then failure = ex
                                  dialog.Close()
                              End Try
                          End Sub)
        Next
    End Sub

    Private Shared Sub CloseForm(ByVal f As Form)
        f.Close()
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
        ' disposed while their owners live: Mono's finalizer of a dialog lays out its owner, whose
        ' fonts may be gone by then, and that ends the test process
        For Each f As Form In answered.Where(Function(a) Not a.Visible)
            f.Dispose()
        Next
        If failure IsNot Nothing Then Throw New Exception("Dialog: " & failure.Message, failure)
    End Sub

End Class
