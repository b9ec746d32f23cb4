' Stand-in for Microsoft Outlook's COM class Outlook.Application, which frmMain.FindOutlookItem
' (a mail dropped on the ticket list) and MHText make with CreateObject and drive late bound: the
' active explorer's selection holds the mails of Application.Selected, which its caller fills.
' SaveAs writes the mail as text (sender, date, subject, body) to the file.
Imports System.Collections.Generic
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Outlook

    <ProgId("Outlook.Application")>
    Public Class Application

        ''' <summary>The mails selected in Outlook, the first one is Selection.Item(1).</summary>
        Public Shared ReadOnly Selected As New List(Of MailItem)

        Public Function ActiveExplorer() As Explorer
            Return New Explorer
        End Function

    End Class

    Public Class Explorer

        Public ReadOnly Property Selection As New Selection

    End Class

    Public Class Selection

        Public ReadOnly Property Count As Integer
            Get
                Return Application.Selected.Count
            End Get
        End Property

        Public Function Item(ByVal index As Integer) As MailItem
            Return Application.Selected(index - 1)
        End Function

    End Class

    Public Class MailItem

        Public Property Subject As String = ""
        Public Property SenderName As String = ""
        Public Property SentOn As Date
        Public Property Body As String = ""
        Public Property FlagRequest As String = ""

        ' The mail stays in Outlook's folder: nothing to store here.
        Public Sub Save()
        End Sub

        Public Sub SaveAs(ByVal path As String, Optional ByVal type As Integer = 3)
            File.WriteAllText(path, "Von: " & SenderName & vbCrLf & "Gesendet: " & SentOn.ToString & vbCrLf &
                                    "Betreff: " & Subject & vbCrLf & vbCrLf & Body)
        End Sub

    End Class

End Namespace
