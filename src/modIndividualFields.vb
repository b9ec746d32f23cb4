''' <summary>
''' Builds one row of search controls per individual field configured in tSfields for a module,
''' stacking them down a TabPage. Each row is a label, then an input control chosen by the field's
''' fTyp. Each control is kept in the module-level array for its kind, at the row's index. The
''' Kategorie input's button is wired to startProcess, which reads the alias stored on that control.
''' After the loop, counter holds the number of rows built.
''' </summary>
Module modIndividualFields
    ''' <summary>
    ''' Each control array below is indexed by row number from 1, so slot 0 is never filled and a
    ''' row fills one slot in only one of these arrays.
    ''' </summary>
    Private t(99) As TextBox
    Private t1(99) As TextBox
    ''' <summary>
    ''' Declared as Object and resized per call, so member access on its labels is late-bound.
    ''' </summary>
    Private l(0) As Object
    Private li(0) As LinkLabel
    Private l1(99) As Label
    Private d(99) As MHDatePicker
    Private d1(99) As MHDatePicker
    Private n(99) As MHNumerictextbox
    Private f(99) As MHTextMulti
    Private cKrit(99) As ComboBox
    Private chk(99) As CheckBox
    Private c(99) As ComboBox
    ''' <summary>
    ''' Set to the number of rows built, but only when loadSearchControls finishes without an
    ''' exception.
    ''' </summary>
    Private counter As Integer = 0


    Public Sub loadSearchControls(iModul As Integer, tp As TabPage)
        Try
            Dim yint As Integer = 0
            Dim icount As Integer = 0
            ' Counts every field of the module, not only individual ones, so the label array sized
            ' from it is at least as large as the rows the filtered query returns.
            Dim count As Integer = modData.getDSSQL("select count(*) from tSfields where fModul = " & iModul, 0)
            Dim sSQL As String = "select ID, fField, fAlias, fTyp from tSfields where fModul = " & iModul & " and fIndividual = -1 order by fSort1 asc"

            ' When the module has no fields, nothing is built and counter becomes 0.
            If count > 0 Then
                ReDim l(count)
                For Each row As DataRow In modData.getDataRowCollection(sSQL, count, 0)
                    Dim fAlias As String = modSys.getDBText(row("fAlias"))
                    Dim fTyp As String = modSys.getDBText(row("fTyp"))
                    Dim fField As String = modSys.getDBText(row("fField"))

                    ' Rows are numbered from 1, which keeps index 0 unused in every array.
                    icount += 1
                    l(icount) = New Label
                    ' Each row after the first moves 27 pixels down; row 2 sits at 27 and row 3 at
                    ' 54.
                    If icount > 1 Then
                        yint += 27
                    End If
                    With l(icount)
                        .backcolor = Color.Transparent
                        .ImageAlign = ContentAlignment.MiddleCenter
                        .Parent = tp
                        .Parent.Controls.Add(l(icount))
                        .Name = "l" & icount
                        .Size = New Size(140, 20)
                        ' The first row is placed at fixed offsets (label 9, input 6) instead of
                        ' yint, which is still 0 then.
                        If icount = 1 Then
                            .Location = New Point(0, 9)
                        Else
                            .Location = New Point(0, yint)
                        End If
                        .Text = fAlias
                        .Refresh()
                    End With
                    ' An fTyp matching none of these cases leaves the row with only its label.
                    Select Case fTyp
                        Case "combo"
                            c(icount) = New ComboBox
                            With c(icount)
                                .Parent = tp
                                .Parent.Controls.Add(c(icount))
                                .Name = "c" & icount
                                ' The Tag joins a kind letter to the column name from fField;
                                ' combo, text, text1 and MHTextMulti inputs all use "t".
                                .Tag = "t" & fField
                                .Size = New Size(300, 20)
                                If icount = 1 Then
                                    .Location = New Point(150, 6)
                                Else
                                    .Location = New Point(150, yint)
                                End If
                            End With
                        Case "text"
                            t(icount) = New TextBox
                            With t(icount)
                                .Parent = tp
                                .Parent.Controls.Add(t(icount))
                                .Name = "t" & icount
                                .Tag = "t" & fField
                                .Size = New Size(300, 20)
                                .Multiline = True
                                If icount = 1 Then
                                    .Location = New Point(150, 6)
                                Else
                                    .Location = New Point(150, yint)
                                End If
                            End With
                        Case "text1"
                            t1(icount) = New TextBox
                            With t1(icount)
                                .Parent = tp
                                .Parent.Controls.Add(t1(icount))
                                .Name = "t1" & icount
                                .Tag = "t" & fField
                                .Size = New Size(450, 80)
                                .Multiline = True
                                .ScrollBars = ScrollBars.Both
                                If icount = 1 Then
                                    .Location = New Point(150, 6)
                                Else
                                    .Location = New Point(150, yint)
                                End If
                                ' The taller multiline box pushes later rows down 60 extra pixels.
                                ' For example, if it is the first row, yint becomes 60, so row 2
                                ' lands at 87 instead of 27.
                                yint += 60
                            End With
                        Case "file", "folder", "mail", "link", "Kategorie"
                            f(icount) = New MHTextMulti
                            With f(icount)
                                Select Case fTyp
                                    Case "file" : .Typ = "Dateiauswahl"
                                    Case "folder" : .Typ = "Ordnerauswahl"
                                    Case "mail" : .Typ = "Email"
                                    Case "link" : .Typ = "Link"
                                    ' Only the Kategorie case subscribes to the button click, and
                                    ' it stores the field alias in Tag1 for startProcess to read.
                                    Case "Kategorie" : .Typ = "Kategorie" : AddHandler .CustomButton_Click, AddressOf startProcess : .Tag1 = fAlias
                                End Select
                                .Parent = tp
                                .Parent.Controls.Add(f(icount))
                                .Name = "f" & icount
                                .Tag = "t" & fField
                                .Size = New Size(300, 20)
                                If icount = 1 Then
                                    .Location = New Point(150, 6)
                                Else
                                    .Location = New Point(150, yint)
                                End If
                            End With
                        Case "check"
                            chk(icount) = New CheckBox
                            With chk(icount)
                                .BackColor = Color.Transparent
                                .Parent = tp
                                .Parent.Controls.Add(chk(icount))
                                .Name = "chk" & icount
                                ' Checkboxes are tagged with "c", unlike the text-like inputs.
                                .Tag = "c" & fField
                                .Size = New Size(200, 20)
                                .TextAlign = ContentAlignment.TopLeft
                                If icount = 1 Then
                                    .Location = New Point(150, 6)
                                Else
                                    .Location = New Point(150, yint)
                                End If
                            End With
                        Case "zahl"
                            n(icount) = New MHNumerictextbox
                            With n(icount)
                                .Parent = tp
                                .Parent.Controls.Add(n(icount))
                                .Name = "z" & icount
                                ' Numeric inputs are tagged "n" but named with a "z" prefix.
                                .Tag = "n" & fField
                                .Size = New Size(80, 20)
                                .TextAlign = HorizontalAlignment.Right
                                .Show_Calcbutton = False
                                If icount = 1 Then
                                    .Location = New Point(150, 6)
                                Else
                                    .Location = New Point(150, yint)
                                End If
                            End With
                        Case "date"
                            d(icount) = New MHDatePicker
                            With d(icount)
                                .Parent = tp
                                .Parent.Controls.Add(d(icount))
                                .Name = "d" & icount
                                .Tag = "d" & fField
                                .Size = New Size(120, 60)
                                .clearDTP()
                                If icount = 1 Then
                                    .Location = New Point(150, 6)
                                Else
                                    .Location = New Point(150, yint)
                                End If
                            End With
                    End Select
                Next
            End If
            ' If an exception is raised earlier, this line is skipped, and any controls already
            ' added stay on the page.
            counter = icount
        Catch ex As Exception
            ' Errors are logged and not rethrown, so callers get no signal that the page was only
            ' partly built.
            modSys.errLog(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Click handler for the Kategorie button. It passes the clicked control's Tag1 (the field
    ''' alias) and the control itself on to modSys.set_stammtext.
    ''' </summary>
    Public Sub startProcess(sender As Object, e As EventArgs)
        Try
            ' sender is typed as Object, so tag1 is resolved at run time and depends on the sender
            ' being an MHTextMulti with Tag1 set.
            Call modSys.set_stammtext(sender.tag1, sender, Nothing)
        Catch ex As Exception
            modSys.errLog(ex.ToString)
        End Try
    End Sub

End Module
