' Restricts a text box to number input and keeps its text formatted as a decimal with Kommastellen
' places. OnKeyPress drops every key but digits, comma, minus, space and control codes 1 to 12,
' and strips spaces before the key goes in. The text is rewritten with the "n" format on
' Validating and on every Invalidated, so a repaint request reformats it too. Show_Calcbutton only
' shows or hides the flat button built in the constructor.
Option Strict On

Imports System.ComponentModel

Partial Class MHNumerictextbox
    Inherits System.Windows.Forms.TextBox

    ''' <summary>
    ''' Decimal places for the "n" format; 2 gives "n2", so 1234,5 shows as 1.234,50 under a German
    ''' culture.
    ''' </summary>
    Dim _intKommastellen As Integer = 0
    Dim _ShowCalcButton As Boolean = True

    Public Sub New()
        MyBase.New()

        AddHandler Me.Validating, AddressOf TextValidating
        AddHandler Me.Invalidated, AddressOf _Invalidated
        AddHandler Me.GotFocus, AddressOf gotFoc

        butAuswahl = New Button

        With butAuswahl
            .Height = Me.Height
            .ImageAlign = ContentAlignment.BottomCenter
            .Width = 18
            .FlatStyle = FlatStyle.Flat
            .FlatAppearance.MouseDownBackColor = Control.DefaultBackColor
            .FlatAppearance.BorderSize = 0
            .BackColor = Control.DefaultBackColor
            .Cursor = Cursors.Default
            .Anchor = AnchorStyles.Right
            .Location = New Point(Me.Location.X + Me.Width - butAuswahl.Width - 5, Me.Location.Y)
            .TabStop = False
        End With

        Me.Controls.Add(butAuswahl)

        _intKommastellen = 0

        MyBase.MaxLength = 20

        MyBase.Text = "0"

    End Sub

    Public Sub gotFoc(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.SelectAll()
    End Sub


    Protected Overrides Sub OnKeyPress(ByVal e As _
                    System.Windows.Forms.KeyPressEventArgs)

        Select Case Asc(e.KeyChar)
            ' The key is not yet inserted here. Spaces are stripped from the existing text, the
            ' caret is put back behind the same characters, and the key is then added by the box.
            ' Enter (13) falls outside these ranges and is dropped.
            Case 48 To 57, 44, 45, 32, 1 To 12     '0-9, Komma, Minus, Leerzeichen, Steuerzeichen (z.B. backspace)
                If MyBase.Text.Contains(" ") Then
                    ' Example: text "1 23" with the caret at 3, behind "1 2", gives the prefix
                    ' "12", so the caret moves to 2 and still sits behind the 2.
                    Dim iPos As Integer = validString(MyBase.Text.Substring(0, SelectionStart)).Length
                    Me.Text = validString(MyBase.Text)
                    SelectionStart = iPos
                End If
            Case Else
                e.Handled = True
        End Select
        MyBase.OnKeyPress(e)

    End Sub

    Public Sub TextValidating(ByVal sender As Object, ByVal e As CancelEventArgs)

        ' Text that CDec cannot read, such as a lone "-", is left as typed; the error is skipped
        ' and validation is never cancelled.
        On Error Resume Next

        If MyBase.Text.Length > 0 Then
            Me.Text = CDec(MyBase.Text).ToString("n" & _intKommastellen)
        End If

    End Sub

    Public Sub _Invalidated(ByVal sender As Object, ByVal e As InvalidateEventArgs)

        On Error Resume Next

        If MyBase.Text.Length > 0 Then
            Me.Text = CDec(MyBase.Text).ToString("n" & _intKommastellen)
        End If

    End Sub

    ''' <summary>
    ''' Removes every space and trims the ends; the loop covers only code 32.
    ''' </summary>
    Public Function validString(ByVal sValue As String) As String

        Dim Counter As Byte
        For Counter = 32 To 32
            sValue = Trim(Replace(sValue, Chr(Counter), ""))
        Next
        Return sValue
    End Function

    <Category("OBDEZA"), _
    Description("Anzahl der Kommastellen.")> _
 Public Property Kommastellen() As Integer
        Get
            Return _intKommastellen
        End Get
        Set(ByVal value As Integer)
            _intKommastellen = value
            ' Text that is no number, such as an empty box, stays as it is.
            Dim dValue As Decimal
            ' TryParse accepts group separators, so under a German culture "1.234,56" becomes
            ' "1.234,6" when one place is set.
            If Decimal.TryParse(Me.Text, dValue) Then Me.Text = dValue.ToString("n" & _intKommastellen)

        End Set
    End Property

    <Category("OBDEZA"), _
Description("Button für Taschenrechner anzeigen.")> _
Public Property Show_Calcbutton() As Boolean
        Get
            Return _ShowCalcButton
        End Get
        Set(ByVal Value As Boolean)
            _ShowCalcButton = Value
            butAuswahl.Visible = _ShowCalcButton
        End Set
    End Property

End Class
