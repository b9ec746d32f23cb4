<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOnlineUpdate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.lTitel = New System.Windows.Forms.Label()
    Me.cCancel = New System.Windows.Forms.Button()
    Me.lUpdate = New System.Windows.Forms.Label()
    Me.cDownload = New System.Windows.Forms.Button()
    Me.chkCheckUpdateOnStart = New System.Windows.Forms.CheckBox()
    Me.SuspendLayout()
    '
    'lTitel
    '
    Me.lTitel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lTitel.BackColor = System.Drawing.Color.LightBlue
    Me.lTitel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lTitel.Location = New System.Drawing.Point(6, 9)
    Me.lTitel.Name = "lTitel"
    Me.lTitel.Size = New System.Drawing.Size(449, 57)
    Me.lTitel.TabIndex = 351
    Me.lTitel.Text = "Bleiben Sie immer auf dem aktuellsten Stand! Hier kann die Sofware über das Inter" & _
        "net aktualisiert werden."
    Me.lTitel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'cCancel
    '
    Me.cCancel.BackColor = System.Drawing.SystemColors.ControlLight
    Me.cCancel.Location = New System.Drawing.Point(349, 216)
    Me.cCancel.Name = "cCancel"
    Me.cCancel.Size = New System.Drawing.Size(106, 25)
    Me.cCancel.TabIndex = 353
    Me.cCancel.Text = "Schließen"
    Me.cCancel.UseVisualStyleBackColor = False
    '
    'lUpdate
    '
    Me.lUpdate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lUpdate.BackColor = System.Drawing.Color.White
    Me.lUpdate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lUpdate.Location = New System.Drawing.Point(6, 66)
    Me.lUpdate.Name = "lUpdate"
    Me.lUpdate.Size = New System.Drawing.Size(454, 82)
    Me.lUpdate.TabIndex = 354
    Me.lUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'cDownload
    '
    Me.cDownload.BackColor = System.Drawing.SystemColors.ControlLight
    Me.cDownload.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cDownload.ForeColor = System.Drawing.Color.Blue
    Me.cDownload.Location = New System.Drawing.Point(9, 165)
    Me.cDownload.Name = "cDownload"
    Me.cDownload.Size = New System.Drawing.Size(446, 36)
    Me.cDownload.TabIndex = 355
    Me.cDownload.Text = "Download"
    Me.cDownload.UseVisualStyleBackColor = False
    '
    'chkCheckUpdateOnStart
    '
    Me.chkCheckUpdateOnStart.AutoSize = True
    Me.chkCheckUpdateOnStart.Checked = True
    Me.chkCheckUpdateOnStart.CheckState = System.Windows.Forms.CheckState.Checked
    Me.chkCheckUpdateOnStart.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
    Me.chkCheckUpdateOnStart.Location = New System.Drawing.Point(13, 216)
    Me.chkCheckUpdateOnStart.Name = "chkCheckUpdateOnStart"
    Me.chkCheckUpdateOnStart.Size = New System.Drawing.Size(189, 20)
    Me.chkCheckUpdateOnStart.TabIndex = 356
    Me.chkCheckUpdateOnStart.Text = "Beim jedem Start prüfen."
    Me.chkCheckUpdateOnStart.UseVisualStyleBackColor = True
    '
    'frmOnlineUpdate
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.White
    Me.ClientSize = New System.Drawing.Size(463, 250)
    Me.Controls.Add(Me.chkCheckUpdateOnStart)
    Me.Controls.Add(Me.cDownload)
    Me.Controls.Add(Me.lUpdate)
    Me.Controls.Add(Me.cCancel)
    Me.Controls.Add(Me.lTitel)
    Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmOnlineUpdate"
    Me.ShowIcon = False
    Me.Text = "Online Update"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents lTitel As System.Windows.Forms.Label
  Friend WithEvents cCancel As System.Windows.Forms.Button
  Friend WithEvents lUpdate As System.Windows.Forms.Label
  Friend WithEvents cDownload As System.Windows.Forms.Button
  Friend WithEvents chkCheckUpdateOnStart As System.Windows.Forms.CheckBox
End Class
