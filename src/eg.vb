''' <summary>
''' Shows one row per part, or per edge when edge_modus_an is nonzero, for the ngrup entries of in5
''' and keeps each row's check box and colour swatch in step with that array: column 4 holds 0 for
''' active and -1 for inactive, column 6 the Win32 colour and columns 7 to 9 its red, green and
''' blue. The buttons rewrite column 4 and rebuild the list through neu_listview. Clicks and check
''' changes arm Timer1, whose next tick copies the boxes into in5 and redraws Form1. The radio
''' buttons close the form and switch Form1's mode.
''' </summary>
Public Class eg
    ''' <summary>
    ''' j counts rows in the loops over ListView2.Items, so row j maps to in5(j, ...).
    ''' </summary>
    Dim j, nfarb As Integer
    Dim welche_eg As Integer = 1
    ''' <summary>
    ''' When 1, the next Timer1 tick reads the check boxes back into in5. Each tick resets it to 0.
    ''' </summary>
    Dim timer_auswerten As Integer = 0


    Private Sub eg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WindowLayout.WindowBringToTopAbsoluteNoActivate(Me)
        Me.Left = 0
        Me.Top = 150

        neu_listview()

        If edge_modus_an = 0 Then
            RadioButton3.Checked = False
            RadioButton1.Checked = True
            Me.Text = "Parts: " + Str(ngrup)
        Else
            RadioButton1.Checked = False
            RadioButton3.Checked = True
            Me.Text = "Edges: " + Str(ngrup)
            Label4.Text = " Active Edge: "
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        eg2.Show()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        For i As Integer = 1 To ngrup
            ' Setting 0 marks every part active. The rebuild then ticks every box.
            in5(i, 4) = 0
        Next
        neu_listview()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        For i As Integer = 1 To ngrup
            in5(i, 4) = -1
        Next
        neu_listview()

    End Sub

    Private Sub ListView2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView2.SelectedIndexChanged
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged

    End Sub
    ''' <summary>
    ''' Rebuilds the list from in5, with row i standing for part i+1. It ticks each row whose column
    ''' 4 is at least 0 and paints the second column with colour column 6, then redraws.
    ''' </summary>
    Sub neu_listview()
        Dim item As ListViewItem
        Dim myStr() As String


        ListView2.Items.Clear()
        ListView2.Columns.Clear()
        ListView2.View = View.Details

        With ListView2
            .LabelEdit = True
            .AllowColumnReorder = True
            .CheckBoxes = True
            .FullRowSelect = True
            .GridLines = True
        End With

        ListView2.Columns.Add("", 100)
        ListView2.Columns.Add("", 65)
        ListView2.Columns.Add("", 200)

        ' Five elements give each item subitems 0 to 4, so SubItems(1) exists for the swatch.
        ReDim myStr(4)
        For i As Integer = 0 To ngrup - 1
            If edge_modus_an = 0 Then
                myStr(0) = "Part " + Str(i + 1)
            Else
                myStr(0) = "Edge " + Str(i + 1)
            End If

            item = New ListViewItem(myStr)
            ListView2.Items.Add(item)

            ' --- aktive Teile ein Häkchen ---
            If in5(i + 1, 4) >= 0 Then
                item.Checked = True
            End If

            nfarb = in5(i + 1, 6)
            ' Without this the row's style would override the subitem's BackColor.
            ListView2.Items(i).UseItemStyleForSubItems = False
            ' FromWin32 reads the integer as 0x00BBGGRR, the same layout RGB produces, so pure red
            ' RGB(255,0,0) = 255 comes back red.
            ListView2.Items(i).SubItems(1).BackColor = System.Drawing.ColorTranslator.FromWin32(nfarb)
        Next i
        Form1.Render2()

    End Sub


    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged

    End Sub

    Private Sub ListView2_MouseClick(sender As Object, e As MouseEventArgs) Handles ListView2.MouseClick
        Dim item As ListViewItem
        Dim hti As ListViewHitTestInfo
        Dim myStr As String


        hti = ListView2.HitTest(e.Location)
        If hti.Item Is Nothing Then Exit Sub
        item = hti.Item

        ' Holds the clicked column counted from 1. A click in the second column gives n = 1, so 2,
        ' which opens the colour dialog.
        Dim subItemNumber As Integer = 1 ' Indice des colonnes
        Dim n As Integer
        ' The search starts at 1 because SubItems(0) reports the whole row's bounds.
        For n = 1 To item.SubItems.Count - 1
            If item.SubItems(n).Bounds.Contains(e.X, e.Y) Then
                ' Sous-objet cliqué.
                subItemNumber = n + 1
                Exit For
            End If
        Next
        ' With nothing selected, SelectedItems(0) raises an error and control jumps to abbruch,
        ' which still arms the timer.
        On Error GoTo abbruch
        myStr = ListView2.SelectedItems(0).SubItems(0).Text
        ' The rows are filled in part order, so the row's index gives the part, whatever its
        ' label has been edited to.
        welche_eg = ListView2.SelectedItems(0).Index + 1
        If subItemNumber = 2 Then
            Dim c As New ColorDialog
            ngr = welche_eg
            If c.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                in5(ngr, 7) = c.Color.R
                in5(ngr, 8) = c.Color.G
                in5(ngr, 9) = c.Color.B
                in5(ngr, 6) = RGB(c.Color.R, c.Color.G, c.Color.B)
                ListView2.Items(ngr - 1).SubItems(1).BackColor = c.Color
            End If
        End If

        ' Net effect: a checked row gets 0 and an unchecked row gets -1.
        j = 0
        For Each i As ListViewItem In ListView2.Items
            j = j + 1
            in5(j, 4) = -1
            If i.Checked = True Then
                If in5(j, 4) = -1 Then
                    in5(j, 4) = 0
                Else
                    in5(j, 4) = -1
                End If
            End If
        Next

        Label6.Text = "eg " + Str(welche_eg)
        Label7.Text = subItemNumber

