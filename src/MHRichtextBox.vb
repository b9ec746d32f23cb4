Imports System.ComponentModel

Public Class MHRichtextBox
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Public and WithEvents, so other code can reach the inner RichTextBox directly and handle its
    ''' events.
    ''' </summary>
    Public WithEvents Rtb1 As System.Windows.Forms.RichTextBox

    Public Sub New()
        MyBase.New()
        Rtb1 = New RichTextBox
        With Rtb1
            ' Fill docking keeps the inner box sized to the whole user control as it is resized.
            .Dock = DockStyle.Fill
            .Name = "Rtb1"
        End With
        Me.Controls.Add(Rtb1)
    End Sub

    'der Text des Memos, damit checkIFSave Aenderungen erkennt
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Overrides Property Text() As String
        Get
            ' Reads and writes go straight to the inner box, and the base UserControl text is
            ' never touched here.
            Return Rtb1.Text
        End Get
        Set(ByVal value As String)
            Rtb1.Text = value
        End Set
    End Property

End Class
