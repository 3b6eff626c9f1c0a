' Handles a mouse release on bouler14 by moving it up one 32-pixel row, from Top 528 to 496, when
' it sits in one of seven columns (Left 36 to 612, 96 apart) and no boulev or bouler control
' already sits in that column at Top 496. A move is accepted only while tour is 1. After a move
' the handler sets tour to 2 and swaps which of boulerouge and bouleverte is visible. When seul is
' checked, it then calls ordi or ordi2, chosen by difficile, and clears simulemouse afterwards.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every MouseUpEvent of bouler14. The handler never reads sender or e, so the outcome
    ''' depends only on control positions, tour and the check boxes.
    ''' </summary>
    Private Sub bouler14_mouseUpEvent(sender As Object, e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles bouler14.MouseUpEvent
        ' There are seven blocked cases, one for each column's Left value, and each has an empty
        ' body. When bouler14 is at Top 528 in a column and any of the 28 controls
        ' boulev1–boulev14 or bouler1–bouler14 is at the same Left with Top 496, the handler does
        ' nothing. For example, bouler14 at (228, 528) with boulev3 at (228, 496) takes the third
        ' branch and nothing moves. bouler14 is in its own list, but it cannot match while it sits
        ' at 528. And and Or do not short-circuit, so every term is evaluated.
        If (bouler14.Left = 36 And bouler14.Top = 528) And ((boulev1.Left = 36 And boulev1.Top = 496) Or (boulev2.Left = 36 And boulev2.Top = 496) Or (boulev3.Left = 36 And boulev3.Top = 496) Or (boulev4.Left = 36 And boulev4.Top = 496) Or (boulev5.Left = 36 And boulev5.Top = 496) Or (boulev6.Left = 36 And boulev6.Top = 496) Or (boulev7.Left = 36 And boulev7.Top = 496) _
Or (boulev8.Left = 36 And boulev8.Top = 496) Or (boulev9.Left = 36 And boulev9.Top = 496) Or (boulev10.Left = 36 And boulev10.Top = 496) Or (boulev11.Left = 36 And boulev11.Top = 496) Or (boulev12.Left = 36 And boulev12.Top = 496) Or (boulev13.Left = 36 And boulev13.Top = 496) Or (boulev14.Left = 36 And boulev14.Top = 496) _
Or (bouler1.Left = 36 And bouler1.Top = 496) Or (bouler2.Left = 36 And bouler2.Top = 496) Or (bouler3.Left = 36 And bouler3.Top = 496) Or (bouler4.Left = 36 And bouler4.Top = 496) Or (bouler5.Left = 36 And bouler5.Top = 496) Or (bouler6.Left = 36 And bouler6.Top = 496) Or (bouler7.Left = 36 And bouler7.Top = 496) _
Or (bouler8.Left = 36 And bouler8.Top = 496) Or (bouler9.Left = 36 And bouler9.Top = 496) Or (bouler10.Left = 36 And bouler10.Top = 496) Or (bouler11.Left = 36 And bouler11.Top = 496) Or (bouler12.Left = 36 And bouler12.Top = 496) Or (bouler13.Left = 36 And bouler13.Top = 496) Or (bouler14.Left = 36 And bouler14.Top = 496)) Then
        ElseIf (bouler14.Left = 132 And bouler14.Top = 528) And ((boulev1.Left = 132 And boulev1.Top = 496) Or (boulev2.Left = 132 And boulev2.Top = 496) Or (boulev3.Left = 132 And boulev3.Top = 496) Or (boulev4.Left = 132 And boulev4.Top = 496) Or (boulev5.Left = 132 And boulev5.Top = 496) Or (boulev6.Left = 132 And boulev6.Top = 496) Or (boulev7.Left = 132 And boulev7.Top = 496) _
Or (boulev8.Left = 132 And boulev8.Top = 496) Or (boulev9.Left = 132 And boulev9.Top = 496) Or (boulev10.Left = 132 And boulev10.Top = 496) Or (boulev11.Left = 132 And boulev11.Top = 496) Or (boulev12.Left = 132 And boulev12.Top = 496) Or (boulev13.Left = 132 And boulev13.Top = 496) Or (boulev14.Left = 132 And boulev14.Top = 496) _
Or (bouler1.Left = 132 And bouler1.Top = 496) Or (bouler2.Left = 132 And bouler2.Top = 496) Or (bouler3.Left = 132 And bouler3.Top = 496) Or (bouler4.Left = 132 And bouler4.Top = 496) Or (bouler5.Left = 132 And bouler5.Top = 496) Or (bouler6.Left = 132 And bouler6.Top = 496) Or (bouler7.Left = 132 And bouler7.Top = 496) _
Or (bouler8.Left = 132 And bouler8.Top = 496) Or (bouler9.Left = 132 And bouler9.Top = 496) Or (bouler10.Left = 132 And bouler10.Top = 496) Or (bouler11.Left = 132 And bouler11.Top = 496) Or (bouler12.Left = 132 And bouler12.Top = 496) Or (bouler13.Left = 132 And bouler13.Top = 496) Or (bouler14.Left = 132 And bouler14.Top = 496)) Then
        ElseIf (bouler14.Left = 228 And bouler14.Top = 528) And ((boulev1.Left = 228 And boulev1.Top = 496) Or (boulev2.Left = 228 And boulev2.Top = 496) Or (boulev3.Left = 228 And boulev3.Top = 496) Or (boulev4.Left = 228 And boulev4.Top = 496) Or (boulev5.Left = 228 And boulev5.Top = 496) Or (boulev6.Left = 228 And boulev6.Top = 496) Or (boulev7.Left = 228 And boulev7.Top = 496) _
Or (boulev8.Left = 228 And boulev8.Top = 496) Or (boulev9.Left = 228 And boulev9.Top = 496) Or (boulev10.Left = 228 And boulev10.Top = 496) Or (boulev11.Left = 228 And boulev11.Top = 496) Or (boulev12.Left = 228 And boulev12.Top = 496) Or (boulev13.Left = 228 And boulev13.Top = 496) Or (boulev14.Left = 228 And boulev14.Top = 496) _
Or (bouler1.Left = 228 And bouler1.Top = 496) Or (bouler2.Left = 228 And bouler2.Top = 496) Or (bouler3.Left = 228 And bouler3.Top = 496) Or (bouler4.Left = 228 And bouler4.Top = 496) Or (bouler5.Left = 228 And bouler5.Top = 496) Or (bouler6.Left = 228 And bouler6.Top = 496) Or (bouler7.Left = 228 And bouler7.Top = 496) _
Or (bouler8.Left = 228 And bouler8.Top = 496) Or (bouler9.Left = 228 And bouler9.Top = 496) Or (bouler10.Left = 228 And bouler10.Top = 496) Or (bouler11.Left = 228 And bouler11.Top = 496) Or (bouler12.Left = 228 And bouler12.Top = 496) Or (bouler13.Left = 228 And bouler13.Top = 496) Or (bouler14.Left = 228 And bouler14.Top = 496)) Then
        ElseIf (bouler14.Left = 324 And bouler14.Top = 528) And ((boulev1.Left = 324 And boulev1.Top = 496) Or (boulev2.Left = 324 And boulev2.Top = 496) Or (boulev3.Left = 324 And boulev3.Top = 496) Or (boulev4.Left = 324 And boulev4.Top = 496) Or (boulev5.Left = 324 And boulev5.Top = 496) Or (boulev6.Left = 324 And boulev6.Top = 496) Or (boulev7.Left = 324 And boulev7.Top = 496) _
Or (boulev8.Left = 324 And boulev8.Top = 496) Or (boulev9.Left = 324 And boulev9.Top = 496) Or (boulev10.Left = 324 And boulev10.Top = 496) Or (boulev11.Left = 324 And boulev11.Top = 496) Or (boulev12.Left = 324 And boulev12.Top = 496) Or (boulev13.Left = 324 And boulev13.Top = 496) Or (boulev14.Left = 324 And boulev14.Top = 496) _
Or (bouler1.Left = 324 And bouler1.Top = 496) Or (bouler2.Left = 324 And bouler2.Top = 496) Or (bouler3.Left = 324 And bouler3.Top = 496) Or (bouler4.Left = 324 And bouler4.Top = 496) Or (bouler5.Left = 324 And bouler5.Top = 496) Or (bouler6.Left = 324 And bouler6.Top = 496) Or (bouler7.Left = 324 And bouler7.Top = 496) _
Or (bouler8.Left = 324 And bouler8.Top = 496) Or (bouler9.Left = 324 And bouler9.Top = 496) Or (bouler10.Left = 324 And bouler10.Top = 496) Or (bouler11.Left = 324 And bouler11.Top = 496) Or (bouler12.Left = 324 And bouler12.Top = 496) Or (bouler13.Left = 324 And bouler13.Top = 496) Or (bouler14.Left = 324 And bouler14.Top = 496)) Then
        ElseIf (bouler14.Left = 420 And bouler14.Top = 528) And ((boulev1.Left = 420 And boulev1.Top = 496) Or (boulev2.Left = 420 And boulev2.Top = 496) Or (boulev3.Left = 420 And boulev3.Top = 496) Or (boulev4.Left = 420 And boulev4.Top = 496) Or (boulev5.Left = 420 And boulev5.Top = 496) Or (boulev6.Left = 420 And boulev6.Top = 496) Or (boulev7.Left = 420 And boulev7.Top = 496) _
Or (boulev8.Left = 420 And boulev8.Top = 496) Or (boulev9.Left = 420 And boulev9.Top = 496) Or (boulev10.Left = 420 And boulev10.Top = 496) Or (boulev11.Left = 420 And boulev11.Top = 496) Or (boulev12.Left = 420 And boulev12.Top = 496) Or (boulev13.Left = 420 And boulev13.Top = 496) Or (boulev14.Left = 420 And boulev14.Top = 496) _
Or (bouler1.Left = 420 And bouler1.Top = 496) Or (bouler2.Left = 420 And bouler2.Top = 496) Or (bouler3.Left = 420 And bouler3.Top = 496) Or (bouler4.Left = 420 And bouler4.Top = 496) Or (bouler5.Left = 420 And bouler5.Top = 496) Or (bouler6.Left = 420 And bouler6.Top = 496) Or (bouler7.Left = 420 And bouler7.Top = 496) _
Or (bouler8.Left = 420 And bouler8.Top = 496) Or (bouler9.Left = 420 And bouler9.Top = 496) Or (bouler10.Left = 420 And bouler10.Top = 496) Or (bouler11.Left = 420 And bouler11.Top = 496) Or (bouler12.Left = 420 And bouler12.Top = 496) Or (bouler13.Left = 420 And bouler13.Top = 496) Or (bouler14.Left = 420 And bouler14.Top = 496)) Then
        ElseIf (bouler14.Left = 516 And bouler14.Top = 528) And ((boulev1.Left = 516 And boulev1.Top = 496) Or (boulev2.Left = 516 And boulev2.Top = 496) Or (boulev3.Left = 516 And boulev3.Top = 496) Or (boulev4.Left = 516 And boulev4.Top = 496) Or (boulev5.Left = 516 And boulev5.Top = 496) Or (boulev6.Left = 516 And boulev6.Top = 496) Or (boulev7.Left = 516 And boulev7.Top = 496) _
Or (boulev8.Left = 516 And boulev8.Top = 496) Or (boulev9.Left = 516 And boulev9.Top = 496) Or (boulev10.Left = 516 And boulev10.Top = 496) Or (boulev11.Left = 516 And boulev11.Top = 496) Or (boulev12.Left = 516 And boulev12.Top = 496) Or (boulev13.Left = 516 And boulev13.Top = 496) Or (boulev14.Left = 516 And boulev14.Top = 496) _
Or (bouler1.Left = 516 And bouler1.Top = 496) Or (bouler2.Left = 516 And bouler2.Top = 496) Or (bouler3.Left = 516 And bouler3.Top = 496) Or (bouler4.Left = 516 And bouler4.Top = 496) Or (bouler5.Left = 516 And bouler5.Top = 496) Or (bouler6.Left = 516 And bouler6.Top = 496) Or (bouler7.Left = 516 And bouler7.Top = 496) _
Or (bouler8.Left = 516 And bouler8.Top = 496) Or (bouler9.Left = 516 And bouler9.Top = 496) Or (bouler10.Left = 516 And bouler10.Top = 496) Or (bouler11.Left = 516 And bouler11.Top = 496) Or (bouler12.Left = 516 And bouler12.Top = 496) Or (bouler13.Left = 516 And bouler13.Top = 496) Or (bouler14.Left = 516 And bouler14.Top = 496)) Then
        ElseIf (bouler14.Left = 612 And bouler14.Top = 528) And ((boulev1.Left = 612 And boulev1.Top = 496) Or (boulev2.Left = 612 And boulev2.Top = 496) Or (boulev3.Left = 612 And boulev3.Top = 496) Or (boulev4.Left = 612 And boulev4.Top = 496) Or (boulev5.Left = 612 And boulev5.Top = 496) Or (boulev6.Left = 612 And boulev6.Top = 496) Or (boulev7.Left = 612 And boulev7.Top = 496) _
Or (boulev8.Left = 612 And boulev8.Top = 496) Or (boulev9.Left = 612 And boulev9.Top = 496) Or (boulev10.Left = 612 And boulev10.Top = 496) Or (boulev11.Left = 612 And boulev11.Top = 496) Or (boulev12.Left = 612 And boulev12.Top = 496) Or (boulev13.Left = 612 And boulev13.Top = 496) Or (boulev14.Left = 612 And boulev14.Top = 496) _
Or (bouler1.Left = 612 And bouler1.Top = 496) Or (bouler2.Left = 612 And bouler2.Top = 496) Or (bouler3.Left = 612 And bouler3.Top = 496) Or (bouler4.Left = 612 And bouler4.Top = 496) Or (bouler5.Left = 612 And bouler5.Top = 496) Or (bouler6.Left = 612 And bouler6.Top = 496) Or (bouler7.Left = 612 And bouler7.Top = 496) _
Or (bouler8.Left = 612 And bouler8.Top = 496) Or (bouler9.Left = 612 And bouler9.Top = 496) Or (bouler10.Left = 612 And bouler10.Top = 496) Or (bouler11.Left = 612 And bouler11.Top = 496) Or (bouler12.Left = 612 And bouler12.Top = 496) Or (bouler13.Left = 612 And bouler13.Top = 496) Or (bouler14.Left = 612 And bouler14.Top = 496)) Then
        Else
            ' This is reached only when no blocked case matched. A release while tour is not 1
            ' falls through and changes nothing.
            If tour = 1 Then
                ' Checks that bouler14 is on the 528 row in one of the seven columns. And binds
                ' tighter than Or, so each unparenthesized X/Y pair forms one position test. If
                ' the control is anywhere else, for example at Top 496 after an earlier move,
                ' nothing happens.
                If ((bouler14.Location.X = 132) And (bouler14.Location.Y = 528)) Or (bouler14.Location.X = 36 And bouler14.Location.Y = 528) Or bouler14.Location.X = 228 And bouler14.Location.Y = 528 Or bouler14.Location.X = 324 And bouler14.Location.Y = 528 Or bouler14.Location.X = 420 And bouler14.Location.Y = 528 Or bouler14.Location.X = 516 And bouler14.Location.Y = 528 Or bouler14.Location.X = 612 And bouler14.Location.Y = 528 Then
                    ' valtimer1 is reset to zero before the move starts.
                    valtimer1 = 0
                    ' sec takes the value of valtimer1, so both start the move at zero.
                    sec = valtimer1
                    ' The loop bounds are read once, when the loop starts, so changing Top inside
                    ' the loop does not move the end point. Starting from 528, the loop runs 33
                    ' times, from 528 down to 496, and leaves bouler14 one 32-pixel row higher.
                    For i = bouler14.Top To bouler14.Top - 32 Step -1
                        ' Only Top is written, so Left stays the same and the control stays in its
                        ' column.
                        bouler14.Top = i
                        ' Called on every step so bouler14 is drawn above the other controls while
                        ' it rises.
                        bouler14.BringToFront()
                    Next
                    ' tour becomes 2 before ordi or ordi2 runs, so those routines already see the
                    ' changed turn.
                    tour = 2
                    ' Visibility of boulerouge and bouleverte is swapped together with the change
                    ' of tour.
                    boulerouge.Visible = False
                    bouleverte.Visible = True
                    ' A follow-up routine runs only when seul is checked. Otherwise the handler
                    ' ends here with tour at 2 and simulemouse unchanged.
                    If seul.Checked = True Then

                        ' difficile chooses between ordi and ordi2, and exactly one of them runs
                        ' for each accepted move.
                        If difficile.Checked = True Then

                            ' Runs after bouler14 has finished moving and tour is 2, so it sees
                            ' the final position.
                            ordi()
                            ' simulemouse is cleared only after ordi returns, so it keeps its
                            ' earlier value for the whole call.
                            simulemouse = False
                        Else

                            ' ordi2 runs when difficile is unchecked, with the same position and
                            ' tour state that ordi would see.
                            ordi2()
                            ' This is the same reset as after ordi, so both paths leave
                            ' simulemouse False.
                            simulemouse = False
                        End If
                    End If
                End If
            End If
        End If
    End Sub


End Class
