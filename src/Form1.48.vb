' Handles the mouse release on the piece control bouler9: it either refuses the move or slides the
' piece up one row and passes the turn. The handler first checks seven columns spaced 96 pixels
' apart, from Left 36 to 612. If bouler9 sits at Top 528 in one of them, and any of the 28 boulev
' and bouler controls sits at Top 496 in the same column, it returns with nothing changed.
' Otherwise, when tour is 1 and bouler9 is at one of those seven Top 528 positions, it zeroes two
' counters and animates the piece 32 pixels upward. It then sets tour to 2 and swaps which
' indicator control is visible. When seul is checked, it calls ordi or ordi2 depending on
' difficile; the turn and indicator changes are already made by the time either call runs.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' sender and e are never read. The outcome depends only on the exact pixel positions of the
    ''' piece controls and on tour. A piece that is off the grid by even one pixel matches no
    ''' branch, and the release then does nothing.
    ''' </summary>
    Private Sub bouler9_mouseUpEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles bouler9.MouseUpEvent
        ' Checks whether the column at Left 36 is blocked. Inside the parentheses And binds
        ' tighter than Or, so each line tests one control's Left and Top together. VB's And and Or
        ' do not short-circuit, so every one of the comparisons is evaluated on each release. The
        ' bouler9 term in the list can never be true here, because this branch already requires
        ' bouler9.Top to be 528, not 496.
        If bouler9.Left = 36 And bouler9.Top = 528 And (boulev1.Left = 36 And boulev1.Top = 496 _
        Or boulev2.Left = 36 And boulev2.Top = 496 _
        Or boulev3.Left = 36 And boulev3.Top = 496 _
        Or boulev4.Left = 36 And boulev4.Top = 496 _
        Or boulev5.Left = 36 And boulev5.Top = 496 _
        Or boulev6.Left = 36 And boulev6.Top = 496 _
        Or boulev7.Left = 36 And boulev7.Top = 496 _
        Or boulev8.Left = 36 And boulev8.Top = 496 _
        Or boulev9.Left = 36 And boulev9.Top = 496 _
        Or boulev10.Left = 36 And boulev10.Top = 496 _
        Or boulev11.Left = 36 And boulev11.Top = 496 _
        Or boulev12.Left = 36 And boulev12.Top = 496 _
        Or boulev13.Left = 36 And boulev13.Top = 496 _
        Or boulev14.Left = 36 And boulev14.Top = 496 _
        Or bouler1.Left = 36 And bouler1.Top = 496 _
        Or bouler2.Left = 36 And bouler2.Top = 496 _
        Or bouler3.Left = 36 And bouler3.Top = 496 _
        Or bouler4.Left = 36 And bouler4.Top = 496 _
        Or bouler5.Left = 36 And bouler5.Top = 496 _
        Or bouler6.Left = 36 And bouler6.Top = 496 _
        Or bouler7.Left = 36 And bouler7.Top = 496 _
        Or bouler8.Left = 36 And bouler8.Top = 496 _
        Or bouler9.Left = 36 And bouler9.Top = 496 _
        Or bouler10.Left = 36 And bouler10.Top = 496 _
        Or bouler11.Left = 36 And bouler11.Top = 496 _
        Or bouler12.Left = 36 And bouler12.Top = 496 _
        Or bouler13.Left = 36 And bouler13.Top = 496 _
        Or bouler14.Left = 36 And bouler14.Top = 496) Then
            ' Leaving here keeps tour, the counters and the indicators as they were, so the same
            ' side still has the turn.
            Exit Sub
        ElseIf bouler9.Left = 132 And bouler9.Top = 528 And (boulev1.Left = 132 And boulev1.Top = 496 _
        Or boulev2.Left = 132 And boulev2.Top = 496 _
        Or boulev3.Left = 132 And boulev3.Top = 496 _
        Or boulev4.Left = 132 And boulev4.Top = 496 _
        Or boulev5.Left = 132 And boulev5.Top = 496 _
        Or boulev6.Left = 132 And boulev6.Top = 496 _
        Or boulev7.Left = 132 And boulev7.Top = 496 _
        Or boulev8.Left = 132 And boulev8.Top = 496 _
        Or boulev9.Left = 132 And boulev9.Top = 496 _
        Or boulev10.Left = 132 And boulev10.Top = 496 _
        Or boulev11.Left = 132 And boulev11.Top = 496 _
        Or boulev12.Left = 132 And boulev12.Top = 496 _
        Or boulev13.Left = 132 And boulev13.Top = 496 _
        Or boulev14.Left = 132 And boulev14.Top = 496 _
        Or bouler1.Left = 132 And bouler1.Top = 496 _
        Or bouler2.Left = 132 And bouler2.Top = 496 _
        Or bouler3.Left = 132 And bouler3.Top = 496 _
        Or bouler4.Left = 132 And bouler4.Top = 496 _
        Or bouler5.Left = 132 And bouler5.Top = 496 _
        Or bouler6.Left = 132 And bouler6.Top = 496 _
        Or bouler7.Left = 132 And bouler7.Top = 496 _
        Or bouler8.Left = 132 And bouler8.Top = 496 _
        Or bouler9.Left = 132 And bouler9.Top = 496 _
        Or bouler10.Left = 132 And bouler10.Top = 496 _
        Or bouler11.Left = 132 And bouler11.Top = 496 _
        Or bouler12.Left = 132 And bouler12.Top = 496 _
        Or bouler13.Left = 132 And bouler13.Top = 496 _
        Or bouler14.Left = 132 And bouler14.Top = 496) Then
            ' Same test for the column at Left 132, which is 36 + 96. Each later branch adds
            ' another 96 pixels.
            Exit Sub
        ElseIf bouler9.Left = 228 And bouler9.Top = 528 And (boulev1.Left = 228 And boulev1.Top = 496 _
        Or boulev2.Left = 228 And boulev2.Top = 496 _
        Or boulev3.Left = 228 And boulev3.Top = 496 _
        Or boulev4.Left = 228 And boulev4.Top = 496 _
        Or boulev5.Left = 228 And boulev5.Top = 496 _
        Or boulev6.Left = 228 And boulev6.Top = 496 _
        Or boulev7.Left = 228 And boulev7.Top = 496 _
        Or boulev8.Left = 228 And boulev8.Top = 496 _
        Or boulev9.Left = 228 And boulev9.Top = 496 _
        Or boulev10.Left = 228 And boulev10.Top = 496 _
        Or boulev11.Left = 228 And boulev11.Top = 496 _
        Or boulev12.Left = 228 And boulev12.Top = 496 _
        Or boulev13.Left = 228 And boulev13.Top = 496 _
        Or boulev14.Left = 228 And boulev14.Top = 496 _
        Or bouler1.Left = 228 And bouler1.Top = 496 _
        Or bouler2.Left = 228 And bouler2.Top = 496 _
        Or bouler3.Left = 228 And bouler3.Top = 496 _
        Or bouler4.Left = 228 And bouler4.Top = 496 _
        Or bouler5.Left = 228 And bouler5.Top = 496 _
        Or bouler6.Left = 228 And bouler6.Top = 496 _
        Or bouler7.Left = 228 And bouler7.Top = 496 _
        Or bouler8.Left = 228 And bouler8.Top = 496 _
        Or bouler9.Left = 228 And bouler9.Top = 496 _
        Or bouler10.Left = 228 And bouler10.Top = 496 _
        Or bouler11.Left = 228 And bouler11.Top = 496 _
        Or bouler12.Left = 228 And bouler12.Top = 496 _
        Or bouler13.Left = 228 And bouler13.Top = 496 _
        Or bouler14.Left = 228 And bouler14.Top = 496) Then
            ' Column at Left 228, which is 36 + 2 × 96, with the row at Top 496 occupied.
            Exit Sub
        ElseIf bouler9.Left = 324 And bouler9.Top = 528 And (boulev1.Left = 324 And boulev1.Top = 496 _
        Or boulev2.Left = 324 And boulev2.Top = 496 _
        Or boulev3.Left = 324 And boulev3.Top = 496 _
        Or boulev4.Left = 324 And boulev4.Top = 496 _
        Or boulev5.Left = 324 And boulev5.Top = 496 _
        Or boulev6.Left = 324 And boulev6.Top = 496 _
        Or boulev7.Left = 324 And boulev7.Top = 496 _
        Or boulev8.Left = 324 And boulev8.Top = 496 _
        Or boulev9.Left = 324 And boulev9.Top = 496 _
        Or boulev10.Left = 324 And boulev10.Top = 496 _
        Or boulev11.Left = 324 And boulev11.Top = 496 _
        Or boulev12.Left = 324 And boulev12.Top = 496 _
        Or boulev13.Left = 324 And boulev13.Top = 496 _
        Or boulev14.Left = 324 And boulev14.Top = 496 _
        Or bouler1.Left = 324 And bouler1.Top = 496 _
        Or bouler2.Left = 324 And bouler2.Top = 496 _
        Or bouler3.Left = 324 And bouler3.Top = 496 _
        Or bouler4.Left = 324 And bouler4.Top = 496 _
        Or bouler5.Left = 324 And bouler5.Top = 496 _
        Or bouler6.Left = 324 And bouler6.Top = 496 _
        Or bouler7.Left = 324 And bouler7.Top = 496 _
        Or bouler8.Left = 324 And bouler8.Top = 496 _
        Or bouler9.Left = 324 And bouler9.Top = 496 _
        Or bouler10.Left = 324 And bouler10.Top = 496 _
        Or bouler11.Left = 324 And bouler11.Top = 496 _
        Or bouler12.Left = 324 And bouler12.Top = 496 _
        Or bouler13.Left = 324 And bouler13.Top = 496 _
        Or bouler14.Left = 324 And bouler14.Top = 496) Then
            ' Column at Left 324, which is 36 + 3 × 96.
            Exit Sub
        ElseIf bouler9.Left = 420 And bouler9.Top = 528 And (boulev1.Left = 420 And boulev1.Top = 496 _
        Or boulev2.Left = 420 And boulev2.Top = 496 _
        Or boulev3.Left = 420 And boulev3.Top = 496 _
        Or boulev4.Left = 420 And boulev4.Top = 496 _
        Or boulev5.Left = 420 And boulev5.Top = 496 _
        Or boulev6.Left = 420 And boulev6.Top = 496 _
        Or boulev7.Left = 420 And boulev7.Top = 496 _
        Or boulev8.Left = 420 And boulev8.Top = 496 _
        Or boulev9.Left = 420 And boulev9.Top = 496 _
        Or boulev10.Left = 420 And boulev10.Top = 496 _
        Or boulev11.Left = 420 And boulev11.Top = 496 _
        Or boulev12.Left = 420 And boulev12.Top = 496 _
        Or boulev13.Left = 420 And boulev13.Top = 496 _
        Or boulev14.Left = 420 And boulev14.Top = 496 _
        Or bouler1.Left = 420 And bouler1.Top = 496 _
        Or bouler2.Left = 420 And bouler2.Top = 496 _
        Or bouler3.Left = 420 And bouler3.Top = 496 _
        Or bouler4.Left = 420 And bouler4.Top = 496 _
        Or bouler5.Left = 420 And bouler5.Top = 496 _
        Or bouler6.Left = 420 And bouler6.Top = 496 _
        Or bouler7.Left = 420 And bouler7.Top = 496 _
        Or bouler8.Left = 420 And bouler8.Top = 496 _
        Or bouler9.Left = 420 And bouler9.Top = 496 _
        Or bouler10.Left = 420 And bouler10.Top = 496 _
        Or bouler11.Left = 420 And bouler11.Top = 496 _
        Or bouler12.Left = 420 And bouler12.Top = 496 _
        Or bouler13.Left = 420 And bouler13.Top = 496 _
        Or bouler14.Left = 420 And bouler14.Top = 496) Then
            ' Column at Left 420, which is 36 + 4 × 96.
            Exit Sub
        ElseIf bouler9.Left = 516 And bouler9.Top = 528 And (boulev1.Left = 516 And boulev1.Top = 496 _
        Or boulev2.Left = 516 And boulev2.Top = 496 _
        Or boulev3.Left = 516 And boulev3.Top = 496 _
        Or boulev4.Left = 516 And boulev4.Top = 496 _
        Or boulev5.Left = 516 And boulev5.Top = 496 _
        Or boulev6.Left = 516 And boulev6.Top = 496 _
        Or boulev7.Left = 516 And boulev7.Top = 496 _
        Or boulev8.Left = 516 And boulev8.Top = 496 _
        Or boulev9.Left = 516 And boulev9.Top = 496 _
        Or boulev10.Left = 516 And boulev10.Top = 496 _
        Or boulev11.Left = 516 And boulev11.Top = 496 _
        Or boulev12.Left = 516 And boulev12.Top = 496 _
        Or boulev13.Left = 516 And boulev13.Top = 496 _
        Or boulev14.Left = 516 And boulev14.Top = 496 _
        Or bouler1.Left = 516 And bouler1.Top = 496 _
        Or bouler2.Left = 516 And bouler2.Top = 496 _
        Or bouler3.Left = 516 And bouler3.Top = 496 _
        Or bouler4.Left = 516 And bouler4.Top = 496 _
        Or bouler5.Left = 516 And bouler5.Top = 496 _
        Or bouler6.Left = 516 And bouler6.Top = 496 _
        Or bouler7.Left = 516 And bouler7.Top = 496 _
        Or bouler8.Left = 516 And bouler8.Top = 496 _
        Or bouler9.Left = 516 And bouler9.Top = 496 _
        Or bouler10.Left = 516 And bouler10.Top = 496 _
        Or bouler11.Left = 516 And bouler11.Top = 496 _
        Or bouler12.Left = 516 And bouler12.Top = 496 _
        Or bouler13.Left = 516 And bouler13.Top = 496 _
        Or bouler14.Left = 516 And bouler14.Top = 496) Then
            ' Column at Left 516, which is 36 + 5 × 96.
            Exit Sub
        ElseIf bouler9.Left = 612 And bouler9.Top = 528 And (boulev1.Left = 612 And boulev1.Top = 496 _
        Or boulev2.Left = 612 And boulev2.Top = 496 _
        Or boulev3.Left = 612 And boulev3.Top = 496 _
        Or boulev4.Left = 612 And boulev4.Top = 496 _
        Or boulev5.Left = 612 And boulev5.Top = 496 _
        Or boulev6.Left = 612 And boulev6.Top = 496 _
        Or boulev7.Left = 612 And boulev7.Top = 496 _
        Or boulev8.Left = 612 And boulev8.Top = 496 _
        Or boulev9.Left = 612 And boulev9.Top = 496 _
        Or boulev10.Left = 612 And boulev10.Top = 496 _
        Or boulev11.Left = 612 And boulev11.Top = 496 _
        Or boulev12.Left = 612 And boulev12.Top = 496 _
        Or boulev13.Left = 612 And boulev13.Top = 496 _
        Or boulev14.Left = 612 And boulev14.Top = 496 _
        Or bouler1.Left = 612 And bouler1.Top = 496 _
        Or bouler2.Left = 612 And bouler2.Top = 496 _
        Or bouler3.Left = 612 And bouler3.Top = 496 _
        Or bouler4.Left = 612 And bouler4.Top = 496 _
        Or bouler5.Left = 612 And bouler5.Top = 496 _
        Or bouler6.Left = 612 And bouler6.Top = 496 _
        Or bouler7.Left = 612 And bouler7.Top = 496 _
        Or bouler8.Left = 612 And bouler8.Top = 496 _
        Or bouler9.Left = 612 And bouler9.Top = 496 _
        Or bouler10.Left = 612 And bouler10.Top = 496 _
        Or bouler11.Left = 612 And bouler11.Top = 496 _
        Or bouler12.Left = 612 And bouler12.Top = 496 _
        Or bouler13.Left = 612 And bouler13.Top = 496 _
        Or bouler14.Left = 612 And bouler14.Top = 496) Then
            ' Column at Left 612, which is 36 + 6 × 96 and the last one checked. A piece whose
            ' Left is not one of these seven values skips every branch and falls through to the
            ' turn check.
            Exit Sub
        End If
        ' A value of 1 means red's turn. On any other value the release changes nothing.
        If tour = 1 Then
            ' Location.X and Location.Y hold the same values as Left and Top. And binds tighter
            ' than Or, so each X/Y pair is tested as a unit. This is the same set of seven
            ' positions in row 528 as above. A piece already moved up to Top 496 fails this test
            ' and is not moved again.
            If bouler9.Location.X = 132 And bouler9.Location.Y = 528 Or bouler9.Location.X = 36 And bouler9.Location.Y = 528 _
            Or bouler9.Location.X = 228 And bouler9.Location.Y = 528 _
            Or bouler9.Location.X = 324 And bouler9.Location.Y = 528 _
            Or bouler9.Location.X = 420 And bouler9.Location.Y = 528 _
            Or bouler9.Location.X = 516 And bouler9.Location.Y = 528 _
            Or bouler9.Location.X = 612 And bouler9.Location.Y = 528 Then
                ' valtimer1 is zeroed before the move starts, and sec is set from it on the next
                ' line, so both read 0 after a valid move.
                valtimer1 = 0
                sec = valtimer1
                ' The end bound is computed once from the starting Top, so changing Top inside the
                ' loop does not shift it. Starting at 528, i runs 528, 527 … 496, which is 33
                ' iterations, and the piece ends exactly at Top 496. That is the row the blocking
                ' checks above look at.
                For i = bouler9.Top To bouler9.Top - 32 Step -1
                    ' The piece moves one pixel per iteration, and there is no pause or refresh
                    ' call between steps.
                    bouler9.Top = i
                    ' Raising the piece on every step keeps it drawn above any control it passes
                    ' over during the slide.
                    bouler9.BringToFront()
                Next
                ' The turn passes only after the move completes. From now on the tour = 1 test
                ' above fails, so further releases on this piece change nothing until tour is 1
                ' again.
                tour = 2
                ' Hides boulerouge and shows bouleverte, so exactly one of the two indicator
                ' controls is visible once the turn has passed.
                boulerouge.Visible = False
                bouleverte.Visible = True
                ' When seul is unchecked, the handler ends here with tour at 2 and no further
                ' call.
                If seul.Checked = True Then
                ' difficile decides which of the two routines runs: ordi when it is checked, ordi2
                ' otherwise.
                If difficile.Checked = True Then

                    ' Called after tour, the indicators and the counters have all been updated, so
                    ' ordi runs against that new state.
                    ordi()
                    ' simulemouse is reset only after ordi returns, and the same reset follows
                    ' ordi2 in the other branch.
                    simulemouse = 0
                Else
                    ' Used when seul is checked but difficile is not. It also runs after the same
                    ' state updates as ordi.
                    ordi2()
                    simulemouse = 0
                End If
                End If
            End If
        End If
    End Sub

End Class
