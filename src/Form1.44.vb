' Handles the mouse being released on the bouler5 picture control and decides whether it is lifted
' one row and what follows. Board positions are compared as exact pixel coordinates: seven columns
' at Left 36, 132, …, 612 (96 apart), a lower row at Top 528 and the row above at Top 496. If
' bouler5 sits in a column on row 528 and any of the 28 boulev/bouler controls already holds that
' column's 496 slot, nothing changes. Otherwise, while tour is 1, bouler5 rises 32 pixels and a
' bouler8–14 piece 30 pixels to its left slides under it. Then tour becomes 2, the
' boulerouge/bouleverte indicators swap and, when seul is checked, ordi or ordi2 runs.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The event arguments are never read; the outcome depends only on the current control
    ''' coordinates and the tour field.
    ''' </summary>
    Private Sub bouler5_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles bouler5.MouseUpEvent
        ' In VB And binds tighter than Or, so each "Left = X And Top = 496" pair is one test, and
        ' the chain is true if any listed control has exactly those coordinates. Neither operator
        ' short-circuits, so every term is evaluated. This branch and the six ElseIf branches for
        ' 132 to 612 all have empty bodies, so an occupied slot above bouler5 skips the Else and
        ' leaves everything unchanged. bouler5's own term cannot match here because its Top is 528
        ' in this branch.
        If ((bouler5.Left = 36 And bouler5.Top = 528) And (boulev1.Left = 36 And boulev1.Top = 496 Or boulev2.Left = 36 And boulev2.Top = 496 Or boulev3.Left = 36 And boulev3.Top = 496 Or boulev4.Left = 36 And boulev4.Top = 496 Or boulev5.Left = 36 And boulev5.Top = 496 Or boulev6.Left = 36 And boulev6.Top = 496 Or boulev7.Left = 36 And boulev7.Top = 496 Or boulev8.Left = 36 And boulev8.Top = 496 Or boulev9.Left = 36 And boulev9.Top = 496 Or boulev10.Left = 36 And boulev10.Top = 496 Or boulev11.Left = 36 And boulev11.Top = 496 Or boulev12.Left = 36 And boulev12.Top = 496 Or boulev13.Left = 36 And boulev13.Top = 496 Or boulev14.Left = 36 And boulev14.Top = 496 Or bouler1.Left = 36 And bouler1.Top = 496 Or bouler2.Left = 36 And bouler2.Top = 496 Or bouler3.Left = 36 And bouler3.Top = 496 Or bouler4.Left = 36 And bouler4.Top = 496 Or bouler5.Left = 36 And bouler5.Top = 496 Or bouler6.Left = 36 And bouler6.Top = 496 Or bouler7.Left = 36 And bouler7.Top = 496 Or bouler8.Left = 36 And bouler8.Top = 496 Or bouler9.Left = 36 And bouler9.Top = 496 Or bouler10.Left = 36 And bouler10.Top = 496 Or bouler11.Left = 36 And bouler11.Top = 496 Or bouler12.Left = 36 And bouler12.Top = 496 Or bouler13.Left = 36 And bouler13.Top = 496 Or bouler14.Left = 36 And bouler14.Top = 496)) Then

        ElseIf ((bouler5.Left = 132 And bouler5.Top = 528) And (boulev1.Left = 132 And boulev1.Top = 496 Or boulev2.Left = 132 And boulev2.Top = 496 Or boulev3.Left = 132 And boulev3.Top = 496 Or boulev4.Left = 132 And boulev4.Top = 496 Or boulev5.Left = 132 And boulev5.Top = 496 Or boulev6.Left = 132 And boulev6.Top = 496 Or boulev7.Left = 132 And boulev7.Top = 496 Or boulev8.Left = 132 And boulev8.Top = 496 Or boulev9.Left = 132 And boulev9.Top = 496 Or boulev10.Left = 132 And boulev10.Top = 496 Or boulev11.Left = 132 And boulev11.Top = 496 Or boulev12.Left = 132 And boulev12.Top = 496 Or boulev13.Left = 132 And boulev13.Top = 496 Or boulev14.Left = 132 And boulev14.Top = 496 Or bouler1.Left = 132 And bouler1.Top = 496 Or bouler2.Left = 132 And bouler2.Top = 496 Or bouler3.Left = 132 And bouler3.Top = 496 Or bouler4.Left = 132 And bouler4.Top = 496 Or bouler5.Left = 132 And bouler5.Top = 496 Or bouler6.Left = 132 And bouler6.Top = 496 Or bouler7.Left = 132 And bouler7.Top = 496 Or bouler8.Left = 132 And bouler8.Top = 496 Or bouler9.Left = 132 And bouler9.Top = 496 Or bouler10.Left = 132 And bouler10.Top = 496 Or bouler11.Left = 132 And bouler11.Top = 496 Or bouler12.Left = 132 And bouler12.Top = 496 Or bouler13.Left = 132 And bouler13.Top = 496 Or bouler14.Left = 132 And bouler14.Top = 496)) Then

        ElseIf ((bouler5.Left = 228 And bouler5.Top = 528) And (boulev1.Left = 228 And boulev1.Top = 496 Or boulev2.Left = 228 And boulev2.Top = 496 Or boulev3.Left = 228 And boulev3.Top = 496 Or boulev4.Left = 228 And boulev4.Top = 496 Or boulev5.Left = 228 And boulev5.Top = 496 Or boulev6.Left = 228 And boulev6.Top = 496 Or boulev7.Left = 228 And boulev7.Top = 496 Or boulev8.Left = 228 And boulev8.Top = 496 Or boulev9.Left = 228 And boulev9.Top = 496 Or boulev10.Left = 228 And boulev10.Top = 496 Or boulev11.Left = 228 And boulev11.Top = 496 Or boulev12.Left = 228 And boulev12.Top = 496 Or boulev13.Left = 228 And boulev13.Top = 496 Or boulev14.Left = 228 And boulev14.Top = 496 Or bouler1.Left = 228 And bouler1.Top = 496 Or bouler2.Left = 228 And bouler2.Top = 496 Or bouler3.Left = 228 And bouler3.Top = 496 Or bouler4.Left = 228 And bouler4.Top = 496 Or bouler5.Left = 228 And bouler5.Top = 496 Or bouler6.Left = 228 And bouler6.Top = 496 Or bouler7.Left = 228 And bouler7.Top = 496 Or bouler8.Left = 228 And bouler8.Top = 496 Or bouler9.Left = 228 And bouler9.Top = 496 Or bouler10.Left = 228 And bouler10.Top = 496 Or bouler11.Left = 228 And bouler11.Top = 496 Or bouler12.Left = 228 And bouler12.Top = 496 Or bouler13.Left = 228 And bouler13.Top = 496 Or bouler14.Left = 228 And bouler14.Top = 496)) Then

        ElseIf ((bouler5.Left = 324 And bouler5.Top = 528) And (boulev1.Left = 324 And boulev1.Top = 496 Or boulev2.Left = 324 And boulev2.Top = 496 Or boulev3.Left = 324 And boulev3.Top = 496 Or boulev4.Left = 324 And boulev4.Top = 496 Or boulev5.Left = 324 And boulev5.Top = 496 Or boulev6.Left = 324 And boulev6.Top = 496 Or boulev7.Left = 324 And boulev7.Top = 496 Or boulev8.Left = 324 And boulev8.Top = 496 Or boulev9.Left = 324 And boulev9.Top = 496 Or boulev10.Left = 324 And boulev10.Top = 496 Or boulev11.Left = 324 And boulev11.Top = 496 Or boulev12.Left = 324 And boulev12.Top = 496 Or boulev13.Left = 324 And boulev13.Top = 496 Or boulev14.Left = 324 And boulev14.Top = 496 Or bouler1.Left = 324 And bouler1.Top = 496 Or bouler2.Left = 324 And bouler2.Top = 496 Or bouler3.Left = 324 And bouler3.Top = 496 Or bouler4.Left = 324 And bouler4.Top = 496 Or bouler5.Left = 324 And bouler5.Top = 496 Or bouler6.Left = 324 And bouler6.Top = 496 Or bouler7.Left = 324 And bouler7.Top = 496 Or bouler8.Left = 324 And bouler8.Top = 496 Or bouler9.Left = 324 And bouler9.Top = 496 Or bouler10.Left = 324 And bouler10.Top = 496 Or bouler11.Left = 324 And bouler11.Top = 496 Or bouler12.Left = 324 And bouler12.Top = 496 Or bouler13.Left = 324 And bouler13.Top = 496 Or bouler14.Left = 324 And bouler14.Top = 496)) Then

        ElseIf ((bouler5.Left = 420 And bouler5.Top = 528) And (boulev1.Left = 420 And boulev1.Top = 496 Or boulev2.Left = 420 And boulev2.Top = 496 Or boulev3.Left = 420 And boulev3.Top = 496 Or boulev4.Left = 420 And boulev4.Top = 496 Or boulev5.Left = 420 And boulev5.Top = 496 Or boulev6.Left = 420 And boulev6.Top = 496 Or boulev7.Left = 420 And boulev7.Top = 496 Or boulev8.Left = 420 And boulev8.Top = 496 Or boulev9.Left = 420 And boulev9.Top = 496 Or boulev10.Left = 420 And boulev10.Top = 496 Or boulev11.Left = 420 And boulev11.Top = 496 Or boulev12.Left = 420 And boulev12.Top = 496 Or boulev13.Left = 420 And boulev13.Top = 496 Or boulev14.Left = 420 And boulev14.Top = 496 Or bouler1.Left = 420 And bouler1.Top = 496 Or bouler2.Left = 420 And bouler2.Top = 496 Or bouler3.Left = 420 And bouler3.Top = 496 Or bouler4.Left = 420 And bouler4.Top = 496 Or bouler5.Left = 420 And bouler5.Top = 496 Or bouler6.Left = 420 And bouler6.Top = 496 Or bouler7.Left = 420 And bouler7.Top = 496 Or bouler8.Left = 420 And bouler8.Top = 496 Or bouler9.Left = 420 And bouler9.Top = 496 Or bouler10.Left = 420 And bouler10.Top = 496 Or bouler11.Left = 420 And bouler11.Top = 496 Or bouler12.Left = 420 And bouler12.Top = 496 Or bouler13.Left = 420 And bouler13.Top = 496 Or bouler14.Left = 420 And bouler14.Top = 496)) Then

        ElseIf ((bouler5.Left = 516 And bouler5.Top = 528) And (boulev1.Left = 516 And boulev1.Top = 496 Or boulev2.Left = 516 And boulev2.Top = 496 Or boulev3.Left = 516 And boulev3.Top = 496 Or boulev4.Left = 516 And boulev4.Top = 496 Or boulev5.Left = 516 And boulev5.Top = 496 Or boulev6.Left = 516 And boulev6.Top = 496 Or boulev7.Left = 516 And boulev7.Top = 496 Or boulev8.Left = 516 And boulev8.Top = 496 Or boulev9.Left = 516 And boulev9.Top = 496 Or boulev10.Left = 516 And boulev10.Top = 496 Or boulev11.Left = 516 And boulev11.Top = 496 Or boulev12.Left = 516 And boulev12.Top = 496 Or boulev13.Left = 516 And boulev13.Top = 496 Or boulev14.Left = 516 And boulev14.Top = 496 Or bouler1.Left = 516 And bouler1.Top = 496 Or bouler2.Left = 516 And bouler2.Top = 496 Or bouler3.Left = 516 And bouler3.Top = 496 Or bouler4.Left = 516 And bouler4.Top = 496 Or bouler5.Left = 516 And bouler5.Top = 496 Or bouler6.Left = 516 And bouler6.Top = 496 Or bouler7.Left = 516 And bouler7.Top = 496 Or bouler8.Left = 516 And bouler8.Top = 496 Or bouler9.Left = 516 And bouler9.Top = 496 Or bouler10.Left = 516 And bouler10.Top = 496 Or bouler11.Left = 516 And bouler11.Top = 496 Or bouler12.Left = 516 And bouler12.Top = 496 Or bouler13.Left = 516 And bouler13.Top = 496 Or bouler14.Left = 516 And bouler14.Top = 496)) Then

        ElseIf ((bouler5.Left = 612 And bouler5.Top = 528) And (boulev1.Left = 612 And boulev1.Top = 496 Or boulev2.Left = 612 And boulev2.Top = 496 Or boulev3.Left = 612 And boulev3.Top = 496 Or boulev4.Left = 612 And boulev4.Top = 496 Or boulev5.Left = 612 And boulev5.Top = 496 Or boulev6.Left = 612 And boulev6.Top = 496 Or boulev7.Left = 612 And boulev7.Top = 496 Or boulev8.Left = 612 And boulev8.Top = 496 Or boulev9.Left = 612 And boulev9.Top = 496 Or boulev10.Left = 612 And boulev10.Top = 496 Or boulev11.Left = 612 And boulev11.Top = 496 Or boulev12.Left = 612 And boulev12.Top = 496 Or boulev13.Left = 612 And boulev13.Top = 496 Or boulev14.Left = 612 And boulev14.Top = 496 Or bouler1.Left = 612 And bouler1.Top = 496 Or bouler2.Left = 612 And bouler2.Top = 496 Or bouler3.Left = 612 And bouler3.Top = 496 Or bouler4.Left = 612 And bouler4.Top = 496 Or bouler5.Left = 612 And bouler5.Top = 496 Or bouler6.Left = 612 And bouler6.Top = 496 Or bouler7.Left = 612 And bouler7.Top = 496 Or bouler8.Left = 612 And bouler8.Top = 496 Or bouler9.Left = 612 And bouler9.Top = 496 Or bouler10.Left = 612 And bouler10.Top = 496 Or bouler11.Left = 612 And bouler11.Top = 496 Or bouler12.Left = 612 And bouler12.Top = 496 Or bouler13.Left = 612 And bouler13.Top = 496 Or bouler14.Left = 612 And bouler14.Top = 496)) Then

        Else
            ' Any tour value other than 1 makes the release do nothing.
            If tour = 1 Then
                ' Repeats the seven column positions on row 528 using Location. Reaching this
                ' point in a column also means the 496 slot above was free, because the branches
                ' above catch the occupied case. A bouler5 anywhere else, including already on row
                ' 496, is ignored.
                If ((bouler5.Location.X = 132 And bouler5.Location.Y = 528) Or (bouler5.Location.X = 36 And bouler5.Location.Y = 528) Or (bouler5.Location.X = 228 And bouler5.Location.Y = 528) Or (bouler5.Location.X = 324 And bouler5.Location.Y = 528) Or (bouler5.Location.X = 420 And bouler5.Location.Y = 528) Or (bouler5.Location.X = 516 And bouler5.Location.Y = 528) Or (bouler5.Location.X = 612 And bouler5.Location.Y = 528)) Then
                    ' Both valtimer1 and sec are set back to zero once a move is accepted.
                    valtimer1 = 0
                    sec = valtimer1
                    ' The For bounds are evaluated once, so changing Top inside the loop does not
                    ' change the range. Top drops one pixel per step, inclusive, so a piece at
                    ' (132, 528) ends at (132, 496) after 33 assignments. Left is never touched.
                    For i = bouler5.Top To bouler5.Top - 32 Step -1
                        bouler5.Top = i
                        ' Called on every step so the moving control stays drawn above any control
                        ' it overlaps.
                        bouler5.BringToFront()
                    Next
                    ' Only bouler8 through bouler14 are searched; i = 8, for example, builds the
                    ' name "bouler8".
                    For i = 8 To 14 Step +1
                        bouler = "bouler" & i

                        ' The lookup scans Panel1's direct children by Name, so a matching control
                        ' held by another container is never found.
                        For Each boule In Me.Panel1.Controls
                            If boule.Name = bouler Then
                                ' bouler5.Left has not changed, so this matches a row-528 piece
                                ' exactly 30 pixels left of the column. With bouler5 at 132, a
                                ' piece at Left 102 matches.
                                If boule.Left = bouler5.Left - 30 And boule.Top = 528 Then
                                    ' The loop is inclusive and its bounds are fixed at entry. It
                                    ' stops at the old Left + 30, which equals bouler5.Left, so
                                    ' the piece fills the row-528 spot bouler5 just left. For
                                    ' example, 102 becomes 132 after 31 one-pixel moves.
                                    For j = boule.Left To boule.Left + 30 Step +1
                                        boule.Left = j
                                        boule.BringToFront()
                                    Next
                                End If
                            End If
                        Next
                    Next
                    ' Set only after both movements finish. Later releases on bouler5 fail the
                    ' tour = 1 test until other code sets tour back to 1.
                    tour = 2
                    ' The boulerouge and bouleverte indicators are swapped to match tour becoming
                    ' 2.
                    boulerouge.Visible = False
                    bouleverte.Visible = True
                    ' The computer routines are called only when seul is checked; otherwise the
                    ' handler ends with tour at 2.
                    If seul.Checked = True Then
                        ' difficile selects ordi; any other state falls through to ordi2.
                        If (difficile.Checked = True) Then
                            ordi()
                            ' simulemouse is cleared after ordi returns, so any value ordi left in
                            ' it is overwritten.
                            simulemouse = 0
                        Else
                            ordi2()
                            ' Cleared after ordi2 as well, so both paths leave simulemouse at 0.
                            simulemouse = 0
                        End If
                    End If
                End If
            End If

        End If
    End Sub
End Class
