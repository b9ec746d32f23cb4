Public Class TmpTests
    <Fact>
    Public Sub Dbg()
        Ui(Sub()
               Dim db As String = NewDatabase()
               Dim main As frmMain = StartMain(db)
               Console.WriteLine("before " & main.tbShowID.Checked & " reg=" & getSRegKey("ShowID", "none"))
               main.tbShowID.PerformClick()
               Console.WriteLine("after " & main.tbShowID.Checked & " reg=" & getSRegKey("ShowID", "none") & " vis=" & main.gridMain.Columns(0).Visible)
               saveRegKey("ShowID", "0", "")
               Console.WriteLine("direct reg=" & getSRegKey("ShowID", "none"))
               CloseMain()
           End Sub)
    End Sub
End Class
