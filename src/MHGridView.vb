' Loads the result of an OLE DB query into a DataSet, binds one of its tables to the grid through
' a BindingSource, and keeps per-grid state in the registry through modSys: the selected row's ID,
' the column widths, and the column order and visibility. FillGrid replaces bS and _ds, so
' sorting, filtering, row lookups and dscancel act on the data it loaded last. Binding raises
' DataSourceChanged, which restores the widths and then calls getGridSettings. Cell clicks store
' the current ID, and the next FillGrid reads it back to select the same record. A small item
' class holds a name, two integer IDs and an optional string, and shows the name via ToString.
Imports System.Data.SqlClient
Imports System.Data.OleDb

Public Class MHGridView
    Inherits DataGridView
    Private dsCount As Integer
    Private xPos As Integer = 0
    Private yPos As Integer = 0
    Private sSortColumn As String = ""
    Private sSortOrder As String = "asc"
    ''' <summary>
    ''' Set by Filter to 0 or 1; while it is 1, column header clicks do not sort.
    ''' </summary>
    Private bFilter As Byte = 0
    Private _iModNumber As Integer
    Private _sTable As String = ""
    Public bS As New BindingSource
    Private _dtAdpSQL As SqlDataAdapter
    Private _ds As New DataSet
    Public xGrid As DataGridView
    Property SQL As String = ""

    ''' <summary>
    ''' RowHeadersVisible is set twice, so it ends up True. Cells can only be edited from code, and
    ''' a click selects the whole row.
    ''' </summary>
    Public Sub New()
        RowHeadersVisible = False
        DefaultCellStyle.WrapMode = DataGridViewTriState.True
        BackgroundColor = Color.White
        GridColor = Color.Gray
        RowHeadersVisible = True
        EditMode = DataGridViewEditMode.EditProgrammatically
        SelectionMode = DataGridViewSelectionMode.FullRowSelect
        BorderStyle = BorderStyle.Fixed3D
        ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
    End Sub


    ''' <summary>
    ''' Returns the number of rows in bS. If loading fails, a message is shown and the count comes
    ''' from whatever bS holds at that point. A row ID saved by an earlier cell click is then looked
    ''' up so the grid reopens on the same record.
    ''' </summary>
    Public Function FillGrid(sSQL As String, sTable As String, iModNumber As Integer) As Integer

        Dim cn As Data.OleDb.OleDbConnection = Nothing
        Try
            _sTable = sTable
            _iModNumber = iModNumber
            cn = New OleDbConnection(modData.getOLEDBConnString)
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            Dim ds As New DataSet
            Dim dtA As New System.Data.OleDb.OleDbDataAdapter(sSQL, cn)
            ' The table inside the DataSet is named after sTable, and bS binds to that table. Sort
            ' and filter strings therefore use its column names.
            dtA.Fill(ds, sTable)
            bS = New BindingSource
            bS.DataSource = ds.Tables(sTable)
            ' dscancel takes back the changes made to this data.
            _ds = ds
            cn.Close()
            cn.Dispose()
            ' Setting DataSource raises DataSourceChanged, which reads saved widths and settings
            ' keyed by _iModNumber. That is why _iModNumber is assigned before this line.
            ' It also sets the sizing mode again. Mono sizes displayed cells while it binds the
            ' new columns to the old rows, fails in paint and shows a red cross instead of the grid.
            AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            DataSource = bS
            ' Programmatic sort mode stops the grid from sorting on its own;
            ' grid_ColumnHeaderMouseClick sorts through bS.Sort instead. Decimal and Int32 columns
            ' are right-aligned and every other type is left-aligned.
            For c As Integer = 0 To Columns.Count - 1
                Columns(c).SortMode = DataGridViewColumnSortMode.Programmatic
                Select Case Columns(c).ValueType.Name
                    Case "Decimal", "Int32"
                        Columns(c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Case "DateTime"
                        Columns(c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Case Else
                        Columns(c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End Select
                Columns(c).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            Next
        Catch ex As Exception
            cn.Dispose()
            MessageBox.Show(ex.Message, "Fehler: ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        Try
            ' The key joins "ID", the form name, the grid name and the module number. For example,
            ' form "frmA", grid "g1" and module 3 give "IDfrmAg13", which is the same key
            ' gridMain_CellClick writes. A result of 0 means no row was saved.
            Dim iID As Integer = modSys.getRegKey("ID" & FindForm().Name & Name & _iModNumber, 0)
            If iID > 0 Then
                ' Find uses column 0's header text as the property name, so that header must match
                ' the name of the data column.
                bS.Position = bS.Find(Columns(0).HeaderText, iID)
                bS.EndEdit()
            End If
        Catch ex As Exception
            cn.Dispose()
            modSys.errLog(ex.ToString)
        End Try

        Return bS.Count

    End Function

    Public Sub Go2Row(iID As Integer)
        Try
            With Me
                ' Looks up a data column named literally "ID", while FillGrid and the header-click
                ' handler search by column 0's header text.
                .bS.Position = .bS.Find("ID", iID)
                .bS.EndEdit()
            End With
        Catch ex As Exception
            modSys.errLog(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' On Error Resume Next hides failures, and then the function returns Nothing. An empty grid
    ''' gives the string "0", because the integer is converted to String.
    ''' </summary>
    Public Function getCelltext(iCol As Integer) As String
        On Error Resume Next
        If Me.RowCount > 0 Then
            Return Me.CurrentRow.Cells(iCol).Value
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Fill accepts the rows it loads, so rejecting changes brings the data back to how it was
    ''' after the last FillGrid, including rows removed by rowsDelete.
    ''' </summary>
    Public Sub dscancel()
        _ds.RejectChanges()
    End Sub

    ''' <summary>
    ''' Removing through bS only marks the DataRows as deleted in _ds. Nothing here writes to the
    ''' database.
    ''' </summary>
    Public Sub rowsDelete()
        If MessageBox.Show("Ausgewählte Zeilen wirklich löschen?", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = System.Windows.Forms.DialogResult.Yes Then
            For Each r As DataGridViewRow In Me.SelectedRows
                Me.bS.RemoveAt(r.Index)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Records where the last mouse press happened in xPos and yPos.
    ''' </summary>
    Private Sub grid_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        xPos = e.X
        yPos = e.Y
    End Sub

    ''' <summary>
    ''' 0 clears the BindingSource filter and puts back plain header cells with the same captions. 1
    ''' wraps each header in an auto-filter header cell. Any other value changes nothing.
    ''' </summary>
    Public Sub Filter(bVal)
        Try
            Select Case bVal
                Case 0
                    bFilter = 0
                    bS.Filter = ""
                    For Each c As DataGridViewColumn In Me.Columns
                        c.HeaderCell = New DataGridViewColumnHeaderCell With {.Value = c.HeaderCell.Value}
                    Next
                Case 1
                    bFilter = 1
                    For Each c As DataGridViewColumn In Me.Columns
                        c.HeaderCell = New DataGridViewAutoFilterColumnHeaderCell(c.HeaderCell)
                    Next
            End Select
        Catch ex As Exception
            modSys.errLog(ex.ToString)
        End Try

    End Sub

    Sub grid_sort()
        Dim iID As Integer
        Try
            iID = 0
            If iID > 0 Then
                If sSortColumn <> "" Then
                    Select Case sSortOrder
                        Case 1
                            sSortOrder = "asc"
                        Case 2
                            sSortOrder = "desc"
                        Case Else
                            sSortOrder = "asc"
                    End Select
                    bS.Sort = sSortColumn & " " & sSortOrder
                End If
                bS.Position = bS.Find(Me.Columns(0).HeaderText, iID)
                bS.EndEdit()
            End If
        Catch ex As Exception
            modSys.errLog(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the selected row's ID under the key that FillGrid reads.
    ''' </summary>
    Private Sub gridMain_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Me.CellClick
        Try
            modSys.saveRegKey("ID" & FindForm().Name & Name & _iModNumber, getID, "")
        Catch ex As Exception
            modSys.errLog(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the sort by the column's Tag. An empty Tag (Nothing also compares equal to "") or
    ''' "asc" sorts descending, and "desc" sorts ascending. The current row's column 0 value is kept
    ''' and found again after sorting, so the selection stays on the same record.
    ''' </summary>
    Private Sub grid_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles MyBase.ColumnHeaderMouseClick
        Dim ID As Object
        Try
            If bFilter = 1 Then
                Exit Sub
            End If
            If Me.RowCount > 0 Then
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ID = Me.CurrentRow.Cells(0).Value
                    If Me.Columns(e.ColumnIndex).Tag = "asc" Or Me.Columns(e.ColumnIndex).Tag = "" Then
                        bS.Sort = Me.Columns(e.ColumnIndex).HeaderText & " " & "desc"
                        Me.Columns(e.ColumnIndex).Tag = "desc"
                    Else
                        bS.Sort = Me.Columns(e.ColumnIndex).HeaderText & " " & "asc"
                        Me.Columns(e.ColumnIndex).Tag = "asc"
                    End If
                    bS.Position = bS.Find(Me.Columns(0).HeaderText, ID)
                    bS.EndEdit()
                End If

                ' sSortOrder gets the SortOrder enum as numeric text: "0" for None, "1" for
                ' Ascending, "2" for Descending.
                If Not SortedColumn Is Nothing Then
                    sSortColumn = SortedColumn.HeaderText
                    sSortOrder = CInt(SortOrder)
                End If
            End If
        Catch ex As Exception
            modSys.errLog(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reads column 0 of the first selected row. It returns 0 when that value is not numeric, when
    ''' the grid has no rows, or when an error is skipped.
    ''' </summary>
    Public Function getID() As Integer
        On Error Resume Next
        If Me.RowCount > 0 Then
            If IsNumeric(Me.SelectedRows(0).Cells(0).Value) Then
                Return CInt(Me.SelectedRows(0).Cells(0).Value)
            Else
                Return 0
            End If
        End If
    End Function

    ''' <summary>
    ''' Does the same as getCelltext, but an empty grid gives "" and errors are logged instead of
    ''' hidden.
    ''' </summary>
    Public Function getCellVal(iCol As Integer) As String
        Dim ret As String = Nothing
        Try
            ret = ""
            If Me.RowCount > 0 Then
                ret = Me.CurrentRow.Cells(iCol).Value
            Else
                ret = ""
            End If
        Catch ex As Exception
            modSys.errLog(ex.ToString)
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Widths are joined with ";", for example 80, 120 and 60 become "80;120;60", and Mid removes
    ''' the trailing separator. The key uses only the module number, so grids with the same module
    ''' number share their saved widths.
    ''' </summary>
    Private Sub grid_ColumnWidthChanged(sender As Object, e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles Me.ColumnWidthChanged
        Try
            Dim sp As String = ""
            For i = 0 To Columns.Count - 1
                sp = sp & Columns(i).Width & ";"
            Next
            sp = Mid(sp, 1, Len(sp) - 1)

            modSys.saveRegKey("gr" & _iModNumber, sp, "")
        Catch ex As Exception
            modSys.errLog(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Saved widths are applied by position. Extra entries fail on Columns(i) and are skipped by On
    ''' Error Resume Next. When nothing is saved, columns size to the displayed cells.
    ''' </summary>
    Private Sub grid_DataSourceChanged(sender As Object, e As System.EventArgs) Handles Me.DataSourceChanged
        On Error Resume Next
        Dim ss As String = modSys.getSRegKey("gr" & _iModNumber, "")
        If ss.Length > 0 Then
            Me.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            Dim s As Object = Split(ss, ";")
            For i = 0 To UBound(s)
                Me.Columns(i).Width = Trim(s(i))
            Next
        Else
            Me.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
        End If
        getGridSettings()
    End Sub

    ''' <summary>
    ''' Reads entries in the form "column|displayIndex|visible" separated by ";". For example,
    ''' "2|0|False" moves column 2 to the front and hides it. If the first part is not numeric, the
    ''' previous column index (initially 0) is reused. An empty setting gives one empty entry, which
    ''' changes nothing.
    ''' </summary>
    Public Sub getGridSettings()
        Dim iID As Integer = 0
        Try
            Dim regSetting = modSys.getSRegKey(Name & _iModNumber, "")
            Dim s = Split(regSetting, ";")
            For i = 0 To UBound(s)
                Dim t As Object = Nothing
                Dim sp As String = Trim(s(i))
                t = Split(sp, "|")
                For x As Integer = 0 To UBound(t)
                    Select Case x
                        Case 0
                            If IsNumeric(Trim(t(x))) Then
                                iID = Trim(t(x))
                            End If
                        Case 1
                            Me.Columns(iID).DisplayIndex = Trim(t(x))
                        Case 2
                            Me.Columns(iID).Visible = Trim(t(x))
                    End Select
                Next
            Next

        Catch ex As Exception
            modSys.errLog(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' An index that does not exist is ignored because of On Error Resume Next.
    ''' </summary>
    Public Sub hideColumn(iColumn As Integer)
        On Error Resume Next
        Me.Columns(iColumn).Visible = False
    End Sub


End Class

''' <summary>
''' Combo box item holding a name, two integer IDs and an optional string. ToString returns the
''' name, so a ComboBox shows the name while the IDs stay available through iCol2 and iCol3.
''' </summary>
Public Class MHComboMultiColumn
    Private sName As String = "" 'Name in first Column
    Private iID As Integer = 0 'ID in second Column
    Private iID2 As Integer = 0 'ID in third Column
    Private sVal As String = ""

    Public Sub New(ByVal Name As String, ByVal ID As Integer, ByVal ID2 As Integer, Optional val1 As String = "")
        sName = Name
        iID = ID
        iID2 = ID2
        sVal = val1
    End Sub

    Public Property sCol1() As String 'Name in first Column
        Get
            Return sName
        End Get
        Set(Value As String)
            sName = Value
        End Set
    End Property

    Public Property sCol4() As String
        Get
            Return sVal
        End Get
        Set(Value As String)
            sVal = Value
        End Set
    End Property

    Public Property iCol2() As Integer
        Get
            Return iID
        End Get
        Set(Value As Integer)
            iID = Value
        End Set
    End Property

    Public Property iCol3() As Integer
        Get
            Return iID2
        End Get
        Set(Value As Integer)
            iID2 = Value
        End Set
    End Property


    Public Overrides Function ToString() As String
        Return Me.sName
    End Function


End Class
