' Declares the main window's controls as WithEvents fields (menus, toolbars, a context menu, a
' status strip, split containers, a grid, a list view, a rich text preview and a timer), plus four
' private state fields with starting values. The class is marked as designer-generated. The
' constructor only calls InitializeComponent. Dispose frees the components container and then
' hands over to the base Form so the window's own resources are released.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field is declared WithEvents, so any Handles clause bound to it attaches when
    ''' the field is assigned. If the field is later given a new object, those handlers move to the
    ''' new object. Until its first assignment each field is Nothing and a handler wired through it
    ''' never fires. Friend access lets other code in the same assembly reach these controls
    ''' directly.
    ''' </summary>
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ts1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ts2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ts3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ts4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ts5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtrasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpx As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents tbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbCopy As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents tbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cMnuFile As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cMnuNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cMnuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cMNUCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuArchiv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmnuArchiv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cMnuS As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cMnuMessage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbArchiv As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuMarkAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cMnuMarkAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grid As System.Windows.Forms.DataGridView
    Friend WithEvents Suchfeld As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Suchttext As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripSEarch As System.Windows.Forms.ToolStrip
    Friend WithEvents tbSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tArchiv As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tbLArchiv As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Kategorie As System.Windows.Forms.ColumnHeader
    Friend WithEvents tbSFlClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents vorschaufenster As System.Windows.Forms.RichTextBox
    Friend WithEvents mnuStartModul As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lTitel As clsLabel
    Friend WithEvents tbNavigation As System.Windows.Forms.ToolStrip
    Friend WithEvents tbHeute As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbAuswertungen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbTickets As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbUsers As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbHardware As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbSoftware As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbLieferanten As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbDoku As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbProjekte As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbZugriff As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbPass As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuShowSQL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbLog As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbPrintAllDoku As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsMandant As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbShowID As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' These four fields get their values from initializers. In Visual Basic these run after the
    ''' base Form constructor and before the rest of New, so they already hold these values when
    ''' InitializeComponent runs. iModul starts at 0. The three strings start as empty text or a
    ''' fixed path, never Nothing, so string operations on them need no null check before they are
    ''' first reassigned.
    ''' </summary>
    Private iModul As Integer = 0
    Private sTable As String = ""
    ''' <summary>
    ''' sFolder begins at the root of drive C, written here as a literal path rather than taken from
    ''' settings or the environment.
    ''' </summary>
    Private sFolder As String = "c:\"
    Private oldSWSQL As String = ""

    ''' <summary>
    ''' The constructor does nothing except call InitializeComponent. Any setup that touches the
    ''' controls must come after this call, because before it the WithEvents fields are still
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True when Dispose is called from code and False when it comes from the
        ' finalizer. Only in the first case may other managed objects be touched. components stays
        ' Nothing if nothing was ever added to it, so the check prevents a NullReferenceException.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the Form's own window handle and child controls are
        ' released however Dispose was reached.
        MyBase.Dispose(disposing)
    End Sub
End Class
