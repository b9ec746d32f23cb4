<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
    Me.cApply = New System.Windows.Forms.Button()
    Me.cCancel = New System.Windows.Forms.Button()
    Me.cOK = New System.Windows.Forms.Button()
    Me.pg = New System.Windows.Forms.PropertyGrid()
    Me.SuspendLayout()
    '
    'cApply
    '
    Me.cApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cApply.BackColor = System.Drawing.SystemColors.ControlLight
    Me.cApply.Location = New System.Drawing.Point(508, 447)
    Me.cApply.Name = "cApply"
    Me.cApply.Size = New System.Drawing.Size(85, 23)
    Me.cApply.TabIndex = 8
    Me.cApply.Text = "Übernehmen"
    Me.cApply.UseVisualStyleBackColor = False
    '
    'cCancel
    '
    Me.cCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cCancel.BackColor = System.Drawing.SystemColors.ControlLight
    Me.cCancel.Location = New System.Drawing.Point(417, 447)
    Me.cCancel.Name = "cCancel"
    Me.cCancel.Size = New System.Drawing.Size(85, 23)
    Me.cCancel.TabIndex = 6
    Me.cCancel.Text = "Abbrechen"
    Me.cCancel.UseVisualStyleBackColor = False
    '
    'cOK
    '
    Me.cOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cOK.BackColor = System.Drawing.SystemColors.ControlLight
    Me.cOK.Location = New System.Drawing.Point(326, 447)
    Me.cOK.Name = "cOK"
    Me.cOK.Size = New System.Drawing.Size(85, 23)
    Me.cOK.TabIndex = 5
    Me.cOK.Text = "&OK"
    Me.cOK.UseVisualStyleBackColor = False
    '
    'pg
    '
    Me.pg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.pg.Location = New System.Drawing.Point(4, 4)
    Me.pg.Name = "pg"
    Me.pg.Size = New System.Drawing.Size(589, 437)
    Me.pg.TabIndex = 10
    '
    'frmSettings
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.WhiteSmoke
    Me.ClientSize = New System.Drawing.Size(597, 479)
    Me.Controls.Add(Me.pg)
    Me.Controls.Add(Me.cApply)
    Me.Controls.Add(Me.cCancel)
    Me.Controls.Add(Me.cOK)
    Me.Name = "frmSettings"
    Me.Padding = New System.Windows.Forms.Padding(1)
    Me.ShowIcon = False
    Me.Text = "Systemeinstellungen"
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents cApply As System.Windows.Forms.Button
  Friend WithEvents cCancel As System.Windows.Forms.Button
  Friend WithEvents cOK As System.Windows.Forms.Button
  Friend WithEvents pg As System.Windows.Forms.PropertyGrid


End Class
