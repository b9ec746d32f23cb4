Public Class ToolTests

    Private Shared Function Open(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().LastOrDefault
    End Function

    <Fact>
    Public Sub Explore()
        Ui(Sub()
               Dim db As String = NewDatabase()
               Dim main As frmMain = StartMain(db)
               modSys.sErr = ""
               ' OS list
               Using d As New Dialogs
                   d.Handle(Of frmSuche)(Sub(f)
                                             Console.WriteLine("OS rows " & f.gridSearch.RowCount & " " & f.Text)
                                             f.tbSucheText.Text = "Linux"
                                             Console.WriteLine("OS rows " & f.gridSearch.RowCount & " " & f.gridSearch.getCelltext(1))
                                             f.gridSearch.Rows(0).Selected = True
                                             f.tbDel.PerformClick()
                                             Console.WriteLine("after del rows " & f.gridSearch.RowCount)
                                             f.Close()
                                         End Sub)
                   d.Click("Yes")
                   main.mnuBetriebssysteme.PerformClick()
                   Console.WriteLine("texts " & String.Join("|", d.Texts))
               End Using
               Console.WriteLine("linux count " & getDSSQL("select count(*) from tStamm where fldArt='OS' and fldWert='Linux'", 0))
               ' edit a Geraet
               Using d As New Dialogs
                   d.Handle(Of frmSuche)(Sub(f)
                                             Console.WriteLine("Geraet rows " & f.gridSearch.RowCount)
                                             f.tbSucheText.Text = "Hub"
                                             f.gridSearch.Rows(0).Selected = True
                                             f.tbEdit.PerformClick()
                                             Console.WriteLine("after edit " & f.gridSearch.getCelltext(1))
                                             f.Close()
                                         End Sub)
                   d.Handle(Of frmSucheEdit)(Sub(e)
                                                 Console.WriteLine("edit shows " & e.tSubject.Text & " / " & e.lBetreff.Text)
                                                 e.tSubject.Text = "Hub alt"
                                                 e.cOK.PerformClick()
                                             End Sub)
                   main.mnuGerate.PerformClick()
               End Using
               Console.WriteLine("hub " & getDSSQL("select count(*) from tStamm where fldArt='Geraet' and fldWert like 'Hub%'", 0))
               ' set_stammtext
               execSQL("insert into tStamm (fldArt, fldWert) values ('Standort', 'Keller')", "")
               main.tbHardware.PerformClick()
               main.tbNew.PerformClick()
               Dim hw As frmHardware = Open(Of frmHardware)()
               Console.WriteLine("hw " & (hw IsNot Nothing))
               Using d As New Dialogs
                   d.Handle(Of frmSuche)(Sub(f)
                                             Console.WriteLine("standort rows " & f.gridSearch.RowCount & " vis " & f.tbAdd.Visible)
                                             f.gridSearch.Rows(0).Selected = True
                                             f.tbUebernahme.PerformClick()
                                         End Sub)
                   hw.cStandort.PerformClick()
               End Using
               Console.WriteLine("standort=" & hw.tStandort.Text & " retval=" & modSys.sRetVal)
               hw.Close()
               Console.WriteLine("ERR: " & modSys.sErr)
               CloseMain()
           End Sub)
    End Sub

End Class
