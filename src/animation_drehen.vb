''' <summary>Animation Setting (the chosen animation's fields, one a line) and Start: the part's nodes
''' are marked in ibe_ani and turned about the pivot, a step each tick, until the angle is reached.
''' </summary>
Public Class animation_drehen
    ''' <summary>
    ''' Angle in degrees turned so far in the running animation. Each tick compares it with
    ''' drehen_merken, so a change made elsewhere stops the timer.
    ''' </summary>
    Private gedreht As Single

    Private Sub animation_drehen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Shows one field per line, starting at field 1 and stopping at the first field that is
        ' Nothing, so there are at most 15 lines.
        TextBox1.Lines = Enumerable.Range(1, 15).Select(Function(iii) animations_felder(iii, aktive_animation)).TakeWhile(Function(f) f IsNot Nothing).ToArray()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Line i goes to field i. Fields past the last line keep their old values.
        For iii As Integer = 1 To Math.Min(15, TextBox1.Lines.Length)
            animations_felder(iii, aktive_animation) = TextBox1.Lines(iii - 1)
        Next
        Close()
    End Sub

    Public Sub starten_drehpunkte_undteilbewegungen_berechnen()
        Dim ii = aktive_animation
        ' If the active animation is out of range, nothing is marked and the timer is not started.
        If ii < 1 Or ii > anzahl_animationen Then Exit Sub
        ' Field 2 holds the part number. Text that is not a number gives 0.
        Dim teil As Integer = Val(animations_felder(2, ii))
        For n As Integer = 1 To neck
            ibe_ani(n, ii) = 0
        Next
        ' Marks every node of each triangle whose part, found through kfl(i, 10), matches. Nodes
        ' shared with other parts turn as well.
        For i As Integer = 1 To nfla
            If le(kfl(i, 10)) = teil Then
                For j As Integer = 1 To 3
                    ibe_ani(kfl(i, j), ii) = 1
                Next
            End If
        Next
        ' Both values start at 0 so that the first tick's check passes.
        drehen_merken(ii) = 0
        gedreht = 0
        Timer1.Enabled = True
    End Sub

    ''' <summary>One step. Quit (original_einstellen) clears drehen_merken, which stops the turning.</summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim ii = aktive_animation
        If drehen_merken(ii) <> gedreht Then
            Timer1.Enabled = False
            Exit Sub
        End If
        ' Any axis field other than "y" or "z" turns coordinates 2 and 3.
        Dim k1 = 2, k2 = 3
        If LCase(Trim(animations_felder(3, ii))) = "y" Then k1 = 3 : k2 = 1
        If LCase(Trim(animations_felder(3, ii))) = "z" Then k1 = 1 : k2 = 2
        Dim drehpunkt As Integer = Val(animations_felder(4, ii))
        Dim winkel As Single = Val(animations_felder(5, ii))
        ' For example, an angle of 90 over 30 steps turns 3 degrees a tick. A step count below 1
        ' counts as 1.
        Dim schritt As Single = winkel / Math.Max(1, Val(animations_felder(6, ii)))
        Form1.xyzdr(k1, k2, schritt * Math.PI / 180, din8(drehpunkt, k1), din8(drehpunkt, k2), ii)
        gedreht = gedreht + schritt
        drehen_merken(ii) = gedreht
        ' The tolerance lets a float sum such as 89.99999 end the turn.
        If Math.Abs(gedreht) >= Math.Abs(winkel) - 0.0001 Then Timer1.Enabled = False
        Form1.Render2()
    End Sub

End Class
