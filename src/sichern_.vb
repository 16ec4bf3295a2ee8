Imports System.Globalization

''' <summary>
''' Model files: Load, Save, Export STL and Import STL. The model file is plain text, numbers with a
''' "." for the decimal point:
'''   NODES n       then n lines: node x y z (only the nodes that exist, see vorhandene_knoten)
'''   TRIANGLES n   then n lines: node1 node2 node3 part edge (kfl(i, 1..3), le, in7(i, 4))
'''   PARTS n       then n lines: the nine in5 columns of parts 1 to n
''' </summary>
Module sichern_

    Private Function zahl(x As Single) As String
        Return " " & x.ToString("R", CultureInfo.InvariantCulture)
    End Function

    Private Function werte(zeile As String) As Double()
        Return zeile.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(t) Val(t)).ToArray()
    End Function

    ''' <summary>Reads datei_name into the model, keeps its coordinates as the originals, and centres
    ''' and draws it. A file that can't be read gives a message and leaves the current model, with
    ''' datei_name pointed back at it.</summary>
    Public Sub einladen()
        Dim d(din8zulaessig, 3) As Single
        Dim k(in7zulaessig, 10), l(in7zulaessig), e(in7zulaessig, 4), p(in5zulaessig, 9) As Integer
        Dim knoten, dreiecke, teile As Integer
        Try
            Dim zeilen = IO.File.ReadAllLines(datei_name)
            Dim z As Integer = 0
            For i As Integer = 1 To werte(zeilen(z))(1)
                z = z + 1
                Dim w = werte(zeilen(z))
                knoten = Math.Max(knoten, CInt(w(0)))
                For j As Integer = 1 To 3
                    d(w(0), j) = w(j)
                Next
            Next
            z = z + 1
            dreiecke = werte(zeilen(z))(1)
            For i As Integer = 1 To dreiecke
                z = z + 1
                Dim w = werte(zeilen(z))
                For j As Integer = 1 To 3
                    k(i, j) = w(j - 1)
                Next
                k(i, 10) = i
                l(i) = w(3)
                e(i, 4) = w(4)
            Next
            z = z + 1
            teile = werte(zeilen(z))(1)
            For i As Integer = 1 To teile
                z = z + 1
                Dim w = werte(zeilen(z))
                For j As Integer = 1 To 9
                    p(i, j) = w(j - 1)
                Next
            Next
        Catch ex As Exception
            MsgBox("The model file can't be read: " & datei_name)
            datei_name = meansdatei
            Exit Sub
        End Try
        din8 = d
        kfl = k
        le = l
        in7 = e
        in5 = p
        ibe = New Integer(in7zulaessig) {}
        neck = knoten
        nfla = dreiecke
        nel = dreiecke
        ngrup = teile
        edge_modus_an = 0
        original_koordinaten_sichern()
        meansdatei = datei_name
        Form1.gesamtansicht_view()
    End Sub

    ''' <summary>File > Save: writes the current model to datei_name.</summary>
    Public Sub sichern()
        Using w As New IO.StreamWriter(datei_name)
            Dim knoten = vorhandene_knoten()
            w.WriteLine("NODES " & knoten.Count)
            For Each n In knoten
                w.WriteLine(n & zahl(din8(n, 1)) & zahl(din8(n, 2)) & zahl(din8(n, 3)))
            Next
            w.WriteLine("TRIANGLES " & nfla)
            For i As Integer = 1 To nfla
                w.WriteLine(kfl(i, 1) & " " & kfl(i, 2) & " " & kfl(i, 3) & " " & le(kfl(i, 10)) & " " & in7(i, 4))
            Next
            w.WriteLine("PARTS " & ngrup)
            For i As Integer = 1 To ngrup
                w.WriteLine(String.Join(" ", Enumerable.Range(1, 9).Select(Function(j) in5(i, j))))
            Next
        End Using
    End Sub

    ''' <summary>File > Export: the shown triangles (parts with in5(part, 4) >= 0) as an ASCII STL file
    ''' in the STL folder, named after the model.</summary>
    Public Sub export_sichern()
        Dim name = IO.Path.GetFileNameWithoutExtension(datei_name)
        IO.Directory.CreateDirectory(meansstl)
        Using w As New IO.StreamWriter(IO.Path.Combine(meansstl, name & ".stl"))
            w.WriteLine("solid " & name)
            For i As Integer = 1 To nfla
                If in5(le(kfl(i, 10)), 4) < 0 Then Continue For
                Dim a = Enumerable.Range(1, 3).Select(Function(j) din8(kfl(i, 1), j)).ToArray()
                Dim b = Enumerable.Range(1, 3).Select(Function(j) din8(kfl(i, 2), j) - a(j - 1)).ToArray()
                Dim c = Enumerable.Range(1, 3).Select(Function(j) din8(kfl(i, 3), j) - a(j - 1)).ToArray()
                Dim nx = b(1) * c(2) - b(2) * c(1), ny = b(2) * c(0) - b(0) * c(2), nz = b(0) * c(1) - b(1) * c(0)
                Dim laenge = Math.Max(Math.Sqrt(nx * nx + ny * ny + nz * nz), 1.0E-20)
                w.WriteLine("  facet normal" & zahl(nx / laenge) & zahl(ny / laenge) & zahl(nz / laenge))
                w.WriteLine("    outer loop")
                For j As Integer = 1 To 3
                    w.WriteLine("      vertex" & zahl(din8(kfl(i, j), 1)) & zahl(din8(kfl(i, j), 2)) & zahl(din8(kfl(i, j), 3)))
                Next
                w.WriteLine("    endloop")
                w.WriteLine("  endfacet")
            Next
            w.WriteLine("endsolid " & name)
        End Using
    End Sub

    ''' <summary>Reads the ASCII STL file datei_name into a SubObject3D (equal corners shared), makes it
    ''' the model as one part, writes it as a model file into the structure folder and points
    ''' datei_name there, so that einladen loads it next.</summary>
    Public Sub stl_importieren()
        Dim objekt As New SubObject3D With {.SubObjectName = IO.Path.GetFileNameWithoutExtension(datei_name),
                                            .VertexArray = New ArrayList, .TriangleArray = New ArrayList}
        Dim nummern As New Dictionary(Of String, Integer)
        Dim ecken As New List(Of Integer)
        Try
            For Each zeile In IO.File.ReadAllLines(datei_name)
                Dim teile = zeile.Trim().Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                If teile.Length < 4 OrElse teile(0) <> "vertex" Then Continue For
                Dim schluessel = teile(1) & " " & teile(2) & " " & teile(3)
                If Not nummern.ContainsKey(schluessel) Then
                    objekt.VertexArray.Add(New vertex With {.X = Val(teile(1)), .Y = Val(teile(2)), .Z = Val(teile(3))})
                    nummern(schluessel) = objekt.VertexArray.Count
                End If
                ecken.Add(nummern(schluessel))
                If ecken.Count = 3 Then
                    objekt.TriangleArray.Add(New Triangle With {.V1 = ecken(0), .V2 = ecken(1), .V3 = ecken(2)})
                    ecken.Clear()
                End If
            Next
        Catch ex As Exception
            MsgBox("The STL file can't be read: " & datei_name)
            Exit Sub
        End Try
        objekt.TotalVertex = objekt.VertexArray.Count
        objekt.TotalTriangle = objekt.TriangleArray.Count

        din8 = New Single(din8zulaessig, 3) {}
        For i As Integer = 1 To objekt.TotalVertex
            Dim v As vertex = objekt.VertexArray(i - 1)
            din8(i, 1) = v.X
            din8(i, 2) = v.Y
            din8(i, 3) = v.Z
        Next
        For i As Integer = 1 To objekt.TotalTriangle
            Dim t As Triangle = objekt.TriangleArray(i - 1)
            kfl(i, 1) = t.V1
            kfl(i, 2) = t.V2
            kfl(i, 3) = t.V3
            kfl(i, 10) = i
            le(i) = 1
            in7(i, 4) = 1
        Next
        in5 = New Integer(in5zulaessig, 9) {}
        neck = objekt.TotalVertex
        nfla = objekt.TotalTriangle
        nel = nfla
        ngrup = 1
        IO.Directory.CreateDirectory(meansstruktur)
        datei_name = IO.Path.Combine(meansstruktur, objekt.SubObjectName & ".mup")
        sichern()
    End Sub

End Module
