' Paints a label with its own background, a gradient from cornflower blue to white, and draws its
' text in bold white 12-point Arial at the fixed offset 10, 15. The base painting is never called,
' so the label's own colours, font and alignment do not show.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.Data.OleDb

Public Class clsLabel
    Inherits Label

    Private ReadOnly fntTitel As New Font("Arial", 12, FontStyle.Bold)

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Label_Gradient(Me, e, 10, 15, Me.Text, _
       fntTitel, Brushes.White)
    End Sub
    Private Sub Label_Gradient(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.PaintEventArgs, _
    ByVal x As Integer, ByVal y As Integer, ByVal txt As String, ByVal _
    fnt As Font, ByVal hBrush As Brush)
        ' Standard Graphics Object  
        With e.Graphics

            ' Erstelle einen Vert.Farbverlauf 
            Dim p1 As Point = New Point(0, 0)
            ' Ending the brush at the bottom-right corner makes the gradient diagonal; sender is
            ' Object, so Width and Height are read late-bound.
            Dim p2 As Point = New Point(sender.Width, sender.Height)
            Dim HGradient As New LinearGradientBrush(p1, p2, Color.CornflowerBlue, Color.White)

            ' Zeichne den Hintergrund 
            .FillRectangle(HGradient, 0, 0, _
            sender.Width, sender.Height)

            ' Zeichne den Text 
            .DrawString(txt, fnt, hBrush, x, y)

            ' ...und Schrott weg damit. 
            HGradient.Dispose()
        End With
    End Sub
End Class
