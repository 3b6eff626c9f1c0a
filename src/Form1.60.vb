' Handles the mouse being released over the piece boulev7, a transparent-picture control on
' Panel1. The seven cells it can occupy in the top row all have Top 12, and their Left values step
' by 96 from 36 to 612. If boulev7 sits in one of these cells and any boulev or bouler piece
' already has the same Left with Top 44, the release does nothing. Otherwise, when tour is 2 and
' boulev7 is in a top-row cell, it clears the timer values and slides boulev7 down to Top 44. It
' then shifts any boulev8 to boulev14 piece lying 30 pixels to its left in the top row into its
' column, sets tour to 1 and swaps the two indicator controls. Positions are compared as exact
' pixel values, so a piece that is off by even one pixel matches no case.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each ElseIf tests one column: boulev7 must be at that column's Left with Top 12, and some
    ''' piece must be at the same Left with Top 44. These branches are empty, so a piece in the cell
    ''' below blocks the move. boulev7 appears in its own list but can never match there, because
    ''' that test needs Top 44 while the outer test needs Top 12. In VB, And binds tighter than Or,
    ''' so each position pair groups correctly without extra parentheses.
    ''' </summary>
    Private Sub boulev7_mouseUpEvent(sender As Object, e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles boulev7.MouseUpEvent
        ' mouseup 
        If boulev7.Left = 36 And boulev7.Top = 12 And (boulev1.Left = 36 And boulev1.Top = 44 Or boulev2.Left = 36 And boulev2.Top = 44 Or boulev3.Left = 36 And boulev3.Top = 44 Or boulev4.Left = 36 And boulev4.Top = 44 Or boulev5.Left = 36 And boulev5.Top = 44 Or boulev6.Left = 36 And boulev6.Top = 44 Or boulev7.Left = 36 And boulev7.Top = 44 Or boulev8.Left = 36 And boulev8.Top = 44 Or boulev9.Left = 36 And boulev9.Top = 44 Or boulev10.Left = 36 And boulev10.Top = 44 Or boulev11.Left = 36 And boulev11.Top = 44 Or boulev12.Left = 36 And boulev12.Top = 44 Or boulev13.Left = 36 And boulev13.Top = 44 Or boulev14.Left = 36 And boulev14.Top = 44 Or bouler1.Left = 36 And bouler1.Top = 44 Or bouler2.Left = 36 And bouler2.Top = 44 Or bouler3.Left = 36 And bouler3.Top = 44 Or bouler4.Left = 36 And bouler4.Top = 44 Or bouler5.Left = 36 And bouler5.Top = 44 Or bouler6.Left = 36 And bouler6.Top = 44 Or bouler7.Left = 36 And bouler7.Top = 44 Or bouler8.Left = 36 And bouler8.Top = 44 Or bouler9.Left = 36 And bouler9.Top = 44 Or bouler10.Left = 36 And bouler10.Top = 44 Or bouler11.Left = 36 And bouler11.Top = 44 Or bouler12.Left = 36 And bouler12.Top = 44 Or bouler13.Left = 36 And bouler13.Top = 44 Or bouler14.Left = 36 And bouler14.Top = 44) Then
        ElseIf boulev7.Left = 132 And boulev7.Top = 12 And (boulev1.Left = 132 And boulev1.Top = 44 Or boulev2.Left = 132 And boulev2.Top = 44 Or boulev3.Left = 132 And boulev3.Top = 44 Or boulev4.Left = 132 And boulev4.Top = 44 Or boulev5.Left = 132 And boulev5.Top = 44 Or boulev6.Left = 132 And boulev6.Top = 44 Or boulev7.Left = 132 And boulev7.Top = 44 Or boulev8.Left = 132 And boulev8.Top = 44 Or boulev9.Left = 132 And boulev9.Top = 44 Or boulev10.Left = 132 And boulev10.Top = 44 Or boulev11.Left = 132 And boulev11.Top = 44 Or boulev12.Left = 132 And boulev12.Top = 44 Or boulev13.Left = 132 And boulev13.Top = 44 Or boulev14.Left = 132 And boulev14.Top = 44 Or bouler1.Left = 132 And bouler1.Top = 44 Or bouler2.Left = 132 And bouler2.Top = 44 Or bouler3.Left = 132 And bouler3.Top = 44 Or bouler4.Left = 132 And bouler4.Top = 44 Or bouler5.Left = 132 And bouler5.Top = 44 Or bouler6.Left = 132 And bouler6.Top = 44 Or bouler7.Left = 132 And bouler7.Top = 44 Or bouler8.Left = 132 And bouler8.Top = 44 Or bouler9.Left = 132 And bouler9.Top = 44 Or bouler10.Left = 132 And bouler10.Top = 44 Or bouler11.Left = 132 And bouler11.Top = 44 Or bouler12.Left = 132 And bouler12.Top = 44 Or bouler13.Left = 132 And bouler13.Top = 44 Or bouler14.Left = 132 And bouler14.Top = 44) Then
        ElseIf boulev7.Left = 228 And boulev7.Top = 12 And (boulev1.Left = 228 And boulev1.Top = 44 Or boulev2.Left = 228 And boulev2.Top = 44 Or boulev3.Left = 228 And boulev3.Top = 44 Or boulev4.Left = 228 And boulev4.Top = 44 Or boulev5.Left = 228 And boulev5.Top = 44 Or boulev6.Left = 228 And boulev6.Top = 44 Or boulev7.Left = 228 And boulev7.Top = 44 Or boulev8.Left = 228 And boulev8.Top = 44 Or boulev9.Left = 228 And boulev9.Top = 44 Or boulev10.Left = 228 And boulev10.Top = 44 Or boulev11.Left = 228 And boulev11.Top = 44 Or boulev12.Left = 228 And boulev12.Top = 44 Or boulev13.Left = 228 And boulev13.Top = 44 Or boulev14.Left = 228 And boulev14.Top = 44 Or bouler1.Left = 228 And bouler1.Top = 44 Or bouler2.Left = 228 And bouler2.Top = 44 Or bouler3.Left = 228 And bouler3.Top = 44 Or bouler4.Left = 228 And bouler4.Top = 44 Or bouler5.Left = 228 And bouler5.Top = 44 Or bouler6.Left = 228 And bouler6.Top = 44 Or bouler7.Left = 228 And bouler7.Top = 44 Or bouler8.Left = 228 And bouler8.Top = 44 Or bouler9.Left = 228 And bouler9.Top = 44 Or bouler10.Left = 228 And bouler10.Top = 44 Or bouler11.Left = 228 And bouler11.Top = 44 Or bouler12.Left = 228 And bouler12.Top = 44 Or bouler13.Left = 228 And bouler13.Top = 44 Or bouler14.Left = 228 And bouler14.Top = 44) Then
        ElseIf boulev7.Left = 324 And boulev7.Top = 12 And (boulev1.Left = 324 And boulev1.Top = 44 Or boulev2.Left = 324 And boulev2.Top = 44 Or boulev3.Left = 324 And boulev3.Top = 44 Or boulev4.Left = 324 And boulev4.Top = 44 Or boulev5.Left = 324 And boulev5.Top = 44 Or boulev6.Left = 324 And boulev6.Top = 44 Or boulev7.Left = 324 And boulev7.Top = 44 Or boulev8.Left = 324 And boulev8.Top = 44 Or boulev9.Left = 324 And boulev9.Top = 44 Or boulev10.Left = 324 And boulev10.Top = 44 Or boulev11.Left = 324 And boulev11.Top = 44 Or boulev12.Left = 324 And boulev12.Top = 44 Or boulev13.Left = 324 And boulev13.Top = 44 Or boulev14.Left = 324 And boulev14.Top = 44 Or bouler1.Left = 324 And bouler1.Top = 44 Or bouler2.Left = 324 And bouler2.Top = 44 Or bouler3.Left = 324 And bouler3.Top = 44 Or bouler4.Left = 324 And bouler4.Top = 44 Or bouler5.Left = 324 And bouler5.Top = 44 Or bouler6.Left = 324 And bouler6.Top = 44 Or bouler7.Left = 324 And bouler7.Top = 44 Or bouler8.Left = 324 And bouler8.Top = 44 Or bouler9.Left = 324 And bouler9.Top = 44 Or bouler10.Left = 324 And bouler10.Top = 44 Or bouler11.Left = 324 And bouler11.Top = 44 Or bouler12.Left = 324 And bouler12.Top = 44 Or bouler13.Left = 324 And bouler13.Top = 44 Or bouler14.Left = 324 And bouler14.Top = 44) Then
        ElseIf boulev7.Left = 420 And boulev7.Top = 12 And (boulev1.Left = 420 And boulev1.Top = 44 Or boulev2.Left = 420 And boulev2.Top = 44 Or boulev3.Left = 420 And boulev3.Top = 44 Or boulev4.Left = 420 And boulev4.Top = 44 Or boulev5.Left = 420 And boulev5.Top = 44 Or boulev6.Left = 420 And boulev6.Top = 44 Or boulev7.Left = 420 And boulev7.Top = 44 Or boulev8.Left = 420 And boulev8.Top = 44 Or boulev9.Left = 420 And boulev9.Top = 44 Or boulev10.Left = 420 And boulev10.Top = 44 Or boulev11.Left = 420 And boulev11.Top = 44 Or boulev12.Left = 420 And boulev12.Top = 44 Or boulev13.Left = 420 And boulev13.Top = 44 Or boulev14.Left = 420 And boulev14.Top = 44 Or bouler1.Left = 420 And bouler1.Top = 44 Or bouler2.Left = 420 And bouler2.Top = 44 Or bouler3.Left = 420 And bouler3.Top = 44 Or bouler4.Left = 420 And bouler4.Top = 44 Or bouler5.Left = 420 And bouler5.Top = 44 Or bouler6.Left = 420 And bouler6.Top = 44 Or bouler7.Left = 420 And bouler7.Top = 44 Or bouler8.Left = 420 And bouler8.Top = 44 Or bouler9.Left = 420 And bouler9.Top = 44 Or bouler10.Left = 420 And bouler10.Top = 44 Or bouler11.Left = 420 And bouler11.Top = 44 Or bouler12.Left = 420 And bouler12.Top = 44 Or bouler13.Left = 420 And bouler13.Top = 44 Or bouler14.Left = 420 And bouler14.Top = 44) Then
        ElseIf boulev7.Left = 516 And boulev7.Top = 12 And (boulev1.Left = 516 And boulev1.Top = 44 Or boulev2.Left = 516 And boulev2.Top = 44 Or boulev3.Left = 516 And boulev3.Top = 44 Or boulev4.Left = 516 And boulev4.Top = 44 Or boulev5.Left = 516 And boulev5.Top = 44 Or boulev6.Left = 516 And boulev6.Top = 44 Or boulev7.Left = 516 And boulev7.Top = 44 Or boulev8.Left = 516 And boulev8.Top = 44 Or boulev9.Left = 516 And boulev9.Top = 44 Or boulev10.Left = 516 And boulev10.Top = 44 Or boulev11.Left = 516 And boulev11.Top = 44 Or boulev12.Left = 516 And boulev12.Top = 44 Or boulev13.Left = 516 And boulev13.Top = 44 Or boulev14.Left = 516 And boulev14.Top = 44 Or bouler1.Left = 516 And bouler1.Top = 44 Or bouler2.Left = 516 And bouler2.Top = 44 Or bouler3.Left = 516 And bouler3.Top = 44 Or bouler4.Left = 516 And bouler4.Top = 44 Or bouler5.Left = 516 And bouler5.Top = 44 Or bouler6.Left = 516 And bouler6.Top = 44 Or bouler7.Left = 516 And bouler7.Top = 44 Or bouler8.Left = 516 And bouler8.Top = 44 Or bouler9.Left = 516 And bouler9.Top = 44 Or bouler10.Left = 516 And bouler10.Top = 44 Or bouler11.Left = 516 And bouler11.Top = 44 Or bouler12.Left = 516 And bouler12.Top = 44 Or bouler13.Left = 516 And bouler13.Top = 44 Or bouler14.Left = 516 And bouler14.Top = 44) Then
        ElseIf boulev7.Left = 612 And boulev7.Top = 12 And (boulev1.Left = 612 And boulev1.Top = 44 Or boulev2.Left = 612 And boulev2.Top = 44 Or boulev3.Left = 612 And boulev3.Top = 44 Or boulev4.Left = 612 And boulev4.Top = 44 Or boulev5.Left = 612 And boulev5.Top = 44 Or boulev6.Left = 612 And boulev6.Top = 44 Or boulev7.Left = 612 And boulev7.Top = 44 Or boulev8.Left = 612 And boulev8.Top = 44 Or boulev9.Left = 612 And boulev9.Top = 44 Or boulev10.Left = 612 And boulev10.Top = 44 Or boulev11.Left = 612 And boulev11.Top = 44 Or boulev12.Left = 612 And boulev12.Top = 44 Or boulev13.Left = 612 And boulev13.Top = 44 Or boulev14.Left = 612 And boulev14.Top = 44 Or bouler1.Left = 612 And bouler1.Top = 44 Or bouler2.Left = 612 And bouler2.Top = 44 Or bouler3.Left = 612 And bouler3.Top = 44 Or bouler4.Left = 612 And bouler4.Top = 44 Or bouler5.Left = 612 And bouler5.Top = 44 Or bouler6.Left = 612 And bouler6.Top = 44 Or bouler7.Left = 612 And bouler7.Top = 44 Or bouler8.Left = 612 And bouler8.Top = 44 Or bouler9.Left = 612 And bouler9.Top = 44 Or bouler10.Left = 612 And bouler10.Top = 44 Or bouler11.Left = 612 And bouler11.Top = 44 Or bouler12.Left = 612 And bouler12.Top = 44 Or bouler13.Left = 612 And bouler13.Top = 44 Or bouler14.Left = 612 And bouler14.Top = 44) Then
        Else
            ' This branch runs whenever the release is not blocked, including releases outside the
            ' top row or while tour is not 2. In those cases nothing happens.
            ' mouseup'mouseup
            If tour = 2 Then
                ' Checks the same seven top-row cells through Location rather than Left and Top.
                ' If boulev7 was released anywhere outside the top row, this test fails and the
                ' release changes nothing.
                If boulev7.Location.X = 132 And boulev7.Location.Y = 12 Or boulev7.Location.X = 36 And boulev7.Location.Y = 12 Or boulev7.Location.X = 228 And boulev7.Location.Y = 12 Or boulev7.Location.X = 324 And boulev7.Location.Y = 12 Or boulev7.Location.X = 420 And boulev7.Location.Y = 12 Or boulev7.Location.X = 516 And boulev7.Location.Y = 12 Or boulev7.Location.X = 612 And boulev7.Location.Y = 12 Then
                    ' Resets the timer counter before the move starts.
                    valtimer1 = 0
                    ' sec receives the value 0 just stored in valtimer1, so both counters start
                    ' from zero after a valid move.
                    sec = valtimer1
                    ' The loop's end bound is computed once, when the loop starts. Starting from
                    ' Top 12, the piece therefore steps through 12 to 44 one pixel at a time and
                    ' stops at Top 44, the same row the blocking test checks.
                    For i = boulev7.Top To boulev7.Top + 32
                        boulev7.Top = i
                        ' Bringing the piece to the front on every step keeps it drawn above any
                        ' overlapping controls while it slides.
                        boulev7.BringToFront()
                    Next i
                    ' Only boulev8 through boulev14 are looked up here. boulev1 to boulev7 and all
                    ' bouler pieces are never shifted by this step.
                    For i = 8 To 14
                        ' Builds the name to search for, for example "boulev8" when i is 8.
                        bouler = ("boulev" & i)
                        ' Scans only the controls placed directly in Panel1. The piece is known
                        ' here only by its built name, so it is found by comparing Name.
                        For Each boule In Panel1.Controls
                            If boule.Name = bouler Then
                                ' Selects a piece in the top row that sits exactly 30 pixels to
                                ' the left of boulev7. boulev7's Left is unchanged by the drop, so
                                ' this uses its original column. Example: with boulev7 at Left
                                ' 132, a piece at Left 102 and Top 12 matches.
                                If boule.Left = boulev7.Left - 30 And boule.Top = 12 Then
                                    ' Both bounds are fixed when the loop starts, so the piece
                                    ' moves right one pixel per step and ends 30 pixels further
                                    ' right, in boulev7's column. In the example above it moves
                                    ' from 102 to 132.
                                    For j = boule.Left To boule.Left + 30
                                        boule.Left = j
                                        ' Keeps the sliding piece drawn on top, just as the
                                        ' downward slide does.
                                        boule.BringToFront()
                                    Next j
                                End If

                            End If
                        Next
                    Next i
                    ' Once tour is 1, a further release of boulev7 fails the tour = 2 test and
                    ' does nothing until tour is 2 again.
                    tour = 1
                    ' Shows boulerouge and hides bouleverte, so after this move only the first
                    ' indicator is visible.
                    boulerouge.Visible = True
                    bouleverte.Visible = False
                End If
            End If

        End If

    End Sub


End Class
