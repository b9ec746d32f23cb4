<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDBUpdate
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lInfo = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.cStart = New System.Windows.Forms.Button()
        Me.cClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lInfo
        '
        Me.lInfo.Location = New System.Drawing.Point(12, 9)
        Me.lInfo.Name = "lInfo"
        Me.lInfo.Size = New System.Drawing.Size(400, 30)
        Me.lInfo.Text = "Fehlende Tabellen und Spalten werden in der geöffneten Datenbank angelegt."
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.Location = New System.Drawing.Point(12, 42)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(400, 200)
        Me.ListView1.TabIndex = 0
        Me.ListView1.View = System.Windows.Forms.View.List
        '
        'cStart
        '
        Me.cStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cStart.Location = New System.Drawing.Point(226, 250)
        Me.cStart.Name = "cStart"
        Me.cStart.Size = New System.Drawing.Size(105, 23)
        Me.cStart.TabIndex = 1
        Me.cStart.Text = "Update starten"
        '
        'cClose
        '
        Me.cClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cClose.Location = New System.Drawing.Point(337, 250)
        Me.cClose.Name = "cClose"
        Me.cClose.Size = New System.Drawing.Size(75, 23)
        Me.cClose.TabIndex = 2
        Me.cClose.Text = "Schliessen"
        '
        'frmDBUpdate
        '
        Me.ClientSize = New System.Drawing.Size(424, 285)
        Me.Controls.Add(Me.cClose)
        Me.Controls.Add(Me.cStart)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.lInfo)
        Me.MinimizeBox = False
        Me.Name = "frmDBUpdate"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Datenbankupdate"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lInfo As System.Windows.Forms.Label
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents cStart As System.Windows.Forms.Button
    Friend WithEvents cClose As System.Windows.Forms.Button
End Class
