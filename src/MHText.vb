' Extends the standard text box with a German context menu for editing and for inserting stamps
' (date, time, both, the logged-on user name, the sender of the item selected in Outlook), an F1
' shortcut that inserts a bracketed time-and-user stamp, a read-only mode, and a small "..."
' button placed at the right edge. The flag IsReadOnly is shared by the key handlers, which
' swallow typing and Delete, and by OnMouseDown, which enables or disables the menu entries on
' every mouse press before the menu opens. Every insert helper saves the caret, rebuilds Text with
' the stamp spliced in, then moves the caret behind it. Clicks on the button reach users only
' through the CustomButton_Click event.
Imports System.Windows.Forms


Public Class MHText
    Inherits TextBox

    'ReadOnly festlegen - Textfeld kann nur markiert, aber nicht bearbeitet werden.
    Private IsReadOnly As Boolean = False
    Friend WithEvents rmenu As ContextMenuStrip
    Friend WithEvents mnuUndo As ToolStripMenuItem
    Friend WithEvents mnuSep1 As ToolStripSeparator
    Friend WithEvents mnuCut As ToolStripMenuItem
    Friend WithEvents mnuCopy As ToolStripMenuItem
    Friend WithEvents mnuPaste As ToolStripMenuItem
    Friend WithEvents mnuDel As ToolStripMenuItem
    Friend WithEvents mnuSep2 As ToolStripSeparator
    Friend WithEvents mnuSelectAll As ToolStripMenuItem
    Friend WithEvents mnuSep3 As ToolStripSeparator
    Friend WithEvents mnuDate As ToolStripMenuItem
    Friend WithEvents mnuTime As ToolStripMenuItem
    Friend WithEvents mnuDateTime As ToolStripMenuItem
    Friend WithEvents mnuUserName As ToolStripMenuItem
    Friend WithEvents mnuClear As ToolStripMenuItem
    Friend WithEvents mnuOLKontakt As ToolStripMenuItem
    ''' <summary>
    ''' Backing values for the button properties; each setter copies its value onto butAuswahl1 at
    ''' once, so a getter reports what was last stored here rather than reading the button.
    ''' </summary>
    Private _ShowButton As Boolean = True
    Private _ButtonBackColor As Color = SystemColors.ControlLight
    Private _ButtonFont As Font = New Font("Arial", 8)
    Private _ButtonWidth As Integer = 30
    ''' <summary>
    ''' Plain storage behind Text1 and Datenbankfeld; nothing else in this class touches them, and
    ''' sText is not kept in step with the control's Text.
    ''' </summary>
    Protected sText As String = ""
    Protected sDBFeld As String = ""

    Public Sub New()
        Dim rmenu As New ContextMenuStrip

        ' Only Copy gets a shortcut key, shown with the German label STRG+C; the other entries
        ' work by mouse only.
        mnuUndo = New ToolStripMenuItem
        mnuUndo.Text = "Rückgängig"
        mnuSep1 = New ToolStripSeparator
        mnuCut = New ToolStripMenuItem()
        mnuCut.Text = "Ausschneiden"
        mnuCopy = New ToolStripMenuItem()
        mnuCopy.Text = "Kopieren"
        mnuCopy.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C
        mnuCopy.ShortcutKeyDisplayString = "STRG+C"
        mnuCopy.ShowShortcutKeys = True
        mnuPaste = New ToolStripMenuItem()
        mnuPaste.Text = "Einfügen"
        mnuDel = New ToolStripMenuItem()
        mnuDel.Text = "Löschen"
        mnuClear = New ToolStripMenuItem()
        mnuClear.Text = "Textfeld leeren"

        mnuSep2 = New ToolStripSeparator
        mnuSelectAll = New ToolStripMenuItem
        mnuSelectAll.Text = "Alles markieren"

        mnuSep3 = New ToolStripSeparator
        mnuDate = New ToolStripMenuItem
        mnuDate.Text = "Datum einfügen"
        mnuTime = New ToolStripMenuItem
        mnuTime.Text = "Zeit einfügen"
        mnuDateTime = New ToolStripMenuItem
        mnuDateTime.Text = "Datum und Zeit einfügen"
        mnuUserName = New ToolStripMenuItem
        mnuUserName.Text = "Angemeldeten Benutzernamen einfügen"
        mnuOLKontakt = New ToolStripMenuItem
        mnuOLKontakt.Text = "Aktuellen Outlooknamen einfügen"

        ' The array order is the menu order, so the Outlook entry appears above the user-name
        ' entry even though it is declared after it.
        rmenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {mnuUndo, mnuSep1, mnuCut, mnuCopy, mnuPaste, mnuDel, mnuClear, mnuSep2, mnuSelectAll, mnuSep3, mnuDate, mnuTime, mnuDateTime, mnuOLKontakt, mnuUserName})

        AddHandler mnuUndo.Click, AddressOf mnuUndo_Click
        AddHandler mnuCut.Click, AddressOf mnuCut_Click
        AddHandler mnuCopy.Click, AddressOf mnuCopy_Click
        AddHandler mnuPaste.Click, AddressOf mnuPaste_Click
        AddHandler mnuDel.Click, AddressOf mnuDel_Click
        AddHandler mnuSelectAll.Click, AddressOf mnuSelectAll_Click
        AddHandler mnuDate.Click, AddressOf mnuDate_Click
        AddHandler mnuTime.Click, AddressOf mnutime_Click
        AddHandler mnuDateTime.Click, AddressOf mnuDatetime_Click
        AddHandler mnuOLKontakt.Click, AddressOf mnuOLEmail_Click
        AddHandler mnuUserName.Click, AddressOf mnuUserName_Click
        AddHandler mnuClear.Click, AddressOf mnuClear_Click
        ' These handlers have their own two-argument signatures, so the base class keeps calling
        ' its own protected handlers and the events still fire normally.
        AddHandler Me.TextChanged, AddressOf Me.OnTextChanged
        AddHandler Me.KeyDown, AddressOf Me.OnKeyDown
        Me.ContextMenuStrip = rmenu
        ' Mono's text box brings a menu of its own, which would be shown instead of this one.
        Me.ContextMenu = Nothing

        ' Undo starts disabled and is switched on by the first TextChanged; after that only a
        ' mouse press in read-only mode disables it again.
        mnuUndo.Enabled = False
        ' The button is a child of the text box, so its location is in the text box's own
        ' coordinates.
        butAuswahl1 = New Button()


        With butAuswahl1
            .BringToFront()
            .FlatStyle = FlatStyle.Flat
            .FlatAppearance.MouseDownBackColor = Control.DefaultBackColor
            .FlatAppearance.BorderSize = 0
            .BackColor = Control.DefaultBackColor
            .Text = "..."
            ' Height is taken once, from the size at construction; with only the Right anchor,
            ' resizing keeps the button's distance to the right edge but does not stretch it.
            .Height = Me.Height
            .Width = _ButtonWidth
            .Cursor = System.Windows.Forms.Cursors.Default
            .Anchor = System.Windows.Forms.AnchorStyles.Right
        End With

        setButtonLocation()
        Me.Controls.Add(butAuswahl1)
        
    End Sub

    'Wenn es eine Textbox ohne Button sein soll - ReadOnly aktivieren.
    Public Sub setReadOnly(ByVal bolReadonly As Boolean)
        ' Same effect as setting Text_ReadOnly; the key handlers see the change at once, the menu
        ' on the next mouse press.
        IsReadOnly = bolReadonly
    End Sub
    'OnKeyDown-Funktion schreiben
    Sub OnKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' While read-only F1 inserts no stamp, and Delete, which raises no key press, is dropped.
        If e.KeyCode = Keys.F1 And Not IsReadOnly Then
            ' F1 is tested here because function keys raise no KeyPress.
            UserandDate()
        End If
        If e.KeyCode = Keys.Delete And IsReadOnly Then
            e.Handled = True
        End If
    End Sub
    'Tasteneingaben abfangen, wenn ReadOnly aktiv.
    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)

        ' Blocks every character that raises KeyPress, Backspace included; the base call still
        ' runs, so KeyPress subscribers see the event with Handled already set.
        If IsReadOnly Then
            e.Handled = True

        End If
        MyBase.OnKeyPress(e)
    End Sub

    Public Sub OnTextChanged(ByVal sender As Object, ByVal e As EventArgs)
        mnuUndo.Enabled = True
    End Sub

    ' Vor dem Anzeigen des Kontextmenüs anpassen
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        ' Cut, Copy, Delete and Select All depend only on whether any text exists, not on a
        ' selection; with text but nothing selected, Cut and Copy stay enabled.
        If e.Button = MouseButtons.Right Then
            If Me.TextLength = 0 Then
                mnuSelectAll.Enabled = False
                mnuDel.Enabled = False
                mnuCut.Enabled = False
                mnuCopy.Enabled = False
            Else
                mnuSelectAll.Enabled = True
                mnuDel.Enabled = True
                mnuCut.Enabled = True
                mnuCopy.Enabled = True
            End If
        End If
        ' This runs for every mouse button. Once read-only is cleared, the inserting entries are
        ' enabled again; Undo waits for the next TextChanged.
        If IsReadOnly = True Then
            ' Copy and Select All are not in this list, so in read-only mode text can still be
            ' selected and copied from the menu; Delete and Cut lose the state set above.
            mnuDateTime.Enabled = False
            mnuOLKontakt.Enabled = False
            mnuUserName.Enabled = False
            mnuUndo.Enabled = False
            mnuPaste.Enabled = False
            mnuDate.Enabled = False
            mnuDel.Enabled = False
            mnuCut.Enabled = False
            mnuTime.Enabled = False
            mnuClear.Enabled = False
        Else
            mnuDateTime.Enabled = True
            mnuOLKontakt.Enabled = True
            mnuUserName.Enabled = True
            mnuPaste.Enabled = True
            mnuDate.Enabled = True
            mnuTime.Enabled = True
            mnuClear.Enabled = True
        End If
        MyBase.OnMouseDown(e)
    End Sub

    ''' <summary>
    ' Ruft ReadOnly-Setting des Controls ab oder legt diesen fest.
    ''' </summary>
    <System.ComponentModel.Description("Wenn eingeschaltet, kann Text nicht bearbeitet, aber markiert werden.")> _
    <System.ComponentModel.Category("Design")> _
    Public Property Text_ReadOnly() As Boolean
        Get  ' Wir holen/berechnen den Wert
            Return IsReadOnly
        End Get
        Set(ByVal value As Boolean)
            IsReadOnly = value
        End Set
    End Property

    ''' <summary>
    ' Gibt an, ob Button anzeigen.
    ''' </summary>
    <System.ComponentModel.Description(" Button anzeigen.")> _
    <System.ComponentModel.Category("Button")> _
    Public Property Show_Button() As Boolean
        Get  ' Wir holen/berechnen den Wert
            Return _ShowButton
        End Get
        Set(ByVal value As Boolean)
            _ShowButton = value
            ' The button is visible by default because _ShowButton starts True and the constructor
            ' never hides it.
            butAuswahl1.Visible = _ShowButton
        End Set
    End Property

    ''' <summary>
    ' Gibt die Hintergrundfarbe des Button zurück oder legt sie fest.
    ''' </summary>
    <System.ComponentModel.Description("Hintergrundfarbe des Button.")> _
    <System.ComponentModel.Category("Button")> _
    Public Property Button_Backcolor() As Color
        Get  ' Wir holen/berechnen den Wert
            Return _ButtonBackColor
        End Get
        Set(ByVal value As Color)
            _ButtonBackColor = value
            butAuswahl1.BackColor = _ButtonBackColor
        End Set
    End Property

    ''' <summary>
    ' Gibt die Schriftart des Button zurück oder legt diese fest.
    ''' </summary>
    <System.ComponentModel.Description("Schriftart des Button.")> _
    <System.ComponentModel.Category("Button")> _
    Public Property Button_Font() As Font
        Get  ' Wir holen/berechnen den Wert
            Return _ButtonFont
        End Get
        Set(ByVal value As Font)
            _ButtonFont = value
            butAuswahl1.Font = _ButtonFont
        End Set
    End Property

    ''' <summary>
    ' Gibt die Breite des Button zurück oder legt diese fest.
    ''' </summary>
    <System.ComponentModel.Description("Breite des Button.")> _
    <System.ComponentModel.Category("Button")> _
   Public Property Button_Width() As Integer
        Get  ' Wir holen/berechnen den Wert
            Return _ButtonWidth
        End Get
        Set(ByVal value As Integer)
            _ButtonWidth = value
            butAuswahl1.Width = _ButtonWidth
            ' Repositioning keeps the right edge flush: a 100-wide box with a 40-wide button puts
            ' it at x = 60.
            setButtonLocation()
        End Set
    End Property

    Private Sub mnuClear_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Clear()
    End Sub
    Private Sub mnuUndo_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Undo()
    End Sub
    Private Sub mnuCut_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cut()
    End Sub
    Private Sub mnuCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Copy()
    End Sub
    Private Sub mnuPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Paste()
    End Sub
    Private Sub mnuDel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Replacing the selection with an empty string removes it without touching the clipboard,
        ' unlike Cut; with nothing selected the text is unchanged.
        Me.SelectedText = ""
    End Sub
    Private Sub mnuSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.SelectAll()
    End Sub
    Private Sub mnuDate_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Datum einfügen                                                            
        Dim strMydate As String
        Dim lngLen, lngPosition As Integer

        ' Now.Date is converted implicitly to text; since its time part is midnight, VB's
        ' conversion yields only the date, in the current culture's format.
        strMydate = Now.Date
        lngLen = strMydate.Length
        lngPosition = Me.SelectionStart
        ' The stamp goes in before any selected text instead of replacing it. Reassigning Text
        ' resets the caret, which is why the old position is saved first and restored past the
        ' inserted characters; it also raises TextChanged, enabling Undo.
        Me.Text = Text.Insert(Me.SelectionStart, strMydate)
        Me.SelectionStart = lngPosition + lngLen

    End Sub
    Private Sub mnutime_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Zeit einfügen                                                            
        Dim strMydate As String
        Dim lngLen, lngPosition As Integer

        strMydate = Now.ToShortTimeString
        lngLen = strMydate.Length
        lngPosition = Me.SelectionStart
        ' Same save, splice and restore pattern as the date entry.
        Me.Text = Text.Insert(Me.SelectionStart, strMydate)
        Me.SelectionStart = lngPosition + lngLen

    End Sub
    Private Sub mnuDatetime_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Datum und Zeit einfügen                                                            
        Dim strMydate As String
        Dim lngLen, lngPosition As Integer

        strMydate = Now.Date + " " + Now.ToShortTimeString
        lngLen = strMydate.Length
        ' One space is added on each side, so a 16-character stamp with the caret at 5 inserts 18
        ' characters and leaves the caret at 5 + 16 + 2 = 23, after the trailing space.
        If lngLen > 0 Then strMydate = " " + strMydate + " "
        lngPosition = Me.SelectionStart
        Me.Text = Text.Insert(Me.SelectionStart, strMydate)
        If lngLen > 0 Then
            Me.SelectionStart = lngPosition + lngLen + 2
        Else
            Me.SelectionStart = lngPosition + lngLen
        End If

    End Sub
    Private Sub mnuUserName_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Angemeldeten Benutzernamen einfügen       
        Dim strMydate As String
        Dim lngLen, lngPosition As Integer

        ' Environment.UserName is the account name of the user running the process.
        strMydate = System.Environment.UserName
        lngLen = strMydate.Length
        lngPosition = Me.SelectionStart
        Me.Text = Text.Insert(Me.SelectionStart, strMydate)
        Me.SelectionStart = lngPosition + lngLen
    End Sub
    Private Sub mnuOLEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Absendernamen der in Outlook markierten Nachricht einfügen       
        Dim strMydate As String
        Dim lngLen, lngPosition As Integer

        ' With no item selected in Outlook this is an empty string, so Text is reassigned
        ' unchanged and the caret stays where it was.
        strMydate = getOutlookEmail()
        lngLen = strMydate.Length
        lngPosition = Me.SelectionStart
        Me.Text = Text.Insert(Me.SelectionStart, strMydate)
        Me.SelectionStart = lngPosition + lngLen
    End Sub
    Public Sub UserandDate()
        ' User und Datum einfügen - F1-Taste                                                             
        Dim strMydate As String
        Dim lngLen, lngPosition As Integer

        ' Mid from position 1 with length 3 keeps the first three characters of the user name, or
        ' the whole name if it is shorter; the stamp is wrapped in square brackets.
        strMydate = "[ " & Now.Date & " " & Now.ToLongTimeString & " " & Mid(System.Environment.UserName, 1, 3) & " ]"
        lngLen = strMydate.Length
        ' Padded and placed like the date-and-time entry, so the caret ends after the trailing
        ' space.
        If lngLen > 0 Then strMydate = " " + strMydate + " "
        lngPosition = Me.SelectionStart
        Me.Text = Text.Insert(Me.SelectionStart, strMydate)
        If lngLen > 0 Then
            Me.SelectionStart = lngPosition + lngLen + 2
        Else
            Me.SelectionStart = lngPosition + lngLen
        End If

    End Sub
    ''' <summary>
    ''' Gibt den Text zurück oder legt diesen fest
    ''' </summary>
    Public Property Text1() As String
        Get
            ' Independent of the control's Text; reading it does not return what the user typed.
            Return sText
        End Get
        Set(ByVal value As String)
            sText = value
        End Set
    End Property
    ''' <summary>
    ''' Gibt das Datenbankfeld zurück oder legt dieses fest
    ''' </summary>
    Public Property Datenbankfeld() As String
        Get
            Return sDBFeld
        End Get
        Set(ByVal value As String)
            sDBFeld = value
        End Set
    End Property



    Friend WithEvents butAuswahl1 As System.Windows.Forms.Button

    Public Event CustomButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    <System.ComponentModel.Description("Tritt ein, wenn mit der Maus auf den Button geklickt wird.")> _
    <System.ComponentModel.Category("Button")> _
    Sub Button_MouseClick(ByVal sender As Object, ByVal e As EventArgs) Handles butAuswahl1.Click
        ' Raised with the text box as sender, not the inner button, so handlers can treat sender
        ' as the MHText.
        RaiseEvent CustomButton_Click(Me, New System.EventArgs)
    End Sub

    Public Sub setButtonLocation()
        ' Places the button flush with the right edge at the top: a 120-wide box and a 30-wide
        ' button give x = 90. It must run again whenever the button's width changes, as
        ' Button_Width does.
        butAuswahl1.Location = New System.Drawing.Point(Me.Width - butAuswahl1.Width, 0)
    End Sub

    Function getOutlookEmail() As String
        ' A failing call skips to the next statement instead of throwing, so the preset empty
        ' result can come back.
        On Error Resume Next
        ' Processes pending window messages before the blocking COM calls start.
        Application.DoEvents()
        getOutlookEmail = ""
        Dim oItem As Object
        Dim oSelection As Object
        Dim oApp As Object

        Dim objExplorer As Object

        ' Obtains an Outlook application object through COM automation; every call after this is
        ' late-bound.
        oApp = CreateObject("Outlook.Application")

        'get current selection (in the current mailfolder)
        objExplorer = oApp.ActiveExplorer()
        oSelection = objExplorer.Selection

        ' Returns during the first pass, so only the first selected item's sender name is used;
        ' with nothing selected the loop body never runs and the result stays empty.
        For i = 1 To oSelection.Count
            'Get the item (mail, appointment etc) from selection
            oItem = oSelection.Item(i)
            Return oItem.SenderName
        Next
    End Function

End Class
