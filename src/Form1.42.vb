' Handles a mouse release on the bouler3 picture control by lifting that ball one row and handing
' over play. The board is read only from control coordinates: seven columns at Left 36 to 612 in
' steps of 96, a bottom row at Top 528 and a row above at Top 496. If bouler3 is on a bottom cell
' whose upper cell is held by any of the boulev and bouler controls, nothing changes. Otherwise,
' when tour is 1 and bouler3 is on one of those bottom cells, the timer values are zeroed and the
' ball rises 32 pixels. A bouler8 to bouler14 ball just left of it on the bottom row then slides
' right, tour becomes 2 and the indicators swap. In seul mode the handler then calls ordi or ordi2
' before returning.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on each mouse-up over bouler3. The sender and event arguments are never read, so the
    ''' result depends only on control positions, tour, and the seul and difficile check boxes.
    ''' </summary>
    Private Sub bouler3_mouseUpEvent(sender As Object, e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles bouler3.MouseUpEvent
        ' The first seven branches are empty and only block the move. Each tests one column c and
        ' is true when bouler3 is at (c, 528) and any of the 28 listed controls is at (c, 496). VB
        ' gives And higher precedence than Or, so each Left/Top pair is tested as a unit. And and
        ' Or do not short-circuit, so every comparison is evaluated. Example: with bouler3 at
        ' (228, 528) and boulev5 at (228, 496), the third branch is taken and the handler ends.
        If ((bouler3.Left = 36 And bouler3.Top = 528) And (boulev1.Left = 36 And boulev1.Top = 496 Or boulev2.Left = 36 And boulev2.Top = 496 Or boulev3.Left = 36 And boulev3.Top = 496 Or boulev4.Left = 36 And boulev4.Top = 496 Or boulev5.Left = 36 And boulev5.Top = 496 Or boulev6.Left = 36 And boulev6.Top = 496 Or boulev7.Left = 36 And boulev7.Top = 496 Or boulev8.Left = 36 And boulev8.Top = 496 Or boulev9.Left = 36 And boulev9.Top = 496 Or boulev10.Left = 36 And boulev10.Top = 496 Or boulev11.Left = 36 And boulev11.Top = 496 Or boulev12.Left = 36 And boulev12.Top = 496 Or boulev13.Left = 36 And boulev13.Top = 496 Or boulev14.Left = 36 And boulev14.Top = 496 Or bouler1.Left = 36 And bouler1.Top = 496 Or bouler2.Left = 36 And bouler2.Top = 496 Or bouler3.Left = 36 And bouler3.Top = 496 Or bouler4.Left = 36 And bouler4.Top = 496 Or bouler5.Left = 36 And bouler5.Top = 496 Or bouler6.Left = 36 And bouler6.Top = 496 Or bouler7.Left = 36 And bouler7.Top = 496 Or bouler8.Left = 36 And bouler8.Top = 496 Or bouler9.Left = 36 And bouler9.Top = 496 Or bouler10.Left = 36 And bouler10.Top = 496 Or bouler11.Left = 36 And bouler11.Top = 496 Or bouler12.Left = 36 And bouler12.Top = 496 Or bouler13.Left = 36 And bouler13.Top = 496 Or bouler14.Left = 36 And bouler14.Top = 496)) Then
        ElseIf ((bouler3.Left = 132 And bouler3.Top = 528) And (boulev1.Left = 132 And boulev1.Top = 496 Or boulev2.Left = 132 And boulev2.Top = 496 Or boulev3.Left = 132 And boulev3.Top = 496 Or boulev4.Left = 132 And boulev4.Top = 496 Or boulev5.Left = 132 And boulev5.Top = 496 Or boulev6.Left = 132 And boulev6.Top = 496 Or boulev7.Left = 132 And boulev7.Top = 496 Or boulev8.Left = 132 And boulev8.Top = 496 Or boulev9.Left = 132 And boulev9.Top = 496 Or boulev10.Left = 132 And boulev10.Top = 496 Or boulev11.Left = 132 And boulev11.Top = 496 Or boulev12.Left = 132 And boulev12.Top = 496 Or boulev13.Left = 132 And boulev13.Top = 496 Or boulev14.Left = 132 And boulev14.Top = 496 Or bouler1.Left = 132 And bouler1.Top = 496 Or bouler2.Left = 132 And bouler2.Top = 496 Or bouler3.Left = 132 And bouler3.Top = 496 Or bouler4.Left = 132 And bouler4.Top = 496 Or bouler5.Left = 132 And bouler5.Top = 496 Or bouler6.Left = 132 And bouler6.Top = 496 Or bouler7.Left = 132 And bouler7.Top = 496 Or bouler8.Left = 132 And bouler8.Top = 496 Or bouler9.Left = 132 And bouler9.Top = 496 Or bouler10.Left = 132 And bouler10.Top = 496 Or bouler11.Left = 132 And bouler11.Top = 496 Or bouler12.Left = 132 And bouler12.Top = 496 Or bouler13.Left = 132 And bouler13.Top = 496 Or bouler14.Left = 132 And bouler14.Top = 496)) Then
        ElseIf ((bouler3.Left = 228 And bouler3.Top = 528) And (boulev1.Left = 228 And boulev1.Top = 496 Or boulev2.Left = 228 And boulev2.Top = 496 Or boulev3.Left = 228 And boulev3.Top = 496 Or boulev4.Left = 228 And boulev4.Top = 496 Or boulev5.Left = 228 And boulev5.Top = 496 Or boulev6.Left = 228 And boulev6.Top = 496 Or boulev7.Left = 228 And boulev7.Top = 496 Or boulev8.Left = 228 And boulev8.Top = 496 Or boulev9.Left = 228 And boulev9.Top = 496 Or boulev10.Left = 228 And boulev10.Top = 496 Or boulev11.Left = 228 And boulev11.Top = 496 Or boulev12.Left = 228 And boulev12.Top = 496 Or boulev13.Left = 228 And boulev13.Top = 496 Or boulev14.Left = 228 And boulev14.Top = 496 Or bouler1.Left = 228 And bouler1.Top = 496 Or bouler2.Left = 228 And bouler2.Top = 496 Or bouler3.Left = 228 And bouler3.Top = 496 Or bouler4.Left = 228 And bouler4.Top = 496 Or bouler5.Left = 228 And bouler5.Top = 496 Or bouler6.Left = 228 And bouler6.Top = 496 Or bouler7.Left = 228 And bouler7.Top = 496 Or bouler8.Left = 228 And bouler8.Top = 496 Or bouler9.Left = 228 And bouler9.Top = 496 Or bouler10.Left = 228 And bouler10.Top = 496 Or bouler11.Left = 228 And bouler11.Top = 496 Or bouler12.Left = 228 And bouler12.Top = 496 Or bouler13.Left = 228 And bouler13.Top = 496 Or bouler14.Left = 228 And bouler14.Top = 496)) Then
        ElseIf ((bouler3.Left = 324 And bouler3.Top = 528) And (boulev1.Left = 324 And boulev1.Top = 496 Or boulev2.Left = 324 And boulev2.Top = 496 Or boulev3.Left = 324 And boulev3.Top = 496 Or boulev4.Left = 324 And boulev4.Top = 496 Or boulev5.Left = 324 And boulev5.Top = 496 Or boulev6.Left = 324 And boulev6.Top = 496 Or boulev7.Left = 324 And boulev7.Top = 496 Or boulev8.Left = 324 And boulev8.Top = 496 Or boulev9.Left = 324 And boulev9.Top = 496 Or boulev10.Left = 324 And boulev10.Top = 496 Or boulev11.Left = 324 And boulev11.Top = 496 Or boulev12.Left = 324 And boulev12.Top = 496 Or boulev13.Left = 324 And boulev13.Top = 496 Or boulev14.Left = 324 And boulev14.Top = 496 Or bouler1.Left = 324 And bouler1.Top = 496 Or bouler2.Left = 324 And bouler2.Top = 496 Or bouler3.Left = 324 And bouler3.Top = 496 Or bouler4.Left = 324 And bouler4.Top = 496 Or bouler5.Left = 324 And bouler5.Top = 496 Or bouler6.Left = 324 And bouler6.Top = 496 Or bouler7.Left = 324 And bouler7.Top = 496 Or bouler8.Left = 324 And bouler8.Top = 496 Or bouler9.Left = 324 And bouler9.Top = 496 Or bouler10.Left = 324 And bouler10.Top = 496 Or bouler11.Left = 324 And bouler11.Top = 496 Or bouler12.Left = 324 And bouler12.Top = 496 Or bouler13.Left = 324 And bouler13.Top = 496 Or bouler14.Left = 324 And bouler14.Top = 496)) Then

        ElseIf ((bouler3.Left = 420 And bouler3.Top = 528) And (boulev1.Left = 420 And boulev1.Top = 496 Or boulev2.Left = 420 And boulev2.Top = 496 Or boulev3.Left = 420 And boulev3.Top = 496 Or boulev4.Left = 420 And boulev4.Top = 496 Or boulev5.Left = 420 And boulev5.Top = 496 Or boulev6.Left = 420 And boulev6.Top = 496 Or boulev7.Left = 420 And boulev7.Top = 496 Or boulev8.Left = 420 And boulev8.Top = 496 Or boulev9.Left = 420 And boulev9.Top = 496 Or boulev10.Left = 420 And boulev10.Top = 496 Or boulev11.Left = 420 And boulev11.Top = 496 Or boulev12.Left = 420 And boulev12.Top = 496 Or boulev13.Left = 420 And boulev13.Top = 496 Or boulev14.Left = 420 And boulev14.Top = 496 Or bouler1.Left = 420 And bouler1.Top = 496 Or bouler2.Left = 420 And bouler2.Top = 496 Or bouler3.Left = 420 And bouler3.Top = 496 Or bouler4.Left = 420 And bouler4.Top = 496 Or bouler5.Left = 420 And bouler5.Top = 496 Or bouler6.Left = 420 And bouler6.Top = 496 Or bouler7.Left = 420 And bouler7.Top = 496 Or bouler8.Left = 420 And bouler8.Top = 496 Or bouler9.Left = 420 And bouler9.Top = 496 Or bouler10.Left = 420 And bouler10.Top = 496 Or bouler11.Left = 420 And bouler11.Top = 496 Or bouler12.Left = 420 And bouler12.Top = 496 Or bouler13.Left = 420 And bouler13.Top = 496 Or bouler14.Left = 420 And bouler14.Top = 496)) Then

        ElseIf ((bouler3.Left = 516 And bouler3.Top = 528) And (boulev1.Left = 516 And boulev1.Top = 496 Or boulev2.Left = 516 And boulev2.Top = 496 Or boulev3.Left = 516 And boulev3.Top = 496 Or boulev4.Left = 516 And boulev4.Top = 496 Or boulev5.Left = 516 And boulev5.Top = 496 Or boulev6.Left = 516 And boulev6.Top = 496 Or boulev7.Left = 516 And boulev7.Top = 496 Or boulev8.Left = 516 And boulev8.Top = 496 Or boulev9.Left = 516 And boulev9.Top = 496 Or boulev10.Left = 516 And boulev10.Top = 496 Or boulev11.Left = 516 And boulev11.Top = 496 Or boulev12.Left = 516 And boulev12.Top = 496 Or boulev13.Left = 516 And boulev13.Top = 496 Or boulev14.Left = 516 And boulev14.Top = 496 Or bouler1.Left = 516 And bouler1.Top = 496 Or bouler2.Left = 516 And bouler2.Top = 496 Or bouler3.Left = 516 And bouler3.Top = 496 Or bouler4.Left = 516 And bouler4.Top = 496 Or bouler5.Left = 516 And bouler5.Top = 496 Or bouler6.Left = 516 And bouler6.Top = 496 Or bouler7.Left = 516 And bouler7.Top = 496 Or bouler8.Left = 516 And bouler8.Top = 496 Or bouler9.Left = 516 And bouler9.Top = 496 Or bouler10.Left = 516 And bouler10.Top = 496 Or bouler11.Left = 516 And bouler11.Top = 496 Or bouler12.Left = 516 And bouler12.Top = 496 Or bouler13.Left = 516 And bouler13.Top = 496 Or bouler14.Left = 516 And bouler14.Top = 496)) Then

        ElseIf ((bouler3.Left = 612 And bouler3.Top = 528) And (boulev1.Left = 612 And boulev1.Top = 496 Or boulev2.Left = 612 And boulev2.Top = 496 Or boulev3.Left = 612 And boulev3.Top = 496 Or boulev4.Left = 612 And boulev4.Top = 496 Or boulev5.Left = 612 And boulev5.Top = 496 Or boulev6.Left = 612 And boulev6.Top = 496 Or boulev7.Left = 612 And boulev7.Top = 496 Or boulev8.Left = 612 And boulev8.Top = 496 Or boulev9.Left = 612 And boulev9.Top = 496 Or boulev10.Left = 612 And boulev10.Top = 496 Or boulev11.Left = 612 And boulev11.Top = 496 Or boulev12.Left = 612 And boulev12.Top = 496 Or boulev13.Left = 612 And boulev13.Top = 496 Or boulev14.Left = 612 And boulev14.Top = 496 Or bouler1.Left = 612 And bouler1.Top = 496 Or bouler2.Left = 612 And bouler2.Top = 496 Or bouler3.Left = 612 And bouler3.Top = 496 Or bouler4.Left = 612 And bouler4.Top = 496 Or bouler5.Left = 612 And bouler5.Top = 496 Or bouler6.Left = 612 And bouler6.Top = 496 Or bouler7.Left = 612 And bouler7.Top = 496 Or bouler8.Left = 612 And bouler8.Top = 496 Or bouler9.Left = 612 And bouler9.Top = 496 Or bouler10.Left = 612 And bouler10.Top = 496 Or bouler11.Left = 612 And bouler11.Top = 496 Or bouler12.Left = 612 And bouler12.Top = 496 Or bouler13.Left = 612 And bouler13.Top = 496 Or bouler14.Left = 612 And bouler14.Top = 496)) Then

        Else

            ' The Else branch is also reached when ball 3 is not on the bottom row at all. The
            ' timer is reset below only when the ball moves.

            If tour = 1 Then

                With bouler3
                    ' Repeats the seven bottom cells used by the guards above. A bouler3 anywhere
                    ' else, including one already at Top 496, falls through and nothing happens.
                    ' Location.X and Location.Y are the same values as Left and Top.
                    If (.Location.X = 132 And .Location.Y = 528) Or (.Location.X = 36 And .Location.Y = 528) Or (.Location.X = 228 And .Location.Y = 528) Or (.Location.X = 324 And .Location.Y = 528) Or (.Location.X = 420 And .Location.Y = 528) Or (.Location.X = 516 And .Location.Y = 528) Or (.Location.X = 612 And .Location.Y = 528) Then
                        ' Zeroed only when a move really happens. sec is copied from valtimer1
                        ' after the reset, so both end at 0.
                        valtimer1 = 0
                        sec = valtimer1

                        ' Raises the ball one pixel per step. The end value Top - 32 is fixed when
                        ' the loop starts, so writing Top inside the loop does not move the
                        ' target. Starting from 528, the ball stops at 496, the upper cell of the
                        ' same column.
                        For i = bouler3.Top To bouler3.Top - 32 Step -1

                            bouler3.Top = i
                            ' Called at every step so the moving ball stays drawn above any
                            ' control it overlaps.
                            bouler3.BringToFront()

                        Next
                        ' Only bouler8 to bouler14 are looked for. Each name is compared with the
                        ' Name of every control in Panel1, so the panel is scanned seven times in
                        ' all.
                        For i = 8 To 14
                            bouler = "bouler" & i
                            For Each boule In Panel1.Controls
                                If boule.Name = bouler Then
                                    ' Matches a ball on the bottom row exactly 30 pixels left of
                                    ' bouler3. The lift changed only Top, so bouler3.Left still
                                    ' gives its column. Example: with bouler3 at Left 324, a match
                                    ' needs Left 294 and Top 528.
                                    If ((boule.Left = bouler3.Left - 30) And (boule.Top = 528)) Then
                                        ' Slides the match right one pixel per step. The end value
                                        ' is fixed when the loop starts, so a ball starting at 294
                                        ' stops at 324, under the cell bouler3 now occupies.
                                        For j = boule.Left To boule.Left + 30
                                            boule.Left = j
                                            boule.BringToFront()
                                        Next
                                    End If
                                End If
                            Next
                        Next

                        ' Set only after both animations finish. The handler acts only while tour
                        ' is 1, so further mouse-ups on bouler3 change nothing while tour stays 2.
                        tour = 2
                        ' Swaps the visible indicator from boulerouge to bouleverte to match the
                        ' new tour value.
                        boulerouge.Visible = False
                        bouleverte.Visible = True
                        ' In seul mode the response runs synchronously inside this handler. It
                        ' runs after tour is already 2 and the ball positions are final.
                        If seul.Checked = True Then
                            If difficile.Checked = True Then

                                ' Chosen when difficile is checked; otherwise ordi2 below is
                                ' called.
                                ordi()

                                ' Reset to 0 after ordi returns, replacing whatever value ordi
                                ' left in it.
                                simulemouse = 0
                            Else

                                ordi2()

                                ' Same reset as in the difficile branch, so simulemouse is 0 after
                                ' either call returns.
                                simulemouse = 0
                            End If
                        End If
                    End If
                End With
            End If
        End If
    End Sub
End Class
