' Small replacement of DataGridViewAutoFilterColumnHeaderCell from Microsoft's DataGridViewAutoFilter
' sample, which is not served as a package: a column header cell that offers the column's distinct
' values in a drop-down list and filters the grid's BindingSource by the one chosen.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Windows.Forms

Namespace DataGridViewAutoFilter

    Public Class DataGridViewAutoFilterColumnHeaderCell
        Inherits DataGridViewColumnHeaderCell

        Public Const AllValues As String = "(Alle)"

        Public Sub New()
        End Sub

        Public Sub New(ByVal oldHeaderCell As DataGridViewColumnHeaderCell)
            Me.ContextMenuStrip = oldHeaderCell.ContextMenuStrip
            Me.ErrorText = oldHeaderCell.ErrorText
            Me.Tag = oldHeaderCell.Tag
            Me.ToolTipText = oldHeaderCell.ToolTipText
            Me.Value = oldHeaderCell.Value
            Me.ValueType = oldHeaderCell.ValueType
            If oldHeaderCell.HasStyle Then Me.Style = oldHeaderCell.Style
        End Sub

        Private ReadOnly Property Source As BindingSource
            Get
                If DataGridView Is Nothing Then Return Nothing
                Return TryCast(DataGridView.DataSource, BindingSource)
            End Get
        End Property

        Private ReadOnly Property ColumnName As String
            Get
                Return OwningColumn.DataPropertyName
            End Get
        End Property

        ' The column's distinct values over the rows the other columns' filters leave.
        Public Function GetValues() As List(Of String)
            Dim values As New List(Of String)
            Dim bs As BindingSource = Source
            If bs Is Nothing Then Return values
            Dim own As String = Condition()
            Dim view As New System.Data.DataView(CType(bs.List, System.Data.DataView).Table)
            Dim others As New List(Of String)
            For Each part As String In Split(bs.Filter)
                If Not part.StartsWith(own) Then others.Add(part)
            Next
            view.RowFilter = String.Join(" AND ", others)
            For Each row As System.Data.DataRowView In view
                Dim v As String = Convert.ToString(row(ColumnName))
                If Not values.Contains(v) Then values.Add(v)
            Next
            values.Sort()
            Return values
        End Function

        ' Filters the BindingSource by the value chosen; AllValues takes this column's filter off.
        Public Sub ApplyValue(ByVal value As String)
            Dim bs As BindingSource = Source
            If bs Is Nothing Then Return
            Dim own As String = Condition()
            Dim parts As New List(Of String)
            For Each part As String In Split(bs.Filter)
                If Not part.StartsWith(own) Then parts.Add(part)
            Next
            If value <> AllValues Then parts.Add(own & "'" & value.Replace("'", "''") & "'")
            bs.Filter = String.Join(" AND ", parts)
        End Sub

        Private Function Condition() As String
            Return "Convert([" & ColumnName & "], 'System.String') = "
        End Function

        Private Shared Function Split(ByVal filter As String) As String()
            If String.IsNullOrEmpty(filter) Then Return New String() {}
            Return filter.Split(New String() {" AND "}, StringSplitOptions.RemoveEmptyEntries)
        End Function

        ''' <summary>
        ''' This stub opens its value list on any left click in the header and draws no drop-down
        ''' button; the sample's cell paints a button and shows its list only from it.
        ''' </summary>
        Protected Overrides Sub OnMouseDown(ByVal e As DataGridViewCellMouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button <> MouseButtons.Left OrElse DataGridView Is Nothing Then Return
            Dim menu As New ContextMenuStrip
            ' Only the all-values entry comes before the values here; the sample also offers
            ' (Blanks) and (NonBlanks) entries.
            menu.Items.Add(AllValues)
            For Each v As String In GetValues()
                menu.Items.Add(v)
            Next
            AddHandler menu.ItemClicked, Sub(s, a) ApplyValue(a.ClickedItem.Text)
            Dim rect As Rectangle = DataGridView.GetCellDisplayRectangle(ColumnIndex, -1, False)
            menu.Show(DataGridView, New Point(rect.Left, rect.Bottom))
        End Sub

    End Class

End Namespace
