' Handles a mouse-up on the bouler6 control of Form1 by moving it up one row and shifting a
' neighbour into its old place when the move is allowed. The handler first rejects the event when
' bouler6 sits at Top 528 in one of seven columns (Left 36 to 612, 96 apart) and any of the 28
' controls boulev1–14 or bouler1–14 already occupies that column at Top 496. Otherwise, and only
' while tour equals 1, it animates bouler6 from 528 to 496 and slides a bouler8–14 control lying
' 30 pixels to its left into the freed spot. It then sets tour to 2 and swaps the boulerouge and
' bouleverte indicators. When seul is checked, it ends by calling ordi or ordi2, chosen by
' difficile.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every mouse-up of bouler6 wherever the pointer is released; the event arguments are
    ''' never read, so the outcome depends only on control positions, tour and the two check boxes.
    ''' </summary>
    Private Sub bouler6_mouseUpEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles bouler6.MouseUpEvent
        ' The six blocking tests share one shape. In Visual Basic And binds tighter than Or, so
        ' each Left/Top pair is tested together, and a test is true only when bouler6 is at (x,
        ' 528) and some control sits at (x, 496). For example, bouler6 at (228, 528) with boulev3
        ' at (228, 496) matches the 228 branch and nothing moves. This column-36 branch has an
        ' empty body, which has the same effect as a Return because the If is the last statement.
        If (bouler6.Left = 36 And bouler6.Top = 528 And (boulev1.Left = 36 And boulev1.Top = 496 Or boulev2.Left = 36 And boulev2.Top = 496 Or boulev3.Left = 36 And boulev3.Top = 496 Or boulev4.Left = 36 And boulev4.Top = 496 Or boulev5.Left = 36 And boulev5.Top = 496 Or boulev6.Left = 36 And boulev6.Top = 496 Or boulev7.Left = 36 And boulev7.Top = 496 Or boulev8.Left = 36 And boulev8.Top = 496 Or boulev9.Left = 36 And boulev9.Top = 496 Or boulev10.Left = 36 And boulev10.Top = 496 Or boulev11.Left = 36 And boulev11.Top = 496 Or boulev12.Left = 36 And boulev12.Top = 496 Or boulev13.Left = 36 And boulev13.Top = 496 Or boulev14.Left = 36 And boulev14.Top = 496 Or bouler1.Left = 36 And bouler1.Top = 496 Or bouler2.Left = 36 And bouler2.Top = 496 Or bouler3.Left = 36 And bouler3.Top = 496 Or bouler4.Left = 36 And bouler4.Top = 496 Or bouler5.Left = 36 And bouler5.Top = 496 Or bouler6.Left = 36 And bouler6.Top = 496 Or bouler7.Left = 36 And bouler7.Top = 496 Or bouler8.Left = 36 And bouler8.Top = 496 Or bouler9.Left = 36 And bouler9.Top = 496 Or bouler10.Left = 36 And bouler10.Top = 496 Or bouler11.Left = 36 And bouler11.Top = 496 Or bouler12.Left = 36 And bouler12.Top = 496 Or bouler13.Left = 36 And bouler13.Top = 496 Or bouler14.Left = 36 And bouler14.Top = 496)) Then
        ElseIf (bouler6.Left = 132 And bouler6.Top = 528 And (boulev1.Left = 132 And boulev1.Top = 496 Or boulev2.Left = 132 And boulev2.Top = 496 Or boulev3.Left = 132 And boulev3.Top = 496 Or boulev4.Left = 132 And boulev4.Top = 496 Or boulev5.Left = 132 And boulev5.Top = 496 Or boulev6.Left = 132 And boulev6.Top = 496 Or boulev7.Left = 132 And boulev7.Top = 496 Or boulev8.Left = 132 And boulev8.Top = 496 Or boulev9.Left = 132 And boulev9.Top = 496 Or boulev10.Left = 132 And boulev10.Top = 496 Or boulev11.Left = 132 And boulev11.Top = 496 Or boulev12.Left = 132 And boulev12.Top = 496 Or boulev13.Left = 132 And boulev13.Top = 496 Or boulev14.Left = 132 And boulev14.Top = 496 Or bouler1.Left = 132 And bouler1.Top = 496 Or bouler2.Left = 132 And bouler2.Top = 496 Or bouler3.Left = 132 And bouler3.Top = 496 Or bouler4.Left = 132 And bouler4.Top = 496 Or bouler5.Left = 132 And bouler5.Top = 496 Or bouler6.Left = 132 And bouler6.Top = 496 Or bouler7.Left = 132 And bouler7.Top = 496 Or bouler8.Left = 132 And bouler8.Top = 496 Or bouler9.Left = 132 And bouler9.Top = 496 Or bouler10.Left = 132 And bouler10.Top = 496 Or bouler11.Left = 132 And bouler11.Top = 496 Or bouler12.Left = 132 And bouler12.Top = 496 Or bouler13.Left = 132 And bouler13.Top = 496 Or bouler14.Left = 132 And bouler14.Top = 496)) Then
            ' Leaving here skips the Else block, so tour, valtimer1, sec and the indicators keep
            ' their current values.
            Return
        ElseIf (bouler6.Left = 228 And bouler6.Top = 528 And (boulev1.Left = 228 And boulev1.Top = 496 Or boulev2.Left = 228 And boulev2.Top = 496 Or boulev3.Left = 228 And boulev3.Top = 496 Or boulev4.Left = 228 And boulev4.Top = 496 Or boulev5.Left = 228 And boulev5.Top = 496 Or boulev6.Left = 228 And boulev6.Top = 496 Or boulev7.Left = 228 And boulev7.Top = 496 Or boulev8.Left = 228 And boulev8.Top = 496 Or boulev9.Left = 228 And boulev9.Top = 496 Or boulev10.Left = 228 And boulev10.Top = 496 Or boulev11.Left = 228 And boulev11.Top = 496 Or boulev12.Left = 228 And boulev12.Top = 496 Or boulev13.Left = 228 And boulev13.Top = 496 Or boulev14.Left = 228 And boulev14.Top = 496 Or bouler1.Left = 228 And bouler1.Top = 496 Or bouler2.Left = 228 And bouler2.Top = 496 Or bouler3.Left = 228 And bouler3.Top = 496 Or bouler4.Left = 228 And bouler4.Top = 496 Or bouler5.Left = 228 And bouler5.Top = 496 Or bouler6.Left = 228 And bouler6.Top = 496 Or bouler7.Left = 228 And bouler7.Top = 496 Or bouler8.Left = 228 And bouler8.Top = 496 Or bouler9.Left = 228 And bouler9.Top = 496 Or bouler10.Left = 228 And bouler10.Top = 496 Or bouler11.Left = 228 And bouler11.Top = 496 Or bouler12.Left = 228 And bouler12.Top = 496 Or bouler13.Left = 228 And bouler13.Top = 496 Or bouler14.Left = 228 And bouler14.Top = 496)) Then
            Return
        ElseIf (bouler6.Left = 324 And bouler6.Top = 528 And (boulev1.Left = 324 And boulev1.Top = 496 Or boulev2.Left = 324 And boulev2.Top = 496 Or boulev3.Left = 324 And boulev3.Top = 496 Or boulev4.Left = 324 And boulev4.Top = 496 Or boulev5.Left = 324 And boulev5.Top = 496 Or boulev6.Left = 324 And boulev6.Top = 496 Or boulev7.Left = 324 And boulev7.Top = 496 Or boulev8.Left = 324 And boulev8.Top = 496 Or boulev9.Left = 324 And boulev9.Top = 496 Or boulev10.Left = 324 And boulev10.Top = 496 Or boulev11.Left = 324 And boulev11.Top = 496 Or boulev12.Left = 324 And boulev12.Top = 496 Or boulev13.Left = 324 And boulev13.Top = 496 Or boulev14.Left = 324 And boulev14.Top = 496 Or bouler1.Left = 324 And bouler1.Top = 496 Or bouler2.Left = 324 And bouler2.Top = 496 Or bouler3.Left = 324 And bouler3.Top = 496 Or bouler4.Left = 324 And bouler4.Top = 496 Or bouler5.Left = 324 And bouler5.Top = 496 Or bouler6.Left = 324 And bouler6.Top = 496 Or bouler7.Left = 324 And bouler7.Top = 496 Or bouler8.Left = 324 And bouler8.Top = 496 Or bouler9.Left = 324 And bouler9.Top = 496 Or bouler10.Left = 324 And bouler10.Top = 496 Or bouler11.Left = 324 And bouler11.Top = 496 Or bouler12.Left = 324 And bouler12.Top = 496 Or bouler13.Left = 324 And bouler13.Top = 496 Or bouler14.Left = 324 And bouler14.Top = 496)) Then
            Return
        ElseIf (bouler6.Left = 420 And bouler6.Top = 528 And (boulev1.Left = 420 And boulev1.Top = 496 Or boulev2.Left = 420 And boulev2.Top = 496 Or boulev3.Left = 420 And boulev3.Top = 496 Or boulev4.Left = 420 And boulev4.Top = 496 Or boulev5.Left = 420 And boulev5.Top = 496 Or boulev6.Left = 420 And boulev6.Top = 496 Or boulev7.Left = 420 And boulev7.Top = 496 Or boulev8.Left = 420 And boulev8.Top = 496 Or boulev9.Left = 420 And boulev9.Top = 496 Or boulev10.Left = 420 And boulev10.Top = 496 Or boulev11.Left = 420 And boulev11.Top = 496 Or boulev12.Left = 420 And boulev12.Top = 496 Or boulev13.Left = 420 And boulev13.Top = 496 Or boulev14.Left = 420 And boulev14.Top = 496 Or bouler1.Left = 420 And bouler1.Top = 496 Or bouler2.Left = 420 And bouler2.Top = 496 Or bouler3.Left = 420 And bouler3.Top = 496 Or bouler4.Left = 420 And bouler4.Top = 496 Or bouler5.Left = 420 And bouler5.Top = 496 Or bouler6.Left = 420 And bouler6.Top = 496 Or bouler7.Left = 420 And bouler7.Top = 496 Or bouler8.Left = 420 And bouler8.Top = 496 Or bouler9.Left = 420 And bouler9.Top = 496 Or bouler10.Left = 420 And bouler10.Top = 496 Or bouler11.Left = 420 And bouler11.Top = 496 Or bouler12.Left = 420 And bouler12.Top = 496 Or bouler13.Left = 420 And bouler13.Top = 496 Or bouler14.Left = 420 And bouler14.Top = 496)) Then
            Return
        ElseIf (bouler6.Left = 516 And bouler6.Top = 528 And (boulev1.Left = 516 And boulev1.Top = 496 Or boulev2.Left = 516 And boulev2.Top = 496 Or boulev3.Left = 516 And boulev3.Top = 496 Or boulev4.Left = 516 And boulev4.Top = 496 Or boulev5.Left = 516 And boulev5.Top = 496 Or boulev6.Left = 516 And boulev6.Top = 496 Or boulev7.Left = 516 And boulev7.Top = 496 Or boulev8.Left = 516 And boulev8.Top = 496 Or boulev9.Left = 516 And boulev9.Top = 496 Or boulev10.Left = 516 And boulev10.Top = 496 Or boulev11.Left = 516 And boulev11.Top = 496 Or boulev12.Left = 516 And boulev12.Top = 496 Or boulev13.Left = 516 And boulev13.Top = 496 Or boulev14.Left = 516 And boulev14.Top = 496 Or bouler1.Left = 516 And bouler1.Top = 496 Or bouler2.Left = 516 And bouler2.Top = 496 Or bouler3.Left = 516 And bouler3.Top = 496 Or bouler4.Left = 516 And bouler4.Top = 496 Or bouler5.Left = 516 And bouler5.Top = 496 Or bouler6.Left = 516 And bouler6.Top = 496 Or bouler7.Left = 516 And bouler7.Top = 496 Or bouler8.Left = 516 And bouler8.Top = 496 Or bouler9.Left = 516 And bouler9.Top = 496 Or bouler10.Left = 516 And bouler10.Top = 496 Or bouler11.Left = 516 And bouler11.Top = 496 Or bouler12.Left = 516 And bouler12.Top = 496 Or bouler13.Left = 516 And bouler13.Top = 496 Or bouler14.Left = 516 And bouler14.Top = 496)) Then
            Return
        ElseIf (bouler6.Left = 612 And bouler6.Top = 528 And (boulev1.Left = 612 And boulev1.Top = 496 Or boulev2.Left = 612 And boulev2.Top = 496 Or boulev3.Left = 612 And boulev3.Top = 496 Or boulev4.Left = 612 And boulev4.Top = 496 Or boulev5.Left = 612 And boulev5.Top = 496 Or boulev6.Left = 612 And boulev6.Top = 496 Or boulev7.Left = 612 And boulev7.Top = 496 Or boulev8.Left = 612 And boulev8.Top = 496 Or boulev9.Left = 612 And boulev9.Top = 496 Or boulev10.Left = 612 And boulev10.Top = 496 Or boulev11.Left = 612 And boulev11.Top = 496 Or boulev12.Left = 612 And boulev12.Top = 496 Or boulev13.Left = 612 And boulev13.Top = 496 Or boulev14.Left = 612 And boulev14.Top = 496 Or bouler1.Left = 612 And bouler1.Top = 496 Or bouler2.Left = 612 And bouler2.Top = 496 Or bouler3.Left = 612 And bouler3.Top = 496 Or bouler4.Left = 612 And bouler4.Top = 496 Or bouler5.Left = 612 And bouler5.Top = 496 Or bouler6.Left = 612 And bouler6.Top = 496 Or bouler7.Left = 612 And bouler7.Top = 496 Or bouler8.Left = 612 And bouler8.Top = 496 Or bouler9.Left = 612 And bouler9.Top = 496 Or bouler10.Left = 612 And bouler10.Top = 496 Or bouler11.Left = 612 And bouler11.Top = 496 Or bouler12.Left = 612 And bouler12.Top = 496 Or bouler13.Left = 612 And bouler13.Top = 496 Or bouler14.Left = 612 And bouler14.Top = 496)) Then
            Return
        Else

            ' A move happens only while tour is 1; after this handler sets tour to 2, further
            ' mouse-ups on bouler6 change nothing while tour keeps that value.
            If (tour = 1) Then
                ' Location.X and Location.Y equal Left and Top, so this repeats the column test
                ' without the blocking condition. bouler6 must be in row 528 at one of the seven
                ' columns; at any other position, for example already at Top 496, it is left
                ' alone.
                If (bouler6.Location.X = 132 And bouler6.Location.Y = 528 Or (bouler6.Location.X = 36 And bouler6.Location.Y = 528) Or (bouler6.Location.X = 228 And bouler6.Location.Y = 528) Or (bouler6.Location.X = 324 And bouler6.Location.Y = 528) Or (bouler6.Location.X = 420 And bouler6.Location.Y = 528) Or (bouler6.Location.X = 516 And bouler6.Location.Y = 528) Or (bouler6.Location.X = 612 And bouler6.Location.Y = 528)) Then
                    ' valtimer1 is reset to zero before the move, and sec is given the same zero
                    ' value.
                    valtimer1 = 0
                    sec = valtimer1
                    ' Counts down from the current Top to Top - 32 inclusive, 33 steps, so bouler6
                    ' ends exactly at 496 (528 down to 496), the row the blocking tests check.
                    For i = bouler6.Top To bouler6.Top - 32 Step -1

                        bouler6.Top = i
                        ' Calling BringToFront on each step keeps the moving control drawn above
                        ' any controls it overlaps during the animation.
                        bouler6.BringToFront()
                    Next

                    ' Only bouler8 to bouler14 are candidates to fill the freed spot. They are
                    ' found by Name in Panel1.Controls, so a candidate is seen only if it is a
                    ' direct child of Panel1.
                    For i = 8 To 14 Step 1
                        bouler = ("bouler" & i)
                        For Each boule In Panel1.Controls
                            If boule.Name = bouler Then
                                ' bouler6.Left was not changed by the upward move, so the target
                                ' is 30 pixels left of its column in row 528. With bouler6 at 228,
                                ' a candidate at (198, 528) matches; one at any other position is
                                ' skipped.
                                If boule.Left = bouler6.Left - 30 And boule.Top = 528 Then
                                    ' Steps from Left to Left + 30 inclusive, ending on the column
                                    ' bouler6 just left, for example 198 to 228, so row 528 is
                                    ' occupied there again. If several candidates share the
                                    ' matching position, each of them is moved.
                                    For j = boule.Left To boule.Left + 30 Step 1
                                        boule.Left = j
                                        boule.BringToFront()
                                    Next
                                End If
                            End If
                        Next
                    Next


                    ' Set only after both animations complete, so the turn value changes once
                    ' every control has reached its final position.
                    tour = 2
                    ' The indicator swap mirrors the tour change: boulerouge is hidden and
                    ' bouleverte shown.
                    boulerouge.Visible = False
                    bouleverte.Visible = True

                    ' The ordi routines run synchronously inside this handler, with tour already 2
                    ' and the indicators already swapped.
                    If seul.Checked = True Then
                        ' difficile selects ordi, otherwise ordi2 runs; both paths then clear
                        ' simulemouse in the same way.
                        If difficile.Checked = True Then
                            ordi()
                            ' simulemouse is set to 0 only after ordi returns, so any value ordi
                            ' leaves in it is overwritten here.
                            simulemouse = 0
                        Else

                            ' ordi2 follows the same contract as ordi: it is called with tour at
                            ' 2, and simulemouse is cleared after it returns.
                            ordi2()
                            simulemouse = 0
                        End If
                    End If


                End If
            End If

        End If


    End Sub
End Class
