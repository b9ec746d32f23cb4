<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSucheEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.Label1 = New System.Windows.Forms.Label
        Me.tSubject = New System.Windows.Forms.TextBox
        Me.lBetreff = New System.Windows.Forms.Label
        Me.cCancel = New System.Windows.Forms.Button
        Me.cOK = New System.Windows.Forms.Button
        Me.tMemo = New ITManager.MHRichtextBox
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 391)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(696, 22)
        Me.StatusStrip1.TabIndex = 260
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 15)
        Me.Label1.TabIndex = 265
        Me.Label1.Text = "Beschreibung"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tSubject
        '
        Me.tSubject.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tSubject.Location = New System.Drawing.Point(127, 13)
        Me.tSubject.Name = "tSubject"
        Me.tSubject.Size = New System.Drawing.Size(309, 21)
        Me.tSubject.TabIndex = 262
        Me.tSubject.Tag = "tfAbteilung"
        '
        'lBetreff
        '
        Me.lBetreff.BackColor = System.Drawing.Color.Transparent
        Me.lBetreff.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lBetreff.Location = New System.Drawing.Point(10, 16)
        Me.lBetreff.Name = "lBetreff"
        Me.lBetreff.Size = New System.Drawing.Size(111, 35)
        Me.lBetreff.TabIndex = 264
        Me.lBetreff.Text = "Betreff"
        '
        'cCancel
        '
        Me.cCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cCancel.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cCancel.Location = New System.Drawing.Point(599, 365)
        Me.cCancel.Name = "cCancel"
        Me.cCancel.Size = New System.Drawing.Size(85, 23)
        Me.cCancel.TabIndex = 267
        Me.cCancel.Text = "Abbrechen"
        Me.cCancel.UseVisualStyleBackColor = False
        '
        'cOK
        '
        Me.cOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cOK.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cOK.Location = New System.Drawing.Point(508, 365)
        Me.cOK.Name = "cOK"
        Me.cOK.Size = New System.Drawing.Size(85, 23)
        Me.cOK.TabIndex = 266
        Me.cOK.Text = "&OK"
        Me.cOK.UseVisualStyleBackColor = False
        '
        'tMemo
        '
        Me.tMemo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tMemo.Location = New System.Drawing.Point(128, 51)
        Me.tMemo.Name = "tMemo"
        Me.tMemo.Size = New System.Drawing.Size(556, 308)
        Me.tMemo.TabIndex = 263
        '
        'frmSucheEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(696, 413)
        Me.Controls.Add(Me.cCancel)
        Me.Controls.Add(Me.cOK)
        Me.Controls.Add(Me.tMemo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tSubject)
        Me.Controls.Add(Me.lBetreff)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "frmSucheEdit"
        Me.ShowIcon = False
        Me.Text = "Stammsatz bearbeiten"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tMemo As ITManager.MHRichtextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tSubject As System.Windows.Forms.TextBox
    Friend WithEvents lBetreff As System.Windows.Forms.Label
    Friend WithEvents cCancel As System.Windows.Forms.Button
    Friend WithEvents cOK As System.Windows.Forms.Button
End Class