' Every path ends here, so the tick re-reads the boxes and redraws.
abbruch:
        timer_auswerten = 1
        Timer1.Enabled = True
        Return


    End Sub

    ''' <summary>Under Mono a click on a check box raises no MouseClick: the tick reads the boxes.</summary>
    Private Sub ListView2_ItemChecked(sender As Object, e As ItemCheckedEventArgs) Handles ListView2.ItemChecked
        timer_auswerten = 1
        Timer1.Enabled = True
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim von, bis As Integer

        ' Val yields 0 for text that is not a number. The bounds index in5 directly, so 3 and 5
        ' activate parts 3, 4 and 5.
        von = Val(TextBox1.Text)
        bis = Val(TextBox2.Text)

        For i As Integer = 1 To ngrup
            in5(i, 4) = -1
        Next

        ' If von exceeds bis this loop does not run, and every part stays inactive.
        For i As Integer = von To bis
            in5(i, 4) = 0
        Next
        neu_listview()

    End Sub

    ''' <summary>
    ''' Acts as a one-shot: the tick does work only when armed, then always disarms and stops
    ''' itself.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If timer_auswerten = 1 Then

            j = 0
            For Each i As ListViewItem In ListView2.Items
                j = j + 1
                in5(j, 4) = 0
                If i.Checked = False Then
                    in5(j, 4) = -1
                End If
            Next

            Form1.Render2()

        End If
        timer_auswerten = 0
        Timer1.Enabled = False

    End Sub

    Private Sub RadioButton1_Click(sender As Object, e As EventArgs) Handles RadioButton1.Click

        ' The form closes before Form1 switches mode.
        Me.Close()
        Form1.baugruppen_modus_aktivieren()
    End Sub

    Private Sub RadioButton3_Click(sender As Object, e As EventArgs) Handles RadioButton3.Click
        Me.Close()
        Form1.edge_modus_aktivieren()
    End Sub
End Class
