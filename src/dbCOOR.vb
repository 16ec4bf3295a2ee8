''' <summary>Coordinates: the model's nodes, number and x, y, z. The rows are filled as they are shown,
''' so the game's model (node numbers up to 201994) stays quick.</summary>
Public Class dbCOOR
    Private knoten As List(Of Integer)

    Private Sub dbCOOR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        knoten = vorhandene_knoten()
        DataGridView1.Columns(0).HeaderText = "Node"
        DataGridView1.Columns(1).HeaderText = "x"
        DataGridView1.Columns(2).HeaderText = "y"
        DataGridView1.Columns(3).HeaderText = "z"
        DataGridView1.RowCount = knoten.Count
    End Sub

    Private Sub DataGridView1_CellValueNeeded(sender As Object, e As DataGridViewCellValueEventArgs) Handles DataGridView1.CellValueNeeded
        Dim n = knoten(e.RowIndex)
        e.Value = If(e.ColumnIndex = 0, n, din8(n, e.ColumnIndex))
    End Sub

End Class
