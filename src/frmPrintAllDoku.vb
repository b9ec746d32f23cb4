''' <summary>
''' A dialog that exports the checked data modules as FastReport PDF files into a folder the user
''' picks, and can also show a report preview. Clicking OK runs printallPDF, which asks for the
''' folder and stores it in the shared PDFDokuPfad variable. It then calls PrintModules once for
''' each checked module and finally opens the folder. PrintModules builds the SQL query, fills a
''' DataSet over ODBC, hands the table to the report for that module, exports or previews it, and
''' copies the module's files folder. Because PrintModules reads PDFDokuPfad for every output path,
''' printallPDF must set it first. The password box is read by each export and is cleared only after
''' the whole batch.
''' </summary>
Public Class frmPrintAllDoku
    Private Sub frmPrintAllDoku_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        posForm(Me, 0)
    End Sub
    ''' <summary>
    ''' Passes the current window state to posFormSave on every close, whether the user pressed
    ''' Cancel or closed the window frame.
    ''' </summary>
    Private Sub frmPrintAllDoku_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        posFormSave(Me, Me.WindowState)
    End Sub
    Private Sub cOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cOK.Click
        printallPDF()
    End Sub
    Public Sub printallPDF()
        Try
            ' Starts from the stored export folder and passes c:\ as the fallback when no value is
            ' stored.
            PDFDokuPfad = getSRegKey("Exportpfad", "c:\")
            Dim FolderBrowserDialog As New FolderBrowserDialog
            With FolderBrowserDialog
                .ShowNewFolderButton = True
                .SelectedPath = PDFDokuPfad
                If (.ShowDialog = DialogResult.OK) Then
                    PDFDokuPfad = .SelectedPath
                    ' Only a confirmed choice is written back, so the next run opens the dialog in
                    ' the same folder.
                    saveRegKey("Exportpfad", PDFDokuPfad, "")
                Else
                    ' On cancel the path is set to empty, and the Length checks below then skip
                    ' both the exports and the opening of the folder.
                    PDFDokuPfad = ""
                End If
            End With
            If PDFDokuPfad.Length > 0 Then
                If Me.chkTickets.Checked Then
                    ' iID 0 exports the whole table without a row filter, and "pdf" selects file
                    ' export instead of a preview.
                    PrintModules(tblTickets, "Tickets", 0, "pdf")
                End If
                If Me.chkPass.Checked Then
                    PrintModules(tblPass, "Sicherheit", 0, "pdf")
                End If
                If Me.chkDoku.Checked Then
                    PrintModules(tblDocumentation, "Dokumentation", 0, "pdf")
                End If
                If Me.chkSoftware.Checked Then
                    PrintModules(tblSoftware, "Software", 0, "pdf")
                End If
                If Me.chkHardware.Checked Then
                    PrintModules(tblHardware, "Hardware", 0, "pdf")
                End If
                If Me.chkKontakte.Checked Then
                    PrintModules(tblSupplier, "Lieferanten", 0, "pdf")
                End If
                If Me.chkAnwender.Checked Then
                    PrintModules(tblUsers, "Anwender", 0, "pdf")
                End If
                ' The password is cleared after the last module, so every PDF in this batch gets
                ' the same password.
                Me.tPDFPasswort.Text = ""
            End If
            If PDFDokuPfad.Length > 0 Then
                Dim p As New Process
                With p
                    ' Hands the folder path itself to Process.Start so the exported files are
                    ' shown to the user.
                    .StartInfo.FileName = PDFDokuPfad
                    .Start()
                End With
            End If
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' bolPrint is a string: "pdf" exports and "preview" shows the report, while any other value
    ''' fills the data but does neither. Errors are logged and not rethrown, so printallPDF goes on
    ''' with the next module.
    ''' </summary>
    Public Sub PrintModules(ByVal sTable As String, ByVal sPDFName As String, ByVal iID As Integer, ByVal bolPrint As String)
        Dim con As Odbc.OdbcConnection = Nothing
        Dim da As Odbc.OdbcDataAdapter
        Dim dataSet1 As DataSet
        Try
            ' With PDFDokuPfad "D:\Export" and sPDFName "Software", this gives
            ' "D:\Export\Software.pdf".
            Dim PDFDSName = PDFDokuPfad & "\" & sPDFName & ".pdf"
            Dim pdfExport As New FastReport.Export.Pdf.PDFExport
            Dim Filter As String = ""
            With pdfExport
                .Author = "BRAVAREN IT-Manager"
                .Creator = "BRAVAREN IT-Manager"
                .Subject = "BRAVAREN IT-Manager " & sPDFName
                .Title = sPDFName
                .DisplayDocTitle = True
                ' An empty box leaves the PDF without a user password.
                If Me.tPDFPasswort.Text.Length > 0 Then
                    .UserPassword = Me.tPDFPasswort.Text
                End If
            End With
            dataSet1 = New DataSet
            Select Case sTable
                Case tblUsers
                    With Me.rptAnwender
                        Dim dts1 As FastReport.Data.TableDataSource = .Report.GetDataSource(tblUsers)
                        ' Reuses the query stored in the report design so the columns match its
                        ' layout. The ID filter is appended as a WHERE clause on alias t, so the
                        ' stored query must use that alias and end without a WHERE.
                        Filter = dts1.SelectCommand
                        If iID > 0 Then
                            Filter = Filter & " where t.ID =  " & iID
                        End If
                        dts1.SelectCommand = Filter
                    End With
                Case tblSoftware
                    With Me.rptSoftware
                        Dim dts1 As FastReport.Data.TableDataSource = .Report.GetDataSource("SoftwareRevision")
                        Filter = dts1.SelectCommand
                        If iID > 0 Then
                            Filter = Filter & " where t.ID =  " & iID
                        End If
                        dts1.SelectCommand = Filter
                    End With
                Case tblHardware
                    With Me.rptHardware
                        Dim dts1 As FastReport.Data.TableDataSource = .Report.GetDataSource("Hardware")
                        Filter = dts1.SelectCommand
                        If iID > 0 Then
                            Filter = Filter & " where t.ID =  " & iID
                        End If
                        dts1.SelectCommand = Filter
                    End With
                Case tblSupplier
                    With Me.rptKontakte
                        Dim dts1 As FastReport.Data.TableDataSource = .Report.GetDataSource("Kontakte")
                        Filter = dts1.SelectCommand
                        If iID > 0 Then
                            ' The contacts query filters on an unqualified ID, so its stored query
                            ' needs no t alias.
                            Filter = Filter & " where ID =  " & iID
                        End If
                        dts1.SelectCommand = Filter
                    End With
                Case tblPass
                    With Me.rptPass
                        Dim dts1 As FastReport.Data.TableDataSource = .Report.GetDataSource("tPass")
                        Filter = dts1.SelectCommand
                        ' If the report stores no query, this falls back to selecting every column
                        ' of the table.
                        If Filter.Length = 0 Then
                            Filter = "select * from " & sTable
                        End If
                        If iID > 0 Then
                            Filter = Filter & " where ID =  " & iID
                        End If
                        dts1.SelectCommand = Filter
                    End With
                Case Else
                    ' WHERE ID > 0 serves as an anchor so each later condition can start with
                    ' "and". Example: table X, archive unchecked and iID 5 give "select * from X
                    ' where ID  > 0  and fArchiv = 0 and ID =  5 order by ID desc".
                    Filter = "select * from " & sTable
                    Filter = Filter & " where ID  > 0 "
                    If Me.chkArchiv.Checked = False Then
                        Filter = Filter & " and fArchiv = 0"
                    End If
                    If iID > 0 Then
                        Filter = Filter & " and ID =  " & iID
                    End If
                    Filter = Filter & " order by ID desc"
            End Select

            ' Each call opens its own connection. It is closed at the end, or disposed in the
            ' Catch block if a step fails.
            con = New Odbc.OdbcConnection(getODBCConnString)
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            da = New Odbc.OdbcDataAdapter(Filter, con)
            ' The DataTable is named after sTable, and the RegisterData calls below look it up by
            ' that name.
            da.Fill(dataSet1, sTable)

            Select Case sTable
                Case tblUsers
                    ' The second argument is the name the report design binds to. It matches the
                    ' data source whose query was changed above, so the edited query and the
                    ' filled data belong to the same source.
                    Me.rptAnwender.RegisterData(dataSet1.Tables.Item(sTable), sTable)
                    Select Case bolPrint
                        Case "pdf"
                            ' If Prepare returns False, no file is written for this module.
                            If Me.rptAnwender.Prepare Then
                                Me.rptAnwender.Export(pdfExport, PDFDSName)
                            End If
                        Case "preview"
                            Me.rptAnwender.Show(False)
                    End Select
                Case tblSoftware
                    Me.rptSoftware.RegisterData(dataSet1.Tables.Item(sTable), "SoftwareRevision")
                    Select Case bolPrint
                        Case "pdf"
                            If Me.rptSoftware.Prepare Then
                                Me.rptSoftware.Export(pdfExport, PDFDSName)
                            End If
                        Case "preview"
                            Me.rptSoftware.Show(False)
                    End Select
                Case tblSupplier
                    Me.rptKontakte.RegisterData(dataSet1.Tables.Item(sTable), "Kontakte")
                    Select Case bolPrint
                        Case "pdf"
                            If Me.rptKontakte.Prepare Then
                                Me.rptKontakte.Export(pdfExport, PDFDSName)
                            End If
                        Case "preview"
                            Me.rptKontakte.Show(False)
                    End Select
                Case tblHardware
                    Me.rptHardware.RegisterData(dataSet1.Tables.Item(sTable), "Hardware")
                    Select Case bolPrint
                        Case "pdf"
                            If Me.rptHardware.Prepare Then
                                Me.rptHardware.Export(pdfExport, PDFDSName)
                            End If
                        Case "preview"
                            Me.rptHardware.Show(False)
                    End Select
                Case tblDocumentation
                    Me.rptDoku.RegisterData(dataSet1.Tables.Item(sTable), sTable)
                    Select Case bolPrint
                        Case "pdf"
                            If Me.rptDoku.Prepare Then
                                Me.rptDoku.Export(pdfExport, PDFDSName)
                            End If
                        Case "preview"
                            Me.rptDoku.Show(False)
                    End Select

                    ' The documentation module copies the Dokumentation folder here, and the
                    ' shared copy step below does the same again because its sPDFName is the same
                    ' name.
                    My.Computer.FileSystem.CopyDirectory(mhs.DocPath & "\Dokumentation", PDFDokuPfad & "\files\Dokumentation", True)

                Case tblTickets
                    Me.rptTickets.RegisterData(dataSet1.Tables.Item(sTable), sTable)
                    Select Case bolPrint
                        Case "pdf"
                            If Me.rptTickets.Prepare Then
                                Me.rptTickets.Export(pdfExport, PDFDSName)
                            End If
                        Case "preview"
                            Me.rptTickets.Show(False)
                    End Select
                Case tblPass
                    ' The freshly created DataSet holds only the table filled above, so index 0 is
                    ' that table.
                    Dim dtPass As DataTable = dataSet1.Tables(0)
                    Dim rPass As FastReport.Report = Nothing
                    ' The list checkbox chooses between the list layout and the detail layout;
                    ' both receive the same data.
                    If Me.chkListe.Checked Then
                        rPass = Me.rptPassListe
                    Else
                        rPass = Me.rptPass
                    End If
                    ' Decryption only changes the in-memory rows, so the report prints plain text
                    ' without the database being written. An empty fPass stays empty.
                    For Each row As DataRow In dtPass.Rows
                        row("fPass") = Decrypt(getDBText(row("fPass")))
                    Next
                    dtPass.EndInit()
                    rPass.RegisterData(dtPass, sTable)
                    Select Case bolPrint
                        Case "pdf"
                            If rPass.Prepare Then
                                rPass.Export(pdfExport, PDFDSName)
                            End If
                        Case "preview"
                            rPass.Show(False)
                    End Select
            End Select

            ' Copies the module's attachment folder into files\<name> with overwrite on. This runs
            ' after the export, so if the source folder is missing the PDF already exists and the
            ' exception is only logged.
            My.Computer.FileSystem.CopyDirectory(mhs.DocPath & "\" & sPDFName, PDFDokuPfad & "\files\" & sPDFName, True)
            con.Close()
            con.Dispose()

        Catch ex As Exception
            ' con is still Nothing if the failure happened before the connection was created, so
            ' the check prevents a second exception inside the handler.
            If con IsNot Nothing Then con.Dispose()
            errLog(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Closes without exporting, and the FormClosing handler still saves the window state.
    ''' </summary>
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

End Class
