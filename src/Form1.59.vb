' Handles the release of the ball control boulev6 on a board of seven columns, whose left edges
' are 36 plus multiples of 96 (36 to 612), with the two rows used here at Top 12 and Top 44. If
' the ball is released over a column whose Top-44 slot already holds any of the 28 boulev and
' bouler controls, nothing happens. Otherwise, when tour is 2 and the ball sits exactly on a
' top-row column, it slides down into the Top-44 slot. A boulev8–boulev14 control on the top row
' 30 pixels to the left then slides into the spot just vacated, tour becomes 1, and boulerouge and
' bouleverte swap visibility.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the mouse button is released over boulev6. The event arguments are never read, so
    ''' the outcome depends only on the control positions and on tour at that moment.
    ''' </summary>
    Private Sub boulev6_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles boulev6.MouseUpEvent

        ' Each If/ElseIf branch tests one column: boulev6 must be at that column's Left on row Top
        ' 12, and some ball must already fill the same Left at Top 44. VB gives And higher
        ' precedence than Or, so each "X.Left = c And X.Top = 44" pair groups on its own, and any
        ' one of the 28 controls is enough to match. And/Or do not short-circuit, so every
        ' comparison is evaluated. The branches are empty, so a blocked column moves nothing.
        ' Example: boulev6 at (132,12) and bouler3 at (132,44) match the second branch.
        If Me.boulev6.Left = 36 And Me.boulev6.Top = 12 And (Me.boulev1.Left = 36 And Me.boulev1.Top = 44 Or Me.boulev2.Left = 36 And Me.boulev2.Top = 44 Or Me.boulev3.Left = 36 And Me.boulev3.Top = 44 Or Me.boulev4.Left = 36 And Me.boulev4.Top = 44 Or Me.boulev5.Left = 36 And Me.boulev5.Top = 44 Or Me.boulev6.Left = 36 And Me.boulev6.Top = 44 Or Me.boulev7.Left = 36 And Me.boulev7.Top = 44 Or Me.boulev8.Left = 36 And Me.boulev8.Top = 44 Or Me.boulev9.Left = 36 And Me.boulev9.Top = 44 Or Me.boulev10.Left = 36 And Me.boulev10.Top = 44 Or Me.boulev11.Left = 36 And Me.boulev11.Top = 44 Or Me.boulev12.Left = 36 And Me.boulev12.Top = 44 Or Me.boulev13.Left = 36 And Me.boulev13.Top = 44 Or Me.boulev14.Left = 36 And Me.boulev14.Top = 44 Or Me.bouler1.Left = 36 And Me.bouler1.Top = 44 Or Me.bouler2.Left = 36 And Me.bouler2.Top = 44 Or Me.bouler3.Left = 36 And Me.bouler3.Top = 44 Or Me.bouler4.Left = 36 And Me.bouler4.Top = 44 Or Me.bouler5.Left = 36 And Me.bouler5.Top = 44 Or Me.bouler6.Left = 36 And Me.bouler6.Top = 44 Or Me.bouler7.Left = 36 And Me.bouler7.Top = 44 Or Me.bouler8.Left = 36 And Me.bouler8.Top = 44 Or Me.bouler9.Left = 36 And Me.bouler9.Top = 44 Or Me.bouler10.Left = 36 And Me.bouler10.Top = 44 Or Me.bouler11.Left = 36 And Me.bouler11.Top = 44 Or Me.bouler12.Left = 36 And Me.bouler12.Top = 44 Or Me.bouler13.Left = 36 And Me.bouler13.Top = 44 Or Me.bouler14.Left = 36 And Me.bouler14.Top = 44) Then
        ElseIf Me.boulev6.Left = 132 And Me.boulev6.Top = 12 And (Me.boulev1.Left = 132 And Me.boulev1.Top = 44 Or Me.boulev2.Left = 132 And Me.boulev2.Top = 44 Or Me.boulev3.Left = 132 And Me.boulev3.Top = 44 Or Me.boulev4.Left = 132 And Me.boulev4.Top = 44 Or Me.boulev5.Left = 132 And Me.boulev5.Top = 44 Or Me.boulev6.Left = 132 And Me.boulev6.Top = 44 Or Me.boulev7.Left = 132 And Me.boulev7.Top = 44 Or Me.boulev8.Left = 132 And Me.boulev8.Top = 44 Or Me.boulev9.Left = 132 And Me.boulev9.Top = 44 Or Me.boulev10.Left = 132 And Me.boulev10.Top = 44 Or Me.boulev11.Left = 132 And Me.boulev11.Top = 44 Or Me.boulev12.Left = 132 And Me.boulev12.Top = 44 Or Me.boulev13.Left = 132 And Me.boulev13.Top = 44 Or Me.boulev14.Left = 132 And Me.boulev14.Top = 44 Or Me.bouler1.Left = 132 And Me.bouler1.Top = 44 Or Me.bouler2.Left = 132 And Me.bouler2.Top = 44 Or Me.bouler3.Left = 132 And Me.bouler3.Top = 44 Or Me.bouler4.Left = 132 And Me.bouler4.Top = 44 Or Me.bouler5.Left = 132 And Me.bouler5.Top = 44 Or Me.bouler6.Left = 132 And Me.bouler6.Top = 44 Or Me.bouler7.Left = 132 And Me.bouler7.Top = 44 Or Me.bouler8.Left = 132 And Me.bouler8.Top = 44 Or Me.bouler9.Left = 132 And Me.bouler9.Top = 44 Or Me.bouler10.Left = 132 And Me.bouler10.Top = 44 Or Me.bouler11.Left = 132 And Me.bouler11.Top = 44 Or Me.bouler12.Left = 132 And Me.bouler12.Top = 44 Or Me.bouler13.Left = 132 And Me.bouler13.Top = 44 Or Me.bouler14.Left = 132 And Me.bouler14.Top = 44) Then
        ElseIf Me.boulev6.Left = 228 And Me.boulev6.Top = 12 And (Me.boulev1.Left = 228 And Me.boulev1.Top = 44 Or Me.boulev2.Left = 228 And Me.boulev2.Top = 44 Or Me.boulev3.Left = 228 And Me.boulev3.Top = 44 Or Me.boulev4.Left = 228 And Me.boulev4.Top = 44 Or Me.boulev5.Left = 228 And Me.boulev5.Top = 44 Or Me.boulev6.Left = 228 And Me.boulev6.Top = 44 Or Me.boulev7.Left = 228 And Me.boulev7.Top = 44 Or Me.boulev8.Left = 228 And Me.boulev8.Top = 44 Or Me.boulev9.Left = 228 And Me.boulev9.Top = 44 Or Me.boulev10.Left = 228 And Me.boulev10.Top = 44 Or Me.boulev11.Left = 228 And Me.boulev11.Top = 44 Or Me.boulev12.Left = 228 And Me.boulev12.Top = 44 Or Me.boulev13.Left = 228 And Me.boulev13.Top = 44 Or Me.boulev14.Left = 228 And Me.boulev14.Top = 44 Or Me.bouler1.Left = 228 And Me.bouler1.Top = 44 Or Me.bouler2.Left = 228 And Me.bouler2.Top = 44 Or Me.bouler3.Left = 228 And Me.bouler3.Top = 44 Or Me.bouler4.Left = 228 And Me.bouler4.Top = 44 Or Me.bouler5.Left = 228 And Me.bouler5.Top = 44 Or Me.bouler6.Left = 228 And Me.bouler6.Top = 44 Or Me.bouler7.Left = 228 And Me.bouler7.Top = 44 Or Me.bouler8.Left = 228 And Me.bouler8.Top = 44 Or Me.bouler9.Left = 228 And Me.bouler9.Top = 44 Or Me.bouler10.Left = 228 And Me.bouler10.Top = 44 Or Me.bouler11.Left = 228 And Me.bouler11.Top = 44 Or Me.bouler12.Left = 228 And Me.bouler12.Top = 44 Or Me.bouler13.Left = 228 And Me.bouler13.Top = 44 Or Me.bouler14.Left = 228 And Me.bouler14.Top = 44) Then
        ElseIf Me.boulev6.Left = 324 And Me.boulev6.Top = 12 And (Me.boulev1.Left = 324 And Me.boulev1.Top = 44 Or Me.boulev2.Left = 324 And Me.boulev2.Top = 44 Or Me.boulev3.Left = 324 And Me.boulev3.Top = 44 Or Me.boulev4.Left = 324 And Me.boulev4.Top = 44 Or Me.boulev5.Left = 324 And Me.boulev5.Top = 44 Or Me.boulev6.Left = 324 And Me.boulev6.Top = 44 Or Me.boulev7.Left = 324 And Me.boulev7.Top = 44 Or Me.boulev8.Left = 324 And Me.boulev8.Top = 44 Or Me.boulev9.Left = 324 And Me.boulev9.Top = 44 Or Me.boulev10.Left = 324 And Me.boulev10.Top = 44 Or Me.boulev11.Left = 324 And Me.boulev11.Top = 44 Or Me.boulev12.Left = 324 And Me.boulev12.Top = 44 Or Me.boulev13.Left = 324 And Me.boulev13.Top = 44 Or Me.boulev14.Left = 324 And Me.boulev14.Top = 44 Or Me.bouler1.Left = 324 And Me.bouler1.Top = 44 Or Me.bouler2.Left = 324 And Me.bouler2.Top = 44 Or Me.bouler3.Left = 324 And Me.bouler3.Top = 44 Or Me.bouler4.Left = 324 And Me.bouler4.Top = 44 Or Me.bouler5.Left = 324 And Me.bouler5.Top = 44 Or Me.bouler6.Left = 324 And Me.bouler6.Top = 44 Or Me.bouler7.Left = 324 And Me.bouler7.Top = 44 Or Me.bouler8.Left = 324 And Me.bouler8.Top = 44 Or Me.bouler9.Left = 324 And Me.bouler9.Top = 44 Or Me.bouler10.Left = 324 And Me.bouler10.Top = 44 Or Me.bouler11.Left = 324 And Me.bouler11.Top = 44 Or Me.bouler12.Left = 324 And Me.bouler12.Top = 44 Or Me.bouler13.Left = 324 And Me.bouler13.Top = 44 Or Me.bouler14.Left = 324 And Me.bouler14.Top = 44) Then
        ElseIf Me.boulev6.Left = 420 And Me.boulev6.Top = 12 And (Me.boulev1.Left = 420 And Me.boulev1.Top = 44 Or Me.boulev2.Left = 420 And Me.boulev2.Top = 44 Or Me.boulev3.Left = 420 And Me.boulev3.Top = 44 Or Me.boulev4.Left = 420 And Me.boulev4.Top = 44 Or Me.boulev5.Left = 420 And Me.boulev5.Top = 44 Or Me.boulev6.Left = 420 And Me.boulev6.Top = 44 Or Me.boulev7.Left = 420 And Me.boulev7.Top = 44 Or Me.boulev8.Left = 420 And Me.boulev8.Top = 44 Or Me.boulev9.Left = 420 And Me.boulev9.Top = 44 Or Me.boulev10.Left = 420 And Me.boulev10.Top = 44 Or Me.boulev11.Left = 420 And Me.boulev11.Top = 44 Or Me.boulev12.Left = 420 And Me.boulev12.Top = 44 Or Me.boulev13.Left = 420 And Me.boulev13.Top = 44 Or Me.boulev14.Left = 420 And Me.boulev14.Top = 44 Or Me.bouler1.Left = 420 And Me.bouler1.Top = 44 Or Me.bouler2.Left = 420 And Me.bouler2.Top = 44 Or Me.bouler3.Left = 420 And Me.bouler3.Top = 44 Or Me.bouler4.Left = 420 And Me.bouler4.Top = 44 Or Me.bouler5.Left = 420 And Me.bouler5.Top = 44 Or Me.bouler6.Left = 420 And Me.bouler6.Top = 44 Or Me.bouler7.Left = 420 And Me.bouler7.Top = 44 Or Me.bouler8.Left = 420 And Me.bouler8.Top = 44 Or Me.bouler9.Left = 420 And Me.bouler9.Top = 44 Or Me.bouler10.Left = 420 And Me.bouler10.Top = 44 Or Me.bouler11.Left = 420 And Me.bouler11.Top = 44 Or Me.bouler12.Left = 420 And Me.bouler12.Top = 44 Or Me.bouler13.Left = 420 And Me.bouler13.Top = 44 Or Me.bouler14.Left = 420 And Me.bouler14.Top = 44) Then
        ElseIf Me.boulev6.Left = 516 And Me.boulev6.Top = 12 And (Me.boulev1.Left = 516 And Me.boulev1.Top = 44 Or Me.boulev2.Left = 516 And Me.boulev2.Top = 44 Or Me.boulev3.Left = 516 And Me.boulev3.Top = 44 Or Me.boulev4.Left = 516 And Me.boulev4.Top = 44 Or Me.boulev5.Left = 516 And Me.boulev5.Top = 44 Or Me.boulev6.Left = 516 And Me.boulev6.Top = 44 Or Me.boulev7.Left = 516 And Me.boulev7.Top = 44 Or Me.boulev8.Left = 516 And Me.boulev8.Top = 44 Or Me.boulev9.Left = 516 And Me.boulev9.Top = 44 Or Me.boulev10.Left = 516 And Me.boulev10.Top = 44 Or Me.boulev11.Left = 516 And Me.boulev11.Top = 44 Or Me.boulev12.Left = 516 And Me.boulev12.Top = 44 Or Me.boulev13.Left = 516 And Me.boulev13.Top = 44 Or Me.boulev14.Left = 516 And Me.boulev14.Top = 44 Or Me.bouler1.Left = 516 And Me.bouler1.Top = 44 Or Me.bouler2.Left = 516 And Me.bouler2.Top = 44 Or Me.bouler3.Left = 516 And Me.bouler3.Top = 44 Or Me.bouler4.Left = 516 And Me.bouler4.Top = 44 Or Me.bouler5.Left = 516 And Me.bouler5.Top = 44 Or Me.bouler6.Left = 516 And Me.bouler6.Top = 44 Or Me.bouler7.Left = 516 And Me.bouler7.Top = 44 Or Me.bouler8.Left = 516 And Me.bouler8.Top = 44 Or Me.bouler9.Left = 516 And Me.bouler9.Top = 44 Or Me.bouler10.Left = 516 And Me.bouler10.Top = 44 Or Me.bouler11.Left = 516 And Me.bouler11.Top = 44 Or Me.bouler12.Left = 516 And Me.bouler12.Top = 44 Or Me.bouler13.Left = 516 And Me.bouler13.Top = 44 Or Me.bouler14.Left = 516 And Me.bouler14.Top = 44) Then
        ElseIf Me.boulev6.Left = 612 And Me.boulev6.Top = 12 And (Me.boulev1.Left = 612 And Me.boulev1.Top = 44 Or Me.boulev2.Left = 612 And Me.boulev2.Top = 44 Or Me.boulev3.Left = 612 And Me.boulev3.Top = 44 Or Me.boulev4.Left = 612 And Me.boulev4.Top = 44 Or Me.boulev5.Left = 612 And Me.boulev5.Top = 44 Or Me.boulev6.Left = 612 And Me.boulev6.Top = 44 Or Me.boulev7.Left = 612 And Me.boulev7.Top = 44 Or Me.boulev8.Left = 612 And Me.boulev8.Top = 44 Or Me.boulev9.Left = 612 And Me.boulev9.Top = 44 Or Me.boulev10.Left = 612 And Me.boulev10.Top = 44 Or Me.boulev11.Left = 612 And Me.boulev11.Top = 44 Or Me.boulev12.Left = 612 And Me.boulev12.Top = 44 Or Me.boulev13.Left = 612 And Me.boulev13.Top = 44 Or Me.boulev14.Left = 612 And Me.boulev14.Top = 44 Or Me.bouler1.Left = 612 And Me.bouler1.Top = 44 Or Me.bouler2.Left = 612 And Me.bouler2.Top = 44 Or Me.bouler3.Left = 612 And Me.bouler3.Top = 44 Or Me.bouler4.Left = 612 And Me.bouler4.Top = 44 Or Me.bouler5.Left = 612 And Me.bouler5.Top = 44 Or Me.bouler6.Left = 612 And Me.bouler6.Top = 44 Or Me.bouler7.Left = 612 And Me.bouler7.Top = 44 Or Me.bouler8.Left = 612 And Me.bouler8.Top = 44 Or Me.bouler9.Left = 612 And Me.bouler9.Top = 44 Or Me.bouler10.Left = 612 And Me.bouler10.Top = 44 Or Me.bouler11.Left = 612 And Me.bouler11.Top = 44 Or Me.bouler12.Left = 612 And Me.bouler12.Top = 44 Or Me.bouler13.Left = 612 And Me.bouler13.Top = 44 Or Me.bouler14.Left = 612 And Me.bouler14.Top = 44) Then
        Else
            ' Reached when the ball is not over an occupied column, including when it is not in
            ' the top row at all.
            If tour = 2 Then
                ' Repeats the top-row test using Location, whose X and Y equal Left and Top. It
                ' passes only when boulev6 sits exactly on one of the seven column positions at
                ' Top 12. A ball released between columns or on another row stays where it is, and
                ' tour is not changed.
                If Me.boulev6.Location.X = 132 And Me.boulev6.Location.Y = 12 Or Me.boulev6.Location.X = 36 And Me.boulev6.Location.Y = 12 Or Me.boulev6.Location.X = 228 And Me.boulev6.Location.Y = 12 Or Me.boulev6.Location.X = 324 And Me.boulev6.Location.Y = 12 Or Me.boulev6.Location.X = 420 And Me.boulev6.Location.Y = 12 Or Me.boulev6.Location.X = 516 And Me.boulev6.Location.Y = 12 Or Me.boulev6.Location.X = 612 And Me.boulev6.Location.Y = 12 Then
                    ' Once a move is accepted, valtimer1 and then sec are both set to zero before
                    ' any animation runs.
                    valtimer1 = 0
                    sec = valtimer1
                    ' The For bounds are evaluated once, so the ball steps down one pixel per
                    ' iteration from Top 12 to Top 44. That is 33 assignments, and the ball ends
                    ' exactly on the row the blocking test checks.
                    For i = Me.boulev6.Top To Me.boulev6.Top + 32
                        Me.boulev6.Top = i
                        ' Calling BringToFront on every step keeps the moving ball drawn above any
                        ' control it passes over.
                        Me.boulev6.BringToFront()
                    Next
                    ' After the drop, boulev8 through boulev14 are looked up by name in turn. The
                    ' variable i is reused here because the drop loop has finished.
                    For i = 8 To 14
                        bouler = "boulev" & i
                        ' Only the direct child controls of Panel1 are scanned. boule is used
                        ' late-bound for Name, Left and Top, and the whole collection is walked
                        ' once for each of the seven names.
                        For Each boule In Me.Panel1.Controls
                            If boule.Name = bouler Then
                                ' Picks a ball on the top row exactly 30 pixels left of boulev6's
                                ' column. The drop changed only Top, so boulev6.Left is still the
                                ' column edge. For boulev6 at Left 228, this matches a ball at
                                ' (198,12). If none of boulev8–boulev14 is there, nothing shifts.
                                If boule.Left = Me.boulev6.Left - 30 And boule.Top = 12 Then

                                    ' Both bounds are fixed when the loop starts, so the ball ends
                                    ' at its old Left plus 30, which equals boulev6's Left. A ball
                                    ' at 198 stops at 228, taking the top-row spot boulev6 has
                                    ' just left.
                                    For j = boule.Left To boule.Left + 30
                                        boule.Left = j
                                        boule.BringToFront()
                                    Next
                                End If
                            End If
                        Next
                    Next
                    ' tour is set to 1 only after a successful drop, so later mouse-ups on boulev6
                    ' fail the tour = 2 test while tour stays 1.
                    tour = 1
                    ' boulerouge is shown and bouleverte hidden in the same step, so exactly one
                    ' of the two is visible after the move.
                    boulerouge.Visible = True
                    bouleverte.Visible = False
                End If
            End If
        End If
    End Sub
End Class
