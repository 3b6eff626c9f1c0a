' Handles the mouse release on the piece bouler4 and, only while tour is 1, lifts it one row when
' it sits on the bottom row and the cell above is free. Positions are exact pixel coordinates:
' seven columns at Left 36 to 612, 96 apart, and two rows at Top 528 and 496, 32 apart. After the
' lift, any of bouler8 to bouler14 sitting 30 pixels left of that column on the bottom row slides
' right into the spot bouler4 left. Then tour becomes 2, boulerouge is hidden and bouleverte
' shown, and if seul is checked either ordi or ordi2 is called, depending on difficile.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each of the seven guards below leaves the handler without moving anything, and together they
    ''' block the lift whenever the target cell is taken. The event arguments are never read, so the
    ''' button used makes no difference.
    ''' </summary>
    Private Sub bouler4_mouseUpEvent(sender As Object, e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles bouler4.MouseUpEvent

        ' Guard for column 36. It blocks the lift when bouler4 is on the bottom row (Top 528) and
        ' any of the 28 pieces boulev1–14 or bouler1–14 is at Left 36, Top 496. In Visual Basic
        ' And binds tighter than Or, so each Left/Top pair is tested together. Neither operator
        ' short-circuits, so every comparison is evaluated.
        If (bouler4.Left = 36) And (bouler4.Top = 528) And ((boulev1.Left = 36) And (boulev1.Top = 496) Or (boulev2.Left = 36) And (boulev2.Top = 496) Or (boulev3.Left = 36) And (boulev3.Top = 496) Or (boulev4.Left = 36) And (boulev4.Top = 496) Or (boulev5.Left = 36) And (boulev5.Top = 496) Or (boulev6.Left = 36) And (boulev6.Top = 496) Or (boulev7.Left = 36) And (boulev7.Top = 496) Or (boulev8.Left = 36) And (boulev8.Top = 496) Or (boulev9.Left = 36) And (boulev9.Top = 496) Or (boulev10.Left = 36) And (boulev10.Top = 496) Or (boulev11.Left = 36) And (boulev11.Top = 496) Or (boulev12.Left = 36) And (boulev12.Top = 496) Or (boulev13.Left = 36) And (boulev13.Top = 496) Or (boulev14.Left = 36) And (boulev14.Top = 496) Or (bouler1.Left = 36) And (bouler1.Top = 496) Or (bouler2.Left = 36) And (bouler2.Top = 496) Or (bouler3.Left = 36) And (bouler3.Top = 496) Or (bouler4.Left = 36) And (bouler4.Top = 496) Or (bouler5.Left = 36) And (bouler5.Top = 496) Or (bouler6.Left = 36) And (bouler6.Top = 496) Or (bouler7.Left = 36) And (bouler7.Top = 496) Or (bouler8.Left = 36) And (bouler8.Top = 496) Or (bouler9.Left = 36) And (bouler9.Top = 496) Or (bouler10.Left = 36) And (bouler10.Top = 496) Or (bouler11.Left = 36) And (bouler11.Top = 496) Or (bouler12.Left = 36) And (bouler12.Top = 496) Or (bouler13.Left = 36) And (bouler13.Top = 496) Or (bouler14.Left = 36) And (bouler14.Top = 496)) Then
            Exit Sub
        End If

        ' This is the same test for column 132, which is 36 + 96, and each following guard adds
        ' another 96 pixels, up to 612. A new column needs its own guard here and a matching term
        ' in the position check under tour.
        If (bouler4.Left = 132) And (bouler4.Top = 528) And ((boulev1.Left = 132) And (boulev1.Top = 496) Or (boulev2.Left = 132) And (boulev2.Top = 496) Or (boulev3.Left = 132) And (boulev3.Top = 496) Or (boulev4.Left = 132) And (boulev4.Top = 496) Or (boulev5.Left = 132) And (boulev5.Top = 496) Or (boulev6.Left = 132) And (boulev6.Top = 496) Or (boulev7.Left = 132) And (boulev7.Top = 496) Or (boulev8.Left = 132) And (boulev8.Top = 496) Or (boulev9.Left = 132) And (boulev9.Top = 496) Or (boulev10.Left = 132) And (boulev10.Top = 496) Or (boulev11.Left = 132) And (boulev11.Top = 496) Or (boulev12.Left = 132) And (boulev12.Top = 496) Or (boulev13.Left = 132) And (boulev13.Top = 496) Or (boulev14.Left = 132) And (boulev14.Top = 496) Or (bouler1.Left = 132) And (bouler1.Top = 496) Or (bouler2.Left = 132) And (bouler2.Top = 496) Or (bouler3.Left = 132) And (bouler3.Top = 496) Or (bouler4.Left = 132) And (bouler4.Top = 496) Or (bouler5.Left = 132) And (bouler5.Top = 496) Or (bouler6.Left = 132) And (bouler6.Top = 496) Or (bouler7.Left = 132) And (bouler7.Top = 496) Or (bouler8.Left = 132) And (bouler8.Top = 496) Or (bouler9.Left = 132) And (bouler9.Top = 496) Or (bouler10.Left = 132) And (bouler10.Top = 496) Or (bouler11.Left = 132) And (bouler11.Top = 496) Or (bouler12.Left = 132) And (bouler12.Top = 496) Or (bouler13.Left = 132) And (bouler13.Top = 496) Or (bouler14.Left = 132) And (bouler14.Top = 496)) Then
            Exit Sub
        End If

        If (bouler4.Left = 228) And (bouler4.Top = 528) And ((boulev1.Left = 228) And (boulev1.Top = 496) Or (boulev2.Left = 228) And (boulev2.Top = 496) Or (boulev3.Left = 228) And (boulev3.Top = 496) Or (boulev4.Left = 228) And (boulev4.Top = 496) Or (boulev5.Left = 228) And (boulev5.Top = 496) Or (boulev6.Left = 228) And (boulev6.Top = 496) Or (boulev7.Left = 228) And (boulev7.Top = 496) Or (boulev8.Left = 228) And (boulev8.Top = 496) Or (boulev9.Left = 228) And (boulev9.Top = 496) Or (boulev10.Left = 228) And (boulev10.Top = 496) Or (boulev11.Left = 228) And (boulev11.Top = 496) Or (boulev12.Left = 228) And (boulev12.Top = 496) Or (boulev13.Left = 228) And (boulev13.Top = 496) Or (boulev14.Left = 228) And (boulev14.Top = 496) Or (bouler1.Left = 228) And (bouler1.Top = 496) Or (bouler2.Left = 228) And (bouler2.Top = 496) Or (bouler3.Left = 228) And (bouler3.Top = 496) Or (bouler4.Left = 228) And (bouler4.Top = 496) Or (bouler5.Left = 228) And (bouler5.Top = 496) Or (bouler6.Left = 228) And (bouler6.Top = 496) Or (bouler7.Left = 228) And (bouler7.Top = 496) Or (bouler8.Left = 228) And (bouler8.Top = 496) Or (bouler9.Left = 228) And (bouler9.Top = 496) Or (bouler10.Left = 228) And (bouler10.Top = 496) Or (bouler11.Left = 228) And (bouler11.Top = 496) Or (bouler12.Left = 228) And (bouler12.Top = 496) Or (bouler13.Left = 228) And (bouler13.Top = 496) Or (bouler14.Left = 228) And (bouler14.Top = 496)) Then
            Exit Sub
        End If

        If (bouler4.Left = 324) And (bouler4.Top = 528) And ((boulev1.Left = 324) And (boulev1.Top = 496) Or (boulev2.Left = 324) And (boulev2.Top = 496) Or (boulev3.Left = 324) And (boulev3.Top = 496) Or (boulev4.Left = 324) And (boulev4.Top = 496) Or (boulev5.Left = 324) And (boulev5.Top = 496) Or (boulev6.Left = 324) And (boulev6.Top = 496) Or (boulev7.Left = 324) And (boulev7.Top = 496) Or (boulev8.Left = 324) And (boulev8.Top = 496) Or (boulev9.Left = 324) And (boulev9.Top = 496) Or (boulev10.Left = 324) And (boulev10.Top = 496) Or (boulev11.Left = 324) And (boulev11.Top = 496) Or (boulev12.Left = 324) And (boulev12.Top = 496) Or (boulev13.Left = 324) And (boulev13.Top = 496) Or (boulev14.Left = 324) And (boulev14.Top = 496) Or (bouler1.Left = 324) And (bouler1.Top = 496) Or (bouler2.Left = 324) And (bouler2.Top = 496) Or (bouler3.Left = 324) And (bouler3.Top = 496) Or (bouler4.Left = 324) And (bouler4.Top = 496) Or (bouler5.Left = 324) And (bouler5.Top = 496) Or (bouler6.Left = 324) And (bouler6.Top = 496) Or (bouler7.Left = 324) And (bouler7.Top = 496) Or (bouler8.Left = 324) And (bouler8.Top = 496) Or (bouler9.Left = 324) And (bouler9.Top = 496) Or (bouler10.Left = 324) And (bouler10.Top = 496) Or (bouler11.Left = 324) And (bouler11.Top = 496) Or (bouler12.Left = 324) And (bouler12.Top = 496) Or (bouler13.Left = 324) And (bouler13.Top = 496) Or (bouler14.Left = 324) And (bouler14.Top = 496)) Then
            Exit Sub
        End If

        If (bouler4.Left = 420) And (bouler4.Top = 528) And ((boulev1.Left = 420) And (boulev1.Top = 496) Or (boulev2.Left = 420) And (boulev2.Top = 496) Or (boulev3.Left = 420) And (boulev3.Top = 496) Or (boulev4.Left = 420) And (boulev4.Top = 496) Or (boulev5.Left = 420) And (boulev5.Top = 496) Or (boulev6.Left = 420) And (boulev6.Top = 496) Or (boulev7.Left = 420) And (boulev7.Top = 496) Or (boulev8.Left = 420) And (boulev8.Top = 496) Or (boulev9.Left = 420) And (boulev9.Top = 496) Or (boulev10.Left = 420) And (boulev10.Top = 496) Or (boulev11.Left = 420) And (boulev11.Top = 496) Or (boulev12.Left = 420) And (boulev12.Top = 496) Or (boulev13.Left = 420) And (boulev13.Top = 496) Or (boulev14.Left = 420) And (boulev14.Top = 496) Or (bouler1.Left = 420) And (bouler1.Top = 496) Or (bouler2.Left = 420) And (bouler2.Top = 496) Or (bouler3.Left = 420) And (bouler3.Top = 496) Or (bouler4.Left = 420) And (bouler4.Top = 496) Or (bouler5.Left = 420) And (bouler5.Top = 496) Or (bouler6.Left = 420) And (bouler6.Top = 496) Or (bouler7.Left = 420) And (bouler7.Top = 496) Or (bouler8.Left = 420) And (bouler8.Top = 496) Or (bouler9.Left = 420) And (bouler9.Top = 496) Or (bouler10.Left = 420) And (bouler10.Top = 496) Or (bouler11.Left = 420) And (bouler11.Top = 496) Or (bouler12.Left = 420) And (bouler12.Top = 496) Or (bouler13.Left = 420) And (bouler13.Top = 496) Or (bouler14.Left = 420) And (bouler14.Top = 496)) Then
            Exit Sub
        End If

        If (bouler4.Left = 516) And (bouler4.Top = 528) And ((boulev1.Left = 516) And (boulev1.Top = 496) Or (boulev2.Left = 516) And (boulev2.Top = 496) Or (boulev3.Left = 516) And (boulev3.Top = 496) Or (boulev4.Left = 516) And (boulev4.Top = 496) Or (boulev5.Left = 516) And (boulev5.Top = 496) Or (boulev6.Left = 516) And (boulev6.Top = 496) Or (boulev7.Left = 516) And (boulev7.Top = 496) Or (boulev8.Left = 516) And (boulev8.Top = 496) Or (boulev9.Left = 516) And (boulev9.Top = 496) Or (boulev10.Left = 516) And (boulev10.Top = 496) Or (boulev11.Left = 516) And (boulev11.Top = 496) Or (boulev12.Left = 516) And (boulev12.Top = 496) Or (boulev13.Left = 516) And (boulev13.Top = 496) Or (boulev14.Left = 516) And (boulev14.Top = 496) Or (bouler1.Left = 516) And (bouler1.Top = 496) Or (bouler2.Left = 516) And (bouler2.Top = 496) Or (bouler3.Left = 516) And (bouler3.Top = 496) Or (bouler4.Left = 516) And (bouler4.Top = 496) Or (bouler5.Left = 516) And (bouler5.Top = 496) Or (bouler6.Left = 516) And (bouler6.Top = 496) Or (bouler7.Left = 516) And (bouler7.Top = 496) Or (bouler8.Left = 516) And (bouler8.Top = 496) Or (bouler9.Left = 516) And (bouler9.Top = 496) Or (bouler10.Left = 516) And (bouler10.Top = 496) Or (bouler11.Left = 516) And (bouler11.Top = 496) Or (bouler12.Left = 516) And (bouler12.Top = 496) Or (bouler13.Left = 516) And (bouler13.Top = 496) Or (bouler14.Left = 516) And (bouler14.Top = 496)) Then
            Exit Sub
        End If

        ' This is the last guard, for column 612. A piece whose Left is not exactly one of the
        ' seven values is never blocked here, and the position check below ignores it as well.
        If (bouler4.Left = 612) And (bouler4.Top = 528) And ((boulev1.Left = 612) And (boulev1.Top = 496) Or (boulev2.Left = 612) And (boulev2.Top = 496) Or (boulev3.Left = 612) And (boulev3.Top = 496) Or (boulev4.Left = 612) And (boulev4.Top = 496) Or (boulev5.Left = 612) And (boulev5.Top = 496) Or (boulev6.Left = 612) And (boulev6.Top = 496) Or (boulev7.Left = 612) And (boulev7.Top = 496) Or (boulev8.Left = 612) And (boulev8.Top = 496) Or (boulev9.Left = 612) And (boulev9.Top = 496) Or (boulev10.Left = 612) And (boulev10.Top = 496) Or (boulev11.Left = 612) And (boulev11.Top = 496) Or (boulev12.Left = 612) And (boulev12.Top = 496) Or (boulev13.Left = 612) And (boulev13.Top = 496) Or (boulev14.Left = 612) And (boulev14.Top = 496) Or (bouler1.Left = 612) And (bouler1.Top = 496) Or (bouler2.Left = 612) And (bouler2.Top = 496) Or (bouler3.Left = 612) And (bouler3.Top = 496) Or (bouler4.Left = 612) And (bouler4.Top = 496) Or (bouler5.Left = 612) And (bouler5.Top = 496) Or (bouler6.Left = 612) And (bouler6.Top = 496) Or (bouler7.Left = 612) And (bouler7.Top = 496) Or (bouler8.Left = 612) And (bouler8.Top = 496) Or (bouler9.Left = 612) And (bouler9.Top = 496) Or (bouler10.Left = 612) And (bouler10.Top = 496) Or (bouler11.Left = 612) And (bouler11.Top = 496) Or (bouler12.Left = 612) And (bouler12.Top = 496) Or (bouler13.Left = 612) And (bouler13.Top = 496) Or (bouler14.Left = 612) And (bouler14.Top = 496)) Then
            Exit Sub
        End If

        ' Moves happen only on turn 1. With any other value of tour, the release does nothing once
        ' it has passed the guards.
        If tour = 1 Then

            ' This re-checks that bouler4 is on the bottom row in one of the seven columns, since
            ' Location.X and Location.Y hold the same values as Left and Top above. For example,
            ' at (324, 528) with nothing at (324, 496), the guards pass and this test is true.
            If (Me.bouler4.Location.X = 132 And Me.bouler4.Location.Y = 528) Or Me.bouler4.Location.X = 36 And Me.bouler4.Location.Y = 528 Or Me.bouler4.Location.X = 228 And Me.bouler4.Location.Y = 528 Or Me.bouler4.Location.X = 324 And Me.bouler4.Location.Y = 528 Or Me.bouler4.Location.X = 420 And Me.bouler4.Location.Y = 528 Or Me.bouler4.Location.X = 516 And Me.bouler4.Location.Y = 528 Or Me.bouler4.Location.X = 612 And Me.bouler4.Location.Y = 528 Then
                ' valtimer1 and sec are both reset to zero before the move.
                valtimer1 = 0
                sec = valtimer1
                ' The loop bounds are evaluated once at loop start. From Top 528 the piece steps
                ' down one pixel at a time to 496, ending exactly on the upper row the guards
                ' checked. BringToFront keeps it on top of the other controls at each step.
                For i = bouler4.Top To bouler4.Top - 32 Step -1
                    bouler4.Top = i
                    bouler4.BringToFront()
                Next
                ' Scans bouler8 to bouler14 by building each name and comparing it with the Name
                ' of every control in Panel1. Pieces outside Panel1 are therefore never found.
                For i = 8 To 14
                    bouler = ("bouler" + CStr(i))
                    For Each boule In Panel1.Controls

                        If boule.Name = bouler Then


                            ' bouler4.Left is unchanged by the lift, so this matches a piece 30
                            ' pixels left of the column on the bottom row. For example, with
                            ' bouler4 in column 132, a piece at Left 102, Top 528 qualifies.
                            If boule.Left = bouler4.Left - 30 And boule.Top = 528 Then

                                ' The bounds are fixed at loop start, so the piece ends at its old
                                ' Left + 30. In the example that is 132, the bottom-row spot
                                ' bouler4 has just vacated.
                                For j = boule.Left To boule.Left + 30
                                    boule.Left = j
                                    boule.BringToFront()
                                Next

                            End If

                        End If

                    Next
                Next
                ' Switches the turn to 2, so further releases on bouler4 do nothing until tour is
                ' 1 again.
                tour = 2
                ' The visibility of boulerouge and bouleverte is swapped together with the turn
                ' change.
                Me.boulerouge.Visible = False
                Me.bouleverte.Visible = True

                ' When seul is checked, one of two routines is called straight from this handler:
                ' ordi if difficile is checked, otherwise ordi2.
                If Me.seul.Checked = True Then
                    If Me.difficile.Checked Then
                        ordi()
                        ' simulemouse is cleared after either call returns.
                        simulemouse = 0
                    Else
                        ordi2()
                        simulemouse = 0
                    End If

                End If
            End If
        End If
    End Sub
End Class
