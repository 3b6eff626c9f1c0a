' Handles the release of the red piece bouler2 after a drag. The drop is accepted only when the
' piece sits on row 528 at one of seven column positions spaced 96 pixels apart (36 through 612),
' and only when no piece already occupies the spot 32 pixels above it. On an accepted drop during
' red's turn (tour = 1), the handler zeroes the timer values, slides the piece up to row 496,
' slides in any of bouler8 through bouler14 that waits 30 pixels to its left on row 528, and
' passes the turn to green. In single-player mode it then calls ordi or ordi2, depending on the
' difficulty option, and clears simulemouse. Form-level state shared with other code is read and
' written here: tour, valtimer1, sec, simulemouse and the position of every piece control.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the mouse button is released over bouler2. Neither sender nor e is read, so the
    ''' outcome depends only on the current control positions and form state.
    ''' </summary>
    Private Sub bouler2_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles bouler2.MouseUpEvent
        ' Column at Left 36: if bouler2 is at (36, 528) and any of the 28 pieces boulev1–14 or
        ' bouler1–14 is at (36, 496), the drop is refused. In VB, And binds tighter than Or, so
        ' each Left/Top pair is tested as a unit. Neither operator short-circuits, so every
        ' comparison is evaluated even after a match.
        If bouler2.Left = 36 And bouler2.Top = 528 And (boulev1.Left = 36 And boulev1.Top = 496 Or boulev2.Left = 36 And boulev2.Top = 496 Or boulev3.Left = 36 And boulev3.Top = 496 Or boulev4.Left = 36 And boulev4.Top = 496 Or boulev5.Left = 36 And boulev5.Top = 496 Or boulev6.Left = 36 And boulev6.Top = 496 Or boulev7.Left = 36 And boulev7.Top = 496 Or boulev8.Left = 36 And boulev8.Top = 496 Or boulev9.Left = 36 And boulev9.Top = 496 Or boulev10.Left = 36 And boulev10.Top = 496 Or boulev11.Left = 36 And boulev11.Top = 496 Or boulev12.Left = 36 And boulev12.Top = 496 Or boulev13.Left = 36 And boulev13.Top = 496 Or boulev14.Left = 36 And boulev14.Top = 496 Or bouler1.Left = 36 And bouler1.Top = 496 Or bouler2.Left = 36 And bouler2.Top = 496 Or bouler3.Left = 36 And bouler3.Top = 496 Or bouler4.Left = 36 And bouler4.Top = 496 Or bouler5.Left = 36 And bouler5.Top = 496 Or bouler6.Left = 36 And bouler6.Top = 496 Or bouler7.Left = 36 And bouler7.Top = 496 Or bouler8.Left = 36 And bouler8.Top = 496 Or bouler9.Left = 36 And bouler9.Top = 496 Or bouler10.Left = 36 And bouler10.Top = 496 Or bouler11.Left = 36 And bouler11.Top = 496 Or bouler12.Left = 36 And bouler12.Top = 496 Or bouler13.Left = 36 And bouler13.Top = 496 Or bouler14.Left = 36 And bouler14.Top = 496) Then
            ' Leaves bouler2 where it was released; tour, the timer values and the turn indicators
            ' stay unchanged.
            Exit Sub
        ElseIf bouler2.Left = 132 And bouler2.Top = 528 And (boulev1.Left = 132 And boulev1.Top = 496 Or boulev2.Left = 132 And boulev2.Top = 496 Or boulev3.Left = 132 And boulev3.Top = 496 Or boulev4.Left = 132 And boulev4.Top = 496 Or boulev5.Left = 132 And boulev5.Top = 496 Or boulev6.Left = 132 And boulev6.Top = 496 Or boulev7.Left = 132 And boulev7.Top = 496 Or boulev8.Left = 132 And boulev8.Top = 496 Or boulev9.Left = 132 And boulev9.Top = 496 Or boulev10.Left = 132 And boulev10.Top = 496 Or boulev11.Left = 132 And boulev11.Top = 496 Or boulev12.Left = 132 And boulev12.Top = 496 Or boulev13.Left = 132 And boulev13.Top = 496 Or boulev14.Left = 132 And boulev14.Top = 496 Or bouler1.Left = 132 And bouler1.Top = 496 Or bouler2.Left = 132 And bouler2.Top = 496 Or bouler3.Left = 132 And bouler3.Top = 496 Or bouler4.Left = 132 And bouler4.Top = 496 Or bouler5.Left = 132 And bouler5.Top = 496 Or bouler6.Left = 132 And bouler6.Top = 496 Or bouler7.Left = 132 And bouler7.Top = 496 Or bouler8.Left = 132 And bouler8.Top = 496 Or bouler9.Left = 132 And bouler9.Top = 496 Or bouler10.Left = 132 And bouler10.Top = 496 Or bouler11.Left = 132 And bouler11.Top = 496 Or bouler12.Left = 132 And bouler12.Top = 496 Or bouler13.Left = 132 And bouler13.Top = 496 Or bouler14.Left = 132 And bouler14.Top = 496) Then
            ' Same test for the column at Left 132; each following branch adds 96 to the column
            ' position.
            Exit Sub
        ElseIf bouler2.Left = 228 And bouler2.Top = 528 And (boulev1.Left = 228 And boulev1.Top = 496 Or boulev2.Left = 228 And boulev2.Top = 496 Or boulev3.Left = 228 And boulev3.Top = 496 Or boulev4.Left = 228 And boulev4.Top = 496 Or boulev5.Left = 228 And boulev5.Top = 496 Or boulev6.Left = 228 And boulev6.Top = 496 Or boulev7.Left = 228 And boulev7.Top = 496 Or boulev8.Left = 228 And boulev8.Top = 496 Or boulev9.Left = 228 And boulev9.Top = 496 Or boulev10.Left = 228 And boulev10.Top = 496 Or boulev11.Left = 228 And boulev11.Top = 496 Or boulev12.Left = 228 And boulev12.Top = 496 Or boulev13.Left = 228 And boulev13.Top = 496 Or boulev14.Left = 228 And boulev14.Top = 496 Or bouler1.Left = 228 And bouler1.Top = 496 Or bouler2.Left = 228 And bouler2.Top = 496 Or bouler3.Left = 228 And bouler3.Top = 496 Or bouler4.Left = 228 And bouler4.Top = 496 Or bouler5.Left = 228 And bouler5.Top = 496 Or bouler6.Left = 228 And bouler6.Top = 496 Or bouler7.Left = 228 And bouler7.Top = 496 Or bouler8.Left = 228 And bouler8.Top = 496 Or bouler9.Left = 228 And bouler9.Top = 496 Or bouler10.Left = 228 And bouler10.Top = 496 Or bouler11.Left = 228 And bouler11.Top = 496 Or bouler12.Left = 228 And bouler12.Top = 496 Or bouler13.Left = 228 And bouler13.Top = 496 Or bouler14.Left = 228 And bouler14.Top = 496) Then
            ' Column at Left 228, which is 36 + 2 × 96.
            Exit Sub
        ElseIf bouler2.Left = 324 And bouler2.Top = 528 And (boulev1.Left = 324 And boulev1.Top = 496 Or boulev2.Left = 324 And boulev2.Top = 496 Or boulev3.Left = 324 And boulev3.Top = 496 Or boulev4.Left = 324 And boulev4.Top = 496 Or boulev5.Left = 324 And boulev5.Top = 496 Or boulev6.Left = 324 And boulev6.Top = 496 Or boulev7.Left = 324 And boulev7.Top = 496 Or boulev8.Left = 324 And boulev8.Top = 496 Or boulev9.Left = 324 And boulev9.Top = 496 Or boulev10.Left = 324 And boulev10.Top = 496 Or boulev11.Left = 324 And boulev11.Top = 496 Or boulev12.Left = 324 And boulev12.Top = 496 Or boulev13.Left = 324 And boulev13.Top = 496 Or boulev14.Left = 324 And boulev14.Top = 496 Or bouler1.Left = 324 And bouler1.Top = 496 Or bouler2.Left = 324 And bouler2.Top = 496 Or bouler3.Left = 324 And bouler3.Top = 496 Or bouler4.Left = 324 And bouler4.Top = 496 Or bouler5.Left = 324 And bouler5.Top = 496 Or bouler6.Left = 324 And bouler6.Top = 496 Or bouler7.Left = 324 And bouler7.Top = 496 Or bouler8.Left = 324 And bouler8.Top = 496 Or bouler9.Left = 324 And bouler9.Top = 496 Or bouler10.Left = 324 And bouler10.Top = 496 Or bouler11.Left = 324 And bouler11.Top = 496 Or bouler12.Left = 324 And bouler12.Top = 496 Or bouler13.Left = 324 And bouler13.Top = 496 Or bouler14.Left = 324 And bouler14.Top = 496) Then
            ' Column at Left 324.
            Exit Sub
        ElseIf bouler2.Left = 420 And bouler2.Top = 528 And (boulev1.Left = 420 And boulev1.Top = 496 Or boulev2.Left = 420 And boulev2.Top = 496 Or boulev3.Left = 420 And boulev3.Top = 496 Or boulev4.Left = 420 And boulev4.Top = 496 Or boulev5.Left = 420 And boulev5.Top = 496 Or boulev6.Left = 420 And boulev6.Top = 496 Or boulev7.Left = 420 And boulev7.Top = 496 Or boulev8.Left = 420 And boulev8.Top = 496 Or boulev9.Left = 420 And boulev9.Top = 496 Or boulev10.Left = 420 And boulev10.Top = 496 Or boulev11.Left = 420 And boulev11.Top = 496 Or boulev12.Left = 420 And boulev12.Top = 496 Or boulev13.Left = 420 And boulev13.Top = 496 Or boulev14.Left = 420 And boulev14.Top = 496 Or bouler1.Left = 420 And bouler1.Top = 496 Or bouler2.Left = 420 And bouler2.Top = 496 Or bouler3.Left = 420 And bouler3.Top = 496 Or bouler4.Left = 420 And bouler4.Top = 496 Or bouler5.Left = 420 And bouler5.Top = 496 Or bouler6.Left = 420 And bouler6.Top = 496 Or bouler7.Left = 420 And bouler7.Top = 496 Or bouler8.Left = 420 And bouler8.Top = 496 Or bouler9.Left = 420 And bouler9.Top = 496 Or bouler10.Left = 420 And bouler10.Top = 496 Or bouler11.Left = 420 And bouler11.Top = 496 Or bouler12.Left = 420 And bouler12.Top = 496 Or bouler13.Left = 420 And bouler13.Top = 496 Or bouler14.Left = 420 And bouler14.Top = 496) Then
            ' Column at Left 420.
            Exit Sub
        ElseIf bouler2.Left = 516 And bouler2.Top = 528 And (boulev1.Left = 516 And boulev1.Top = 496 Or boulev2.Left = 516 And boulev2.Top = 496 Or boulev3.Left = 516 And boulev3.Top = 496 Or boulev4.Left = 516 And boulev4.Top = 496 Or boulev5.Left = 516 And boulev5.Top = 496 Or boulev6.Left = 516 And boulev6.Top = 496 Or boulev7.Left = 516 And boulev7.Top = 496 Or boulev8.Left = 516 And boulev8.Top = 496 Or boulev9.Left = 516 And boulev9.Top = 496 Or boulev10.Left = 516 And boulev10.Top = 496 Or boulev11.Left = 516 And boulev11.Top = 496 Or boulev12.Left = 516 And boulev12.Top = 496 Or boulev13.Left = 516 And boulev13.Top = 496 Or boulev14.Left = 516 And boulev14.Top = 496 Or bouler1.Left = 516 And bouler1.Top = 496 Or bouler2.Left = 516 And bouler2.Top = 496 Or bouler3.Left = 516 And bouler3.Top = 496 Or bouler4.Left = 516 And bouler4.Top = 496 Or bouler5.Left = 516 And bouler5.Top = 496 Or bouler6.Left = 516 And bouler6.Top = 496 Or bouler7.Left = 516 And bouler7.Top = 496 Or bouler8.Left = 516 And bouler8.Top = 496 Or bouler9.Left = 516 And bouler9.Top = 496 Or bouler10.Left = 516 And bouler10.Top = 496 Or bouler11.Left = 516 And bouler11.Top = 496 Or bouler12.Left = 516 And bouler12.Top = 496 Or bouler13.Left = 516 And bouler13.Top = 496 Or bouler14.Left = 516 And bouler14.Top = 496) Then
            ' Column at Left 516.
            Exit Sub
        ElseIf bouler2.Left = 612 And bouler2.Top = 528 And (boulev1.Left = 612 And boulev1.Top = 496 Or boulev2.Left = 612 And boulev2.Top = 496 Or boulev3.Left = 612 And boulev3.Top = 496 Or boulev4.Left = 612 And boulev4.Top = 496 Or boulev5.Left = 612 And boulev5.Top = 496 Or boulev6.Left = 612 And boulev6.Top = 496 Or boulev7.Left = 612 And boulev7.Top = 496 Or boulev8.Left = 612 And boulev8.Top = 496 Or boulev9.Left = 612 And boulev9.Top = 496 Or boulev10.Left = 612 And boulev10.Top = 496 Or boulev11.Left = 612 And boulev11.Top = 496 Or boulev12.Left = 612 And boulev12.Top = 496 Or boulev13.Left = 612 And boulev13.Top = 496 Or boulev14.Left = 612 And boulev14.Top = 496 Or bouler1.Left = 612 And bouler1.Top = 496 Or bouler2.Left = 612 And bouler2.Top = 496 Or bouler3.Left = 612 And bouler3.Top = 496 Or bouler4.Left = 612 And bouler4.Top = 496 Or bouler5.Left = 612 And bouler5.Top = 496 Or bouler6.Left = 612 And bouler6.Top = 496 Or bouler7.Left = 612 And bouler7.Top = 496 Or bouler8.Left = 612 And bouler8.Top = 496 Or bouler9.Left = 612 And bouler9.Top = 496 Or bouler10.Left = 612 And bouler10.Top = 496 Or bouler11.Left = 612 And bouler11.Top = 496 Or bouler12.Left = 612 And bouler12.Top = 496 Or bouler13.Left = 612 And bouler13.Top = 496 Or bouler14.Left = 612 And bouler14.Top = 496) Then
            ' Last column, Left 612, which is 36 + 6 × 96. No other column positions are tested,
            ' so a release at any other X falls through to the checks below.
            Exit Sub
        End If
        ' The move logic runs only on red's turn. With any other tour value, a release that passed
        ' the occupancy checks does nothing more.
        If tour = 1 Then
            ' A ball released anywhere other than row 528 at one of the seven column positions
            ' does nothing: the timer keeps running and the turn stays with red.
            If bouler2.Location.X = 132 And bouler2.Location.Y = 528 Or bouler2.Location.X = 36 And bouler2.Location.Y = 528 Or bouler2.Location.X = 228 And bouler2.Location.Y = 528 Or bouler2.Location.X = 324 And bouler2.Location.Y = 528 Or bouler2.Location.X = 420 And bouler2.Location.Y = 528 Or bouler2.Location.X = 516 And bouler2.Location.Y = 528 Or bouler2.Location.X = 612 And bouler2.Location.Y = 528 Then
                ' Both counters are set to 0 before the turn changes hands.
                valtimer1 = 0
                sec = valtimer1
                ' Steps Top from 528 down to 496 one pixel at a time, 33 assignments in all, so
                ' the piece visibly rises into the slot above.
                For i = bouler2.Top To bouler2.Top - 32 Step -1
                    bouler2.Top = i
                    ' Called on every step so the moving piece stays drawn over the other piece
                    ' images it passes.
                    bouler2.BringToFront()
                Next
                ' Looks for a replacement among bouler8 through bouler14, matching each by its
                ' Name string in Panel1.Controls rather than through a direct field reference.
                For i = 8 To 14
                    bouler = "bouler" & i
                    For Each boule In Panel1.Controls
                        If boule.Name = bouler Then
                            ' A match must sit on row 528 exactly 30 pixels left of bouler2's
                            ' column. For example, with bouler2 at Left 228, a piece at (198, 528)
                            ' qualifies. Every matching piece is moved, not just the first one
                            ' found.
                            If boule.Left = bouler2.Left - 30 And boule.Top = 528 Then
                                ' The end bound boule.Left + 30 is computed once when the loop
                                ' starts. The piece therefore stops at bouler2's column, on row
                                ' 528, which is the spot bouler2 just left.
                                For j = boule.Left To boule.Left + 30
                                    boule.Left = j
                                    ' Keeps the sliding piece on top of the other images while it
                                    ' moves.
                                    boule.BringToFront()
                                Next
                            End If
                        End If
                    Next
                Next
                ' Hands the turn to green. A later release of a red piece then skips this whole
                ' move block, because tour is no longer 1.
                tour = 2
                ' Swaps the turn indicator images so that only the green one is shown.
                boulerouge.Visible = False
                bouleverte.Visible = True
                ' In single-player mode, the computer's move is started right here inside this
                ' handler, before the handler returns.
                If seul.Checked = True Then
                    If difficile.Checked = True Then
                        ' ordi is used when difficile is checked. simulemouse is set to 0 only
                        ' after the call returns.
                        ordi()
                        simulemouse = 0
                    Else
                        ' ordi2 is used for any other difficulty setting, followed by the same
                        ' reset of simulemouse.
                        ordi2()
                        simulemouse = 0
                    End If
                End If
            End If
        End If
    End Sub

End Class
