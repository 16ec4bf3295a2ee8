''' <summary>Model-Infos: the model file, the counts of nodes, triangles and parts, and the extent.</summary>
Public Class modell_infos

    Private Sub modell_infos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim knoten = vorhandene_knoten()
        Dim text = "File: " & datei_name & vbCrLf & "Nodes: " & knoten.Count & vbCrLf &
                   "Triangles: " & nfla & vbCrLf & "Parts: " & ngrup
        For k As Integer = 1 To 3
            If knoten.Count = 0 Then Exit For
            text = text & vbCrLf & "xyz"(k - 1) & ":" & Str(knoten.Min(Function(n) din8(n, k))) & " to " & Str(knoten.Max(Function(n) din8(n, k)))
        Next
        Label1.Text = text
    End Sub

End Class
