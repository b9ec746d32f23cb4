Imports System.Data.OleDb

Module modData
#Region "Daten Laden aus DB in Container"
    ''' <summary>
    ''' Shared accumulator for checkIFSave and checkControls. Only checkIFSave clears it, so calling
    ''' checkControls directly appends to whatever the previous run left behind.
    ''' </summary>
    Dim sUpdate As String = ""
    ''' <summary>
    ''' Reads the row with this ID and copies its columns into the tagged controls of Container. The
    ''' first character of a control's Tag picks the kind of value, and the rest of the Tag names
    ''' the column. Child containers are searched with the same table and ID, and each nested call
    ''' opens its own connection and runs its own query.
    ''' </summary>
    Public Sub load_Data(ByVal Container As Object, ByVal sTable As String, ByVal iID As Integer)
        Dim sSpalte As String = ""
        Dim Con1 As OleDbConnection = Nothing
        Try
            Con1 = New OleDbConnection(getOLEDBConnString)
            Con1.Open()
            ' When no row has this ID, the While body never runs and every control keeps its
            ' current value.
            Dim sSQL As String = "select  * from " & sTable & " where ID = " & iID & " "
            Dim command As New OleDbCommand(sSQL, Con1)
            Dim reader As OleDbDataReader = command.ExecuteReader()

            While reader.Read()

                ' Container is late-bound, so HasChildren and Controls are resolved at run time on
                ' whatever object is passed in.
                If Container.haschildren Then
                    For Each ctr In Container.controls
                        ' Untagged controls are not filled, but they are still searched for tagged
                        ' children further down.
                        If ctr.Tag <> "" Then
                            ' Mid is 1-based, so for Tag "nMenge" the kind is "n" and the column
                            ' is "Menge".
                            sSpalte = Mid(ctr.Tag, 2)
                            Select Case Mid(ctr.Tag, 1, 1)
                                Case "n" 'numeric
                                    ctr.Text = getDBZahl(reader(sSpalte))
                                Case "y" 'numeric
                                    ' The "y" kind writes into the control's tpreis member, not
                                    ' into the control's own Text.
                                    ctr.tpreis.text = getDBZahl(reader(sSpalte))
                                Case "t" 'text
                                    ctr.Text = getDBText(reader(sSpalte))
                                Case "r" 'rtf
                                    ctr.Rtb1.rtf = reader(sSpalte)
                                Case "c" 'Checkbox
                                    ctr.checked = convert2Bol(reader(sSpalte))
                                Case "d" 'DTP
                                    Dim sDatum As String = getDBText(reader(sSpalte))
                                    ' Both the marker date string and an empty value switch the
                                    ' picker to custom format and call cleardtp, so no date is
                                    ' shown.
                                    If sDatum = "01.01.1950" Or sDatum.Length = 0 Then
                                        ctr.Format = DateTimePickerFormat.Custom
                                        ctr.cleardtp()
                                    Else
                                        ctr.Value = CDate(sDatum)
                                    End If
                                Case "z" 'ADATE
                                    Dim sDatum As String = getDBText(reader(sSpalte))
                                    ' Only the marker string blanks this picker, using a
                                    ' single-space custom format. An empty value takes the Else
                                    ' branch and sets Text to "".
                                    If sDatum = "01.01.1950" Then
                                        ctr.Format = DateTimePickerFormat.Custom
                                        ctr.CustomFormat = " "
                                    Else
                                        ctr.Text = sDatum
                                    End If
                            End Select
                        End If
                        ' The recursion runs after the tag case, so a tagged container is filled
                        ' and then searched as well. It runs while this reader is still open.
                        If ctr.HasChildren Then
                            load_Data(ctr, sTable, iID)
                        End If
                    Next
                End If
                
            End While
            reader.Close()
            reader = Nothing
            command.Dispose()
            Con1.Close()
            Con1.Dispose()
        Catch ex As Exception
            Con1.Dispose()
            ' Errors are logged and swallowed, so the caller gets no sign that loading failed.
            errLog(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Copies tagged control values from each TabPage into the row with this ID, stamps audit
    ''' columns, and writes the row back through a command builder. An iID of 0 means a new row, and
    ''' the new identity value is returned in that case. Any other iID edits the existing row and
    ''' returns the same iID.
    ''' </summary>
    Public Function save_data(ByVal iID As Integer, ByVal sTable As String, ByVal Container As TabControl, ByVal PID As Integer, ByVal sPID As String) As Integer
        Dim sSpalte As String = ""
        Dim Con1 As OleDbConnection = Nothing
        Try
            
            Con1 = New OleDbConnection(getOLEDBConnString)
            If Con1.State = ConnectionState.Closed Then Con1.Open()
            Dim sSQL As String = "select * from " & sTable & "  where ID = " & iID & "  "
            Dim dla As New OleDbDataAdapter(sSQL, Con1)
            Dim dt As New DataTable
            Dim dr As DataRow = dt.NewRow
            
            dla.Fill(dt)
            ' Only the direct children of each TabPage are read; unlike load_Data there is no
            ' recursion. The "y" and "z" kinds are not saved.
            For Each Page As TabPage In Container.TabPages
                For Each ctr In Page.Controls
                    If ctr.Tag <> "" Then
                        sSpalte = Mid(ctr.Tag, 2)
                        Select Case Mid(ctr.Tag, 1, 1)
                            Case "n" 'numeric
                                If iID = 0 Then
                                    ' Every "." in the setDBZahl result becomes ",", so a result
                                    ' of "12.5" is stored as "12,5".
                                    dr.Item(sSpalte) = Replace(setDBZahl(ctr.Text), ".", ",")
                                Else
                                    ' An update edits the first filled row. If no row has this ID,
                                    ' Rows(0) throws and the Catch block runs.
                                    dt.Rows(0).Item(sSpalte) = Replace(setDBZahl(ctr.Text), ".", ",")
                                End If
                            Case "c" 'Checkbox
                                If iID = 0 Then
                                    dr.Item(sSpalte) = ctr.checked
                                Else
                                    dt.Rows(0).Item(sSpalte) = ctr.checked
                                End If
                            Case "r" 'RTF
                                If iID = 0 Then
                                    dr(sSpalte) = ctr.Rtb1.rtf
                                Else
                                    dt.Rows(0).Item(sSpalte) = ctr.Rtb1.rtf
                                End If
                            Case "t" 'text
                                If iID = 0 Then
                                    dr.Item(sSpalte) = setDBText(ctr.Text)
                                Else
                                    dt.Rows(0).Item(sSpalte) = setDBText(ctr.text)
                                End If
                            Case "d" 'DTP
                                If iID = 0 Then
                                    dr.Item(sSpalte) = setDBDatum(ctr.value)
                                Else
                                    dt.Rows(0).Item(sSpalte) = setDBDatum(ctr.value)
                                End If
                        End Select
                    End If
                Next
            Next

            ' New rows get creator stamps and empty modifier fields. Updates only write the "1"
            ' columns, so the creator data is kept.
            If iID = 0 Then
                dr.Item("fComputer") = sComputer
                dr.Item("fUser") = sNTUser
                dr.Item("fDate") = Now
                dr.Item("fComputer1") = ""
                dr.Item("fUser1") = ""
                dr.Item("fDate1") = Now
            Else
                dt.Rows(0).Item("fComputer1") = sComputer
                dt.Rows(0).Item("fUser1") = sNTUser
                dt.Rows(0).Item("fDate1") = Now
            End If

            ' dr is added to the table only when iID is 0, so the parent key reaches the database
            ' only for new records.
            If PID > 0 Then dr.Item(sPID) = setDBZahl(PID)
            If iID = 0 Then
                dt.Rows.add(dr)
            End If
            ' The builder derives INSERT and UPDATE commands from the select on dla. Updates need
            ' a key column in that schema.
            Dim cb1 As New OleDb.OleDbCommandBuilder(dla)
            dla.Update(dt)
            If iID = 0 Then 'new need returnID
                ' This query runs on the same open connection as the insert, so @@IDENTITY refers
                ' to that insert. ExecuteScalar takes the first column of the first row.
                Dim cmd As New OleDb.OleDbCommand("select @@IDENTITY from " & sTable, Con1)
                Dim NewID As Object = cmd.ExecuteScalar

                If NewID IsNot DBNull.Value Then
                    iID = Convert.ToUInt32(NewID)
                End If
            End If
            dla.Dispose()
            dt.Dispose()
            Con1.Close()
            Con1.Dispose()
            Return iID
        Catch ex As Exception
            Con1.Dispose()
            errLog(ex.ToString)
            ' The caller must not go on as if the record were stored.
            MessageBox.Show("Der Datensatz wurde nicht gespeichert." & vbNewLine & ex.Message, sApp, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' A bare Throw rethrows the original exception with its stack trace, after it has been
            ' logged and shown.
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Builds a string from the values of every tagged control under Ctrl. Two calls that return
    ''' different strings mean some tagged value changed.
    ''' </summary>
    Public Function checkIFSave(ByVal Ctrl As Control) As String
        sUpdate = ""
        checkControls(Ctrl)
        Return sUpdate
    End Function
    Public Sub checkControls(ByVal Container)
        Try
            If Container.haschildren Then
                For Each ctr In Container.controls
                    If ctr.Tag <> "" Then
                        With ctr
                            If TypeOf (ctr) Is MHDatePicker Then
                                ' A picker value counts only when its text is longer than 6
                                ' characters. Trim also strips trailing spaces from the text
                                ' collected so far.
                                If Len(.value) > 6 Then sUpdate = Trim(sUpdate) & .value
                            ElseIf TypeOf (ctr) Is CheckBox Then
                                ' Check boxes add "True" or "False".
                                sUpdate = sUpdate & .checked.ToString
                            Else
                                ' Values are joined without separators, so "ab"+"c" and "a"+"bc"
                                ' give the same string.
                                sUpdate = sUpdate & .Text
                            End If
                        End With
                    End If
                    If ctr.HasChildren Then
                        checkControls(ctr)
                    End If
                Next
            End If
        Catch ex As Exception
            errLog(ex.ToString)
        End Try

    End Sub
#End Region
#Region "DB Zugriffe"
    ''' <summary>
    ''' Fills a DataSet table named "Table" from sSQL and returns its rows. For example, a 3-row,
    ''' 2-column result sets iRowCount to 3 and iColCount to 2. On error it returns Nothing and the
    ''' ByRef counts keep their values.
    ''' </summary>
    Public Function getDataRowCollection(ByVal sSQL As String, Optional ByRef iRowCount As Integer = 0, Optional ByRef iColCount As Integer = 0) As DataRowCollection
        Dim rt As DataRowCollection = Nothing
        Dim Con1 As New System.Data.OleDb.OleDbConnection(getOLEDBConnString)

        Try
            Con1.Open()
            Dim ds As New System.Data.DataSet
            Dim sTable As String = ""

            Dim da As New System.Data.OleDb.OleDbDataAdapter(sSQL, Con1)
            sTable = "Table"
            da.Fill(ds, sTable)

            da.Dispose()
            Con1.Close()
            Con1.Dispose()
            Dim dt As DataTable = ds.Tables(sTable)
            ' The rows and counts are still read after Dispose, and the returned collection stays
            ' attached to dt.
            dt.Dispose()
            ds.Dispose()
            iRowCount = dt.Rows.Count
            iColCount = dt.Columns.Count
            Return dt.Rows
        Catch ex As Exception
            Con1.Dispose()
            errLog(ex.ToString)
        End Try
        Return rt
    End Function

    ''' <summary>
    ''' Same as getDataRowCollection, but returns the whole table so column information is
    ''' available. Returns Nothing on error.
    ''' </summary>
    Public Function getDataTable(ByVal sSQL As String, Optional ByRef iRowCount As Integer = 0, Optional ByRef iColCount As Integer = 0) As DataTable
        Dim rt As DataTable = Nothing
        Dim Con1 As New System.Data.OleDb.OleDbConnection(getOLEDBConnString)

        Try
            Con1.Open()
            Dim ds As New System.Data.DataSet
            Dim sTable As String = ""

            Dim da As New System.Data.OleDb.OleDbDataAdapter(sSQL, Con1)
            sTable = "Table"
            da.Fill(ds, sTable)

            da.Dispose()
            Con1.Close()
            Con1.Dispose()
            Dim dt As DataTable = ds.Tables(sTable)
            dt.Dispose()
            ds.Dispose()
            iRowCount = dt.Rows.Count
            iColCount = dt.Columns.Count
            Return dt
        Catch ex As Exception
            Con1.Dispose()
            errLog(ex.ToString)
        End Try
        Return rt
    End Function
    Public Function getOLEDBConnString() As String
        ' Jet 4.0 connection built from the module-level values sDatabase and sPass.
        Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sDatabase & ";Jet OLEDB:Database Password=" & sPass
    End Function
    Public Function getODBCConnString() As String
        ' ODBC form for the same database, using the Access driver and the fixed user Admin.
        Return "Driver={Microsoft Access Driver (*.mdb)};Dbq=" & sDatabase & ";Uid=Admin;Pwd=" & sPass
    End Function

    ''' <summary>
    ''' Returns sField of the row with this ID as text. It returns "" when no row matches or when an
    ''' error occurs.
    ''' </summary>
    Public Function get_RetVal(ByVal iID As Integer, ByVal sTable As String, ByVal sField As String) As String
        Dim rVal As String = ""
        Dim sRetVal As String = ""
        Try

            ' getDSSQL returns 0 after a logged error, so a failed count also skips the lookup.
            If getDSSQL("select  count(*)  from " & sTable & "  where ID = " & iID & "", 0) > 0 Then
                Dim sSQL As String = "select   " & sField & " from " & sTable & " where ID  = " & iID & ""
                Dim oConn As New OleDbConnection(getOLEDBConnString)
                oConn.Open()
                Dim command As New OleDbCommand(sSQL, oConn)
                Dim reader As OleDbDataReader = command.ExecuteReader()

                ' If several rows match, the last one read wins.
                While reader.Read()
                    sRetVal = getDBText(reader(sField))
                End While
                reader.Close()
                reader = Nothing
                command.Dispose()
                oConn.Close()
                oConn.Dispose()
            End If
            rVal = sRetVal

        Catch ex As Exception
            errLog(ex.ToString)
        End Try
        Return rVal
    End Function


    Public Function execSQLReturnsID(ByVal sSQL As String) As Integer

        Dim Con1 As New System.Data.OleDb.OleDbConnection(getOLEDBConnString)
        Try
            Con1.Open()
            Dim ret As Integer
            Dim cmd = New OleDbCommand(sSQL, Con1)
            cmd.CommandTimeout = 60
            cmd.ExecuteNonQuery()
            ' Jet runs one statement per command; the new ID comes from the same connection.
            cmd.CommandText = "select @@IDENTITY"
            ' The Object from ExecuteScalar is converted to Integer implicitly.
            ret = cmd.ExecuteScalar
            cmd.Dispose()
            Con1.Close()
            Con1.Dispose()
            Return ret
        Catch ex As Exception
            Con1.Dispose()
            errLog(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Returns the number of affected rows. After an error it returns 0, the same as when no rows
    ''' matched, and sSQL is added to the log after five spaces.
    ''' </summary>
    Public Function execSQL(ByVal sSQL As String, Optional ByVal sErr As String = "") As Integer
        Dim Con1 As New System.Data.OleDb.OleDbConnection(getOLEDBConnString)
        Try
            Con1.Open()
            Dim iRet As Integer = 0
            Dim cmd = New OleDbCommand(sSQL, Con1)
            cmd.CommandTimeout = 60
            iRet = cmd.ExecuteNonQuery()

            cmd.Dispose()
            Con1.Close()
            Con1.Dispose()
            Return iRet
        Catch ex As Exception
            Con1.Dispose()
            errLog(ex.ToString & Space(5) & sSQL)
        End Try
    End Function

    ''' <summary>
    ''' Runs a scalar query and rounds the result by formatting it with "n" plus decStellen and
    ''' parsing it back in the current culture. For example, 12.346 with decStellen 2 becomes
    ''' "12.35" and then 12.35.
    ''' </summary>
    Public Function getDSSQL(ByVal sSQL As String, ByVal decStellen As Byte) As Double
        Dim Conn1 As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(getOLEDBConnString)

        Try
            Conn1.Open()
            Dim cmd As New System.Data.OleDb.OleDbCommand(sSQL, Conn1)
            Dim dRetVal As Double = 0
            If cmd.ExecuteScalar() IsNot DBNull.Value Then dRetVal = CDbl(Convert.ToDouble(cmd.ExecuteScalar()).ToString("n" & decStellen))
            cmd.Dispose()
            Conn1.Close()
            Conn1.Dispose()
            Return dRetVal
        Catch ex As Exception
            Conn1.Dispose()
            errLog(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Looks up sField by matching a text column sWField against sID. The last matching row wins,
    ''' and the result is "" when nothing matches or an error occurs.
    ''' </summary>
    Public Function get_RetVal1(ByVal sID As String, ByVal sTable As String, ByVal sField As String, ByVal sWField As String) As String
        Dim rVal As String = ""
        Dim sRetVal As String = ""
        Try
            ' Single quotes in sID are doubled, so "it's" becomes 'it''s' inside the literal.
            Dim sSQL As String = "select  " & sField & " from " & sTable & " where " & sWField & "  = '" & Replace(sID, "'", "''") & "'"
            Dim roll As DataRowCollection = getDataRowCollection(sSQL)
            ' If getDataRowCollection returned Nothing after an error, this loop throws and the
            ' Catch block returns "".
            For Each dr As DataRow In roll
                sRetVal = getDBText(dr.Item(sField))
            Next
            rVal = sRetVal

        Catch ex As Exception
            errLog(ex.ToString)
        End Try
        Return rVal
    End Function
#End Region

End Module
