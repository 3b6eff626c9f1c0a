' Handles a mouse release on the piece bouler8 and, if the move is allowed, slides it up one cell
' and passes the turn on. Positions come straight from control coordinates: the seven column lefts
' run from 36 to 612 in steps of 96, the piece's row is Top 528, and the cell above it is Top 496.
' The handler first checks all 28 pieces, boulev1–14 and bouler1–14, for one in the cell above
' bouler8, and does nothing if the cell is taken. Otherwise, only while tour is 1, it moves
' bouler8 up, sets tour to 2, swaps which of boulerouge and bouleverte is shown, and, when seul is
' checked, calls ordi or ordi2 depending on difficile. The shared state read or written here is
' tour, valtimer1, sec and simulemouse.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every mouse-up of bouler8, and the event arguments are never read, so the result
    ''' depends only on the current control positions, tour and the seul and difficile controls.
    ''' </summary>
    Private Sub bouler8_mouseUpEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles bouler8.MouseUpEvent


        ' Each branch pairs one column with the cell 32 pixels above it. For example, with bouler8
        ' at Left 228, Top 528 and boulev3 at Left 228, Top 496, the 36 and 132 branches fail on
        ' bouler8.Left, the 228 branch matches, and the handler returns with bouler8 still in
        ' place and tour unchanged.
        If bouler8.Left = 36 And bouler8.Top = 528 _
            And ((boulev1.Left = 36 And boulev1.Top = 496) Or (boulev2.Left = 36 And boulev2.Top = 496) _
            Or (boulev3.Left = 36 And boulev3.Top = 496) Or (boulev4.Left = 36 And boulev4.Top = 496) _
            Or (boulev5.Left = 36 And boulev5.Top = 496) Or (boulev6.Left = 36 And boulev6.Top = 496) _
            Or (boulev7.Left = 36 And boulev7.Top = 496) Or (boulev8.Left = 36 And boulev8.Top = 496) _
            Or (boulev9.Left = 36 And boulev9.Top = 496) Or (boulev10.Left = 36 And boulev10.Top = 496) _
            Or (boulev11.Left = 36 And boulev11.Top = 496) Or (boulev12.Left = 36 And boulev12.Top = 496) _
            Or (boulev13.Left = 36 And boulev13.Top = 496) Or (boulev14.Left = 36 And boulev14.Top = 496) _
            Or (bouler1.Left = 36 And bouler1.Top = 496) Or (bouler2.Left = 36 And bouler2.Top = 496) _
            Or (bouler3.Left = 36 And bouler3.Top = 496) Or (bouler4.Left = 36 And bouler4.Top = 496) _
            Or (bouler5.Left = 36 And bouler5.Top = 496) Or (bouler6.Left = 36 And bouler6.Top = 496) _
            Or (bouler7.Left = 36 And bouler7.Top = 496) Or (bouler8.Left = 36 And bouler8.Top = 496) _
            Or (bouler9.Left = 36 And bouler9.Top = 496) Or (bouler10.Left = 36 And bouler10.Top = 496) _
            Or (bouler11.Left = 36 And bouler11.Top = 496) Or (bouler12.Left = 36 And bouler12.Top = 496) _
            Or (bouler13.Left = 36 And bouler13.Top = 496) Or (bouler14.Left = 36 And bouler14.Top = 496)) Then

            ' The cell above is occupied, so the release is ignored and the turn check below is
            ' never reached.
            Exit Sub

        ElseIf bouler8.Left = 132 And bouler8.Top = 528 _
            And ((boulev1.Left = 132 And boulev1.Top = 496) Or (boulev2.Left = 132 And boulev2.Top = 496) _
            Or (boulev3.Left = 132 And boulev3.Top = 496) Or (boulev4.Left = 132 And boulev4.Top = 496) _
            Or (boulev5.Left = 132 And boulev5.Top = 496) Or (boulev6.Left = 132 And boulev6.Top = 496) _
            Or (boulev7.Left = 132 And boulev7.Top = 496) Or (boulev8.Left = 132 And boulev8.Top = 496) _
            Or (boulev9.Left = 132 And boulev9.Top = 496) Or (boulev10.Left = 132 And boulev10.Top = 496) _
            Or (boulev11.Left = 132 And boulev11.Top = 496) Or (boulev12.Left = 132 And boulev12.Top = 496) _
            Or (boulev13.Left = 132 And boulev13.Top = 496) Or (boulev14.Left = 132 And boulev14.Top = 496) _
            Or (bouler1.Left = 132 And bouler1.Top = 496) Or (bouler2.Left = 132 And bouler2.Top = 496) _
            Or (bouler3.Left = 132 And bouler3.Top = 496) Or (bouler4.Left = 132 And bouler4.Top = 496) _
            Or (bouler5.Left = 132 And bouler5.Top = 496) Or (bouler6.Left = 132 And bouler6.Top = 496) _
            Or (bouler7.Left = 132 And bouler7.Top = 496) Or (bouler8.Left = 132 And bouler8.Top = 496) _
            Or (bouler9.Left = 132 And bouler9.Top = 496) Or (bouler10.Left = 132 And bouler10.Top = 496) _
            Or (bouler11.Left = 132 And bouler11.Top = 496) Or (bouler12.Left = 132 And bouler12.Top = 496) _
            Or (bouler13.Left = 132 And bouler13.Top = 496) Or (bouler14.Left = 132 And bouler14.Top = 496)) Then

            Exit Sub

        ElseIf bouler8.Left = 228 And bouler8.Top = 528 _
             And ((boulev1.Left = 228 And boulev1.Top = 496) Or (boulev2.Left = 228 And boulev2.Top = 496) _
             Or (boulev3.Left = 228 And boulev3.Top = 496) Or (boulev4.Left = 228 And boulev4.Top = 496) _
             Or (boulev5.Left = 228 And boulev5.Top = 496) Or (boulev6.Left = 228 And boulev6.Top = 496) _
             Or (boulev7.Left = 228 And boulev7.Top = 496) Or (boulev8.Left = 228 And boulev8.Top = 496) _
             Or (boulev9.Left = 228 And boulev9.Top = 496) Or (boulev10.Left = 228 And boulev10.Top = 496) _
             Or (boulev11.Left = 228 And boulev11.Top = 496) Or (boulev12.Left = 228 And boulev12.Top = 496) _
             Or (boulev13.Left = 228 And boulev13.Top = 496) Or (boulev14.Left = 228 And boulev14.Top = 496) _
             Or (bouler1.Left = 228 And bouler1.Top = 496) Or (bouler2.Left = 228 And bouler2.Top = 496) _
             Or (bouler3.Left = 228 And bouler3.Top = 496) Or (bouler4.Left = 228 And bouler4.Top = 496) _
             Or (bouler5.Left = 228 And bouler5.Top = 496) Or (bouler6.Left = 228 And bouler6.Top = 496) _
             Or (bouler7.Left = 228 And bouler7.Top = 496) Or (bouler8.Left = 228 And bouler8.Top = 496) _
             Or (bouler9.Left = 228 And bouler9.Top = 496) Or (bouler10.Left = 228 And bouler10.Top = 496) _
             Or (bouler11.Left = 228 And bouler11.Top = 496) Or (bouler12.Left = 228 And bouler12.Top = 496) _
             Or (bouler13.Left = 228 And bouler13.Top = 496) Or (bouler14.Left = 228 And bouler14.Top = 496)) Then

            Exit Sub

        ElseIf bouler8.Left = 324 And bouler8.Top = 528 _
            And ((boulev1.Left = 324 And boulev1.Top = 496) Or (boulev2.Left = 324 And boulev2.Top = 496) _
            Or (boulev3.Left = 324 And boulev3.Top = 496) Or (boulev4.Left = 324 And boulev4.Top = 496) _
            Or (boulev5.Left = 324 And boulev5.Top = 496) Or (boulev6.Left = 324 And boulev6.Top = 496) _
            Or (boulev7.Left = 324 And boulev7.Top = 496) Or (boulev8.Left = 324 And boulev8.Top = 496) _
            Or (boulev9.Left = 324 And boulev9.Top = 496) Or (boulev10.Left = 324 And boulev10.Top = 496) _
            Or (boulev11.Left = 324 And boulev11.Top = 496) Or (boulev12.Left = 324 And boulev12.Top = 496) _
            Or (boulev13.Left = 324 And boulev13.Top = 496) Or (boulev14.Left = 324 And boulev14.Top = 496) _
            Or (bouler1.Left = 324 And bouler1.Top = 496) Or (bouler2.Left = 324 And bouler2.Top = 496) _
            Or (bouler3.Left = 324 And bouler3.Top = 496) Or (bouler4.Left = 324 And bouler4.Top = 496) _
            Or (bouler5.Left = 324 And bouler5.Top = 496) Or (bouler6.Left = 324 And bouler6.Top = 496) _
            Or (bouler7.Left = 324 And bouler7.Top = 496) Or (bouler8.Left = 324 And bouler8.Top = 496) _
            Or (bouler9.Left = 324 And bouler9.Top = 496) Or (bouler10.Left = 324 And bouler10.Top = 496) _
            Or (bouler11.Left = 324 And bouler11.Top = 496) Or (bouler12.Left = 324 And bouler12.Top = 496) _
            Or (bouler13.Left = 324 And bouler13.Top = 496) Or (bouler14.Left = 324 And bouler14.Top = 496)) Then

            Exit Sub

        ElseIf bouler8.Left = 420 And bouler8.Top = 528 _
            And ((boulev1.Left = 420 And boulev1.Top = 496) Or (boulev2.Left = 420 And boulev2.Top = 496) _
            Or (boulev3.Left = 420 And boulev3.Top = 496) Or (boulev4.Left = 420 And boulev4.Top = 496) _
            Or (boulev5.Left = 420 And boulev5.Top = 496) Or (boulev6.Left = 420 And boulev6.Top = 496) _
            Or (boulev7.Left = 420 And boulev7.Top = 496) Or (boulev8.Left = 420 And boulev8.Top = 496) _
            Or (boulev9.Left = 420 And boulev9.Top = 496) Or (boulev10.Left = 420 And boulev10.Top = 496) _
            Or (boulev11.Left = 420 And boulev11.Top = 496) Or (boulev12.Left = 420 And boulev12.Top = 496) _
            Or (boulev13.Left = 420 And boulev13.Top = 496) Or (boulev14.Left = 420 And boulev14.Top = 496) _
            Or (bouler1.Left = 420 And bouler1.Top = 496) Or (bouler2.Left = 420 And bouler2.Top = 496) _
            Or (bouler3.Left = 420 And bouler3.Top = 496) Or (bouler4.Left = 420 And bouler4.Top = 496) _
            Or (bouler5.Left = 420 And bouler5.Top = 496) Or (bouler6.Left = 420 And bouler6.Top = 496) _
            Or (bouler7.Left = 420 And bouler7.Top = 496) Or (bouler8.Left = 420 And bouler8.Top = 496) _
            Or (bouler9.Left = 420 And bouler9.Top = 496) Or (bouler10.Left = 420 And bouler10.Top = 496) _
            Or (bouler11.Left = 420 And bouler11.Top = 496) Or (bouler12.Left = 420 And bouler12.Top = 496) _
            Or (bouler13.Left = 420 And bouler13.Top = 496) Or (bouler14.Left = 420 And bouler14.Top = 496)) Then

            Exit Sub

        ElseIf bouler8.Left = 516 And bouler8.Top = 528 _
            And ((boulev1.Left = 516 And boulev1.Top = 496) Or (boulev2.Left = 516 And boulev2.Top = 496) _
            Or (boulev3.Left = 516 And boulev3.Top = 496) Or (boulev4.Left = 516 And boulev4.Top = 496) _
            Or (boulev5.Left = 516 And boulev5.Top = 496) Or (boulev6.Left = 516 And boulev6.Top = 496) _
            Or (boulev7.Left = 516 And boulev7.Top = 496) Or (boulev8.Left = 516 And boulev8.Top = 496) _
            Or (boulev9.Left = 516 And boulev9.Top = 496) Or (boulev10.Left = 516 And boulev10.Top = 496) _
            Or (boulev11.Left = 516 And boulev11.Top = 496) Or (boulev12.Left = 516 And boulev12.Top = 496) _
            Or (boulev13.Left = 516 And boulev13.Top = 496) Or (boulev14.Left = 516 And boulev14.Top = 496) _
            Or (bouler1.Left = 516 And bouler1.Top = 496) Or (bouler2.Left = 516 And bouler2.Top = 496) _
            Or (bouler3.Left = 516 And bouler3.Top = 496) Or (bouler4.Left = 516 And bouler4.Top = 496) _
            Or (bouler5.Left = 516 And bouler5.Top = 496) Or (bouler6.Left = 516 And bouler6.Top = 496) _
            Or (bouler7.Left = 516 And bouler7.Top = 496) Or (bouler8.Left = 516 And bouler8.Top = 496) _
            Or (bouler9.Left = 516 And bouler9.Top = 496) Or (bouler10.Left = 516 And bouler10.Top = 496) _
            Or (bouler11.Left = 516 And bouler11.Top = 496) Or (bouler12.Left = 516 And bouler12.Top = 496) _
            Or (bouler13.Left = 516 And bouler13.Top = 496) Or (bouler14.Left = 516 And bouler14.Top = 496)) Then

            Exit Sub

        ElseIf bouler8.Left = 612 And bouler8.Top = 528 _
                   And ((boulev1.Left = 612 And boulev1.Top = 496) Or (boulev2.Left = 612 And boulev2.Top = 496) _
                   Or (boulev3.Left = 612 And boulev3.Top = 496) Or (boulev4.Left = 612 And boulev4.Top = 496) _
                   Or (boulev5.Left = 612 And boulev5.Top = 496) Or (boulev6.Left = 612 And boulev6.Top = 496) _
                   Or (boulev7.Left = 612 And boulev7.Top = 496) Or (boulev8.Left = 612 And boulev8.Top = 496) _
                   Or (boulev9.Left = 612 And boulev9.Top = 496) Or (boulev10.Left = 612 And boulev10.Top = 496) _
                   Or (boulev11.Left = 612 And boulev11.Top = 496) Or (boulev12.Left = 612 And boulev12.Top = 496) _
                   Or (boulev13.Left = 612 And boulev13.Top = 496) Or (boulev14.Left = 612 And boulev14.Top = 496) _
                   Or (bouler1.Left = 612 And bouler1.Top = 496) Or (bouler2.Left = 612 And bouler2.Top = 496) _
                   Or (bouler3.Left = 612 And bouler3.Top = 496) Or (bouler4.Left = 612 And bouler4.Top = 496) _
                   Or (bouler5.Left = 612 And bouler5.Top = 496) Or (bouler6.Left = 612 And bouler6.Top = 496) _
                   Or (bouler7.Left = 612 And bouler7.Top = 496) Or (bouler8.Left = 612 And bouler8.Top = 496) _
                   Or (bouler9.Left = 612 And bouler9.Top = 496) Or (bouler10.Left = 612 And bouler10.Top = 496) _
                   Or (bouler11.Left = 612 And bouler11.Top = 496) Or (bouler12.Left = 612 And bouler12.Top = 496) _
                   Or (bouler13.Left = 612 And bouler13.Top = 496) Or (bouler14.Left = 612 And bouler14.Top = 496)) Then
            ' If bouler8 is not on row 528, or it is but the cell above is empty, no branch
            ' matches and control falls through to the turn check.
            Exit Sub

        End If


        ' Only a tour value of 1 lets bouler8 move. For any other value the handler ends without
        ' changing anything, so this piece cannot be moved out of turn.
        If tour = 1 Then
            ' VB gives And higher precedence than Or, so the first pair without brackets groups
            ' the same way as the bracketed ones. The test is true only when bouler8 sits on row
            ' 528 at one of the seven column lefts. Location.X and Location.Y hold the same values
            ' as the Left and Top used in the checks above.
            If bouler8.Location.X = 132 And bouler8.Location.Y = 528 Or (bouler8.Location.X = 36 And _
            bouler8.Location.Y = 528) Or (bouler8.Location.X = 228 And bouler8.Location.Y = 528) Or _
            (bouler8.Location.X = 324 And bouler8.Location.Y = 528) Or (bouler8.Location.X = 420 And _
            bouler8.Location.Y = 528) Or (bouler8.Location.X = 516 And bouler8.Location.Y = 528) Or _
            (bouler8.Location.X = 612 And bouler8.Location.Y = 528) Then
                ' Both counters end at zero whenever a move is accepted, because sec is copied
                ' from valtimer1 right after it is cleared.
                valtimer1 = 0
                sec = valtimer1
                ' The bounds are fixed when the For starts. From Top 528 it steps i through 528,
                ' 527, down to 496, so Top is set 33 times and ends exactly in the row the earlier
                ' branches checked.
                For i = bouler8.Top To bouler8.Top - 32 Step -1
                    bouler8.Top = i
                    ' Called on each step so the moving piece stays drawn above any overlapping
                    ' controls.
                    bouler8.BringToFront()
                Next
                ' Once tour is 2, another mouse-up on bouler8 fails the tour = 1 test and does
                ' nothing.
                tour = 2 'passer au tour d'après

                ' The two visibility flags are swapped together, so exactly one of the two
                ' controls is visible after a move.
                boulerouge.Visible = False
                bouleverte.Visible = True


                ' In this mode the answering move is made inside the same handler, after the
                ' slide, tour and the visibility flags are already updated, so the called routine
                ' sees the state after the move.
                If seul.Checked Then
                    ' Only the checked state of difficile picks between the two routines, and each
                    ' is called once per accepted move.
                    If difficile.Checked Then
                        Call ordi()

                        ' simulemouse is cleared only after ordi returns.
                        simulemouse = 0
                    Else
                        ' This branch runs whenever difficile is unchecked.
                        Call ordi2()
                        ' Cleared after ordi2 returns, the same as in the difficile branch.
                        simulemouse = 0
                    End If

                End If

            Else

                ' bouler8 is off row 528 or not at any column left, so it is not moved, the
                ' counters are left alone and tour stays 1.
                Exit Sub
            End If

        End If

    End Sub

End Class
