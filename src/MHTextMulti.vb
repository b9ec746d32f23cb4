' A text box with a German right-click edit menu, a read-only mode that still allows selecting
' text, and a flat button at its right edge whose action follows the Typ string. Setting Typ
' stores the mode and runs setIcon to change the button's look. A click on the button runs
' setProcess, which fills Text from a file or folder dialog, opens a mailto address, or starts the
' text through startProcess, and the same click also raises CustomButton_Click for subscribers.
' The read-only flag is enforced by the key overrides and shapes the menu in OnMouseDown, and each
' constructor call writes the five mode names into sTyp for FLDStringConverter.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Public Class MHTextMulti
    Inherits TextBox

    ''' <summary>
    ''' This is the control's own read-only flag; setReadOnly and Text_ReadOnly write it, and the
    ''' key and mouse overrides read it.
    ''' </summary>
    Private IsReadOnly As Boolean = False
    Private _sTag1 As String = ""
    Private _ShowButton As Boolean = True
    ''' <summary>
    ''' setIcon and setProcess match this value case for case. A string outside their five cases
    ''' keeps the current image and makes a click do nothing beyond raising CustomButton_Click.
    ''' </summary>
    Private _sFolderTyp As String = "Dateiauswahl"

    Public Event CustomButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    Public Sub New()
        MyBase.New()
        rmenu = New ContextMenuStrip
        mnuUndo = New ToolStripMenuItem
        mnuUndo.Text = "Rückgängig"
        mnuSep1 = New ToolStripSeparator
        mnuCut = New ToolStripMenuItem
        mnuCut.Text = "Ausschneiden"
        mnuCopy = New ToolStripMenuItem
        mnuCopy.Text = "Kopieren"
        mnuCopy.ShortcutKeys = Keys.Control Or Keys.C
        mnuCopy.ShortcutKeyDisplayString = "STRG+C"
        mnuCopy.ShowShortcutKeys = True
        mnuPaste = New ToolStripMenuItem
        mnuPaste.Text = "Einfügen"
        mnuDel = New ToolStripMenuItem
        mnuDel.Text = "Löschen"
        mnuSep2 = New ToolStripSeparator
        mnuSelectAll = New ToolStripMenuItem
        mnuSelectAll.Text = "Alles markieren"

        rmenu.Items.AddRange(New ToolStripItem() {mnuUndo, mnuSep1, mnuCut, mnuCopy, mnuPaste, mnuDel, mnuSep2, mnuSelectAll})

        AddHandler mnuUndo.Click, AddressOf mnuUndo_Click
        AddHandler mnuCut.Click, AddressOf mnuCut_Click
        AddHandler mnuCopy.Click, AddressOf mnuCopy_Click
        AddHandler mnuPaste.Click, AddressOf mnuPaste_Click
        AddHandler mnuDel.Click, AddressOf mnuDel_Click
        AddHandler mnuSelectAll.Click, AddressOf mnuSelectAll_Click

        ' Any text change enables Undo; only read-only mode in OnMouseDown turns it off again.
        AddHandler Me.TextChanged, AddressOf OnTextChanged 'für Button Rückgängig

        Me.ContextMenuStrip = rmenu
        ' Mono's text box brings a menu of its own, which would be shown instead of this one.
        Me.ContextMenu = Nothing

        ' Undo starts disabled until the first TextChanged, as nothing can be undone yet.
        mnuUndo.Enabled = False


        butAuswahl = New Button

        With butAuswahl
            .Height = Me.Height
            .ImageAlign = ContentAlignment.BottomCenter
            ' The file image matches the default Typ "Dateiauswahl". setIcon does not run here, so
            ' the transparent colours and hand cursor appear only once Typ is set.
            .Image = My.Resources._file
            .Width = 24
            .FlatStyle = FlatStyle.Flat
            .FlatAppearance.MouseDownBackColor = Control.DefaultBackColor
            .FlatAppearance.BorderSize = 0
            .BackColor = Control.DefaultBackColor
            .Cursor = Cursors.Default
            .Anchor = AnchorStyles.Right
            .Location = New Point(Me.Location.X + Me.Width - butAuswahl.Width - 1, Me.Location.Y)
            .TabStop = False
            .Font = New Font("Arial", 8)

            ' Button_MouseClick also handles this Click through its Handles clause, so one click
            ' runs both it and setProcess.
            AddHandler butAuswahl.Click, AddressOf setProcess

        End With

        Me.Controls.Add(butAuswahl)

        'füge strings "Dateiauswahl", "Ordnerauswahl für die DropDownBox hinzu
        ReDim Preserve sTyp(4)
        ' ReDim Preserve gives sTyp five slots, 0 to 4, and keeps earlier entries; each new box
        ' writes the same five names, which FLDStringConverter offers for Typ.
        sTyp.SetValue("Dateiauswahl", 0)
        sTyp.SetValue("Ordnerauswahl", 1)
        sTyp.SetValue("Email", 2)
        sTyp.SetValue("Link", 3)
        sTyp.SetValue("Kategorie", 4)


    End Sub

    ''' <summary>
    ''' Label, colours and cursor are reset first, so switching from Kategorie back to an image mode
    ''' clears the "..." text and the grey background.
    ''' </summary>
    Public Sub setIcon()
        butAuswahl.Text = ""
        butAuswahl.BackColor = Color.Transparent
        butAuswahl.FlatAppearance.MouseOverBackColor = Color.Transparent
        butAuswahl.Cursor = Cursors.Hand

        Select Case _sFolderTyp
            Case "Dateiauswahl"
                butAuswahl.Image = My.Resources._file
                CType(butAuswahl.Image, Bitmap).SetPixel(10, 10, Color.Transparent)
            Case "Ordnerauswahl"
                butAuswahl.Image = My.Resources._folder
                CType(butAuswahl.Image, Bitmap).SetPixel(10, 10, Color.Transparent)
            Case "Email"
                butAuswahl.Image = My.Resources._mail
                CType(butAuswahl.Image, Bitmap).SetPixel(10, 10, Color.Transparent)
            Case "Link"
                butAuswahl.Image = My.Resources._download
                CType(butAuswahl.Image, Bitmap).SetPixel(10, 10, Color.Transparent)
            Case "Kategorie"
                ' Kategorie shows a grey "..." button instead of an image, with the hover colour
                ' set to the same grey.
                butAuswahl.BackColor = SystemColors.ControlLight
                butAuswahl.FlatAppearance.MouseOverBackColor = SystemColors.ControlLight
                butAuswahl.Image = Nothing
                butAuswahl.Text = "..."
        End Select

    End Sub


    <Category("Button"), _
    Description("Tritt ein, wenn mit der Maus auf den Button geklickt wird.")> _
 Public Sub Button_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles butAuswahl.Click

        ' The text box, not the button, is passed as sender, so handlers get the control that
        ' holds Typ and Text.
        RaiseEvent CustomButton_Click(Me, New EventArgs())

    End Sub

    ''' <summary>
    ''' Hands the whole text to Process.Start as the file name. Empty text does nothing, and an
    ''' exception is written to errLog instead of leaving the method.
    ''' </summary>
    Public Sub startProcess()

        Try

            If (Me.Text.Length > 0) Then

                Dim p1 As New Process
                p1.StartInfo.FileName = Me.Text
                p1.Start()

            End If

        Catch ex As Exception
            errLog(ex.ToString())
        End Try

    End Sub

    Public Sub setProcess(sender As System.Object, e As EventArgs)

        Try

            Select Case _sFolderTyp
                Case "Dateiauswahl"
                    Dim dialog = New OpenFileDialog()
                    With dialog
                        ' Text is replaced only on OK; Cancel keeps the old value.
                        If .ShowDialog() = DialogResult.OK Then
                            Me.Text = .FileName
                        End If
                    End With
                    dialog.Dispose()
                Case "Ordnerauswahl"
                    Dim dialog = New FolderBrowserDialog()
                    ' The current text seeds the dialog, so it opens at the folder already chosen.
                    dialog.SelectedPath = Me.Text
                    With dialog
                        If .ShowDialog() = DialogResult.OK Then
                            ' An empty path after OK also leaves the old text in place.
                            If .SelectedPath <> "" Then
                                Me.Text = .SelectedPath
                            End If
                        End If
                    End With
                    dialog.Dispose()
                Case "Email"
                    ' The only check is an "@" somewhere in the text, so "x@" passes and opens
                    ' "mailto:x@"; anything without one gets a message box.
                    If (Me.Text.Contains("@") And Me.Text.Length > 0) Then
                        Dim p1 As New Process
                        p1.StartInfo.FileName = "mailto:" & Me.Text
                        p1.Start()
                    Else
                        MessageBox.Show("E-Mail ist nicht gültig")
                    End If
                Case "Link"
                    startProcess()
                ' Kategorie has no action of its own; the click reaches the form only through
                ' CustomButton_Click.
                Case "Kategorie"
            End Select


        Catch ex As Exception
            ' Exceptions from the dialogs or Process.Start are logged instead of leaving the click
            ' handler.
            errLog(ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Writes the same flag as Text_ReadOnly; the menu items follow at the next mouse down.
    ''' </summary>
    Public Sub setReadOnly(ByVal bolReadonly As Boolean)

        IsReadOnly = bolReadonly

    End Sub

    ''' <summary>
    ''' Read-only is enforced by dropping typed characters and the Delete key. TextBox.ReadOnly
    ''' stays off, so the text can still be selected.
    ''' </summary>
    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)

        ' Backspace also arrives here as a character, so it is dropped as well.
        If Me.IsReadOnly = True Then
            e.Handled = True
        End If
        MyBase.OnKeyPress(e)

    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)

        ' Delete raises no key press.
        If Me.IsReadOnly = True And e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
        MyBase.OnKeyDown(e)

    End Sub

    Public Sub OnTextChanged(ByVal sender As Object, ByVal e As EventArgs)

        mnuUndo.Enabled = True

    End Sub

    ''' <summary>
    ''' The item state is set on each mouse down, before the menu opens.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)

        ' Only right clicks update Select All, Delete, Cut and Copy from the text length; an empty
        ' box shows all four greyed out.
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

        ' Runs after the length check, so read-only overrides any items enabled above. Once it is
        ' cleared, Paste is enabled again; Undo waits for the next TextChanged.
        If Me.IsReadOnly = True Then
            mnuUndo.Enabled = False
            mnuPaste.Enabled = False
            mnuDel.Enabled = False
            mnuCut.Enabled = False
        Else
            mnuPaste.Enabled = True
        End If
        MyBase.OnMouseDown(e)

    End Sub


    <Category("Design"), _
    Description("Wenn eingeschaltet, kann Text nicht bearbeitet, aber markiert werden.")> _
    Public Property Text_ReadOnly() As Boolean
        Get
            Return IsReadOnly
        End Get
        Set(ByVal Value As Boolean)
            IsReadOnly = Value
        End Set
    End Property

    <Category("Design"), _
    Description("Eine weitere Tag-Eigeschaft")> _
    Public Property Tag1() As String
        Get
            Return _sTag1
        End Get
        Set(ByVal Value As String)
            _sTag1 = Value
        End Set
    End Property

    <Category("Button"), _
    Description("Button anzeigen.")> _
    Public Property Show_Button() As Boolean
        Get
            Return _ShowButton
        End Get
        Set(ByVal Value As Boolean)
            _ShowButton = Value
            butAuswahl.Visible = _ShowButton
        End Set
    End Property

    ''' <summary>
    ''' FLDStringConverter turns Typ into a drop-down of the sTyp names in the property grid while
    ''' still accepting free text.
    ''' </summary>
    <Category("OBDEZA"), _
    TypeConverter(GetType(FLDStringConverter)), _
    DisplayName("Typ"), _
    Description("Dateidialog oder Ordnerdialog")> _
    Public Property Typ() As String
        Get
            Return _sFolderTyp
        End Get
        Set(ByVal Value As String)
            _sFolderTyp = Value
            ' setIcon runs on every assignment, designer included, so the button picture follows
            ' the mode.
            setIcon()
        End Set
    End Property

    Friend WithEvents rmenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuUndo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSep3 As System.Windows.Forms.ToolStripSeparator

    Private Sub mnuUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Undo()
    End Sub

    Private Sub mnuCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cut()
    End Sub


    Private Sub mnuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Copy()
    End Sub


    Private Sub mnuPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Paste()
    End Sub

    Private Sub mnuDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Replacing the selection with an empty string deletes it without touching the clipboard;
        ' with no selection nothing changes.
        Me.SelectedText = ""
    End Sub

    Private Sub mnuSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.SelectAll()
    End Sub

    Friend WithEvents butAuswahl As System.Windows.Forms.Button

End Class
