''' <summary>Triangles: number, the three nodes and the part of each triangle.</summary>
Public Class dbekn

    Private Sub dbekn_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DataGridView1.Columns(0).HeaderText = "Triangle"
        DataGridView1.Columns(1).HeaderText = "Node 1"
        DataGridView1.Columns(2).HeaderText = "Node 2"
        DataGridView1.Columns(3).HeaderText = "Node 3"
        DataGridView1.Columns(4).HeaderText = "Part"
        ' Makes one row per triangle. The cell values come from CellValueNeeded.
        DataGridView1.RowCount = nfla
    End Sub

    Private Sub DataGridView1_CellValueNeeded(sender As Object, e As DataGridViewCellValueEventArgs) Handles DataGridView1.CellValueNeeded
        ' Rows count from 0 and triangles from 1, so row 0 shows triangle 1.
        Dim i = e.RowIndex + 1
        If e.ColumnIndex = 0 Then e.Value = i
        If e.ColumnIndex >= 1 And e.ColumnIndex <= 3 Then e.Value = kfl(i, e.ColumnIndex)
        ' The part is looked up in le through kfl(i, 10), not through i.
        If e.ColumnIndex = 4 Then e.Value = le(kfl(i, 10))
    End Sub

End Class
