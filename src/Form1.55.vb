' Handles the release of the piece boulev2 on the board panel. When boulev2 sits in the top row
' (Top 12) of one of seven columns and the cell below it (same Left, Top 44) is free of all 28
' boulev and bouler pieces, and tour is 2, it slides boulev2 down one row. It then moves any of
' boulev8 to boulev14 found 30 pixels to its left in the top row into the slot boulev2 left.
' Columns are 96 pixels apart, from Left 36 to 612, and after the move the turn passes: tour
' becomes 1 and the red indicator replaces the green one.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on MouseUp of boulev2. Neither sender nor e is read, so the outcome depends only on
    ''' control positions and tour at the moment of release.
    ''' </summary>
    Private Sub boulev2_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles boulev2.MouseUpEvent


        ' The seven guard branches follow one pattern, one per column: boulev2 at Top 12 in that
        ' column, plus any piece at Top 44 in the same column, means the cell below is taken. In
        ' VB "And" binds tighter than "Or", so each "Left = x And Top = 44" pair is tested as a
        ' unit, and neither operator short-circuits, so every position is read. The column-36
        ' branch has an empty body but, like the Exit Sub branches, skips the Else block and ends
        ' the handler.
        If boulev2.Left = 36 And boulev2.Top = 12 And (boulev1.Left = 36 And boulev1.Top = 44 Or boulev2.Left = 36 And boulev2.Top = 44 Or boulev3.Left = 36 And boulev3.Top = 44 Or boulev4.Left = 36 And boulev4.Top = 44 Or boulev5.Left = 36 And boulev5.Top = 44 Or boulev6.Left = 36 And boulev6.Top = 44 Or boulev7.Left = 36 And boulev7.Top = 44 Or boulev8.Left = 36 And boulev8.Top = 44 Or boulev9.Left = 36 And boulev9.Top = 44 Or boulev10.Left = 36 And boulev10.Top = 44 Or boulev11.Left = 36 And boulev11.Top = 44 Or boulev12.Left = 36 And boulev12.Top = 44 Or boulev13.Left = 36 And boulev13.Top = 44 Or boulev14.Left = 36 And boulev14.Top = 44 Or bouler1.Left = 36 And bouler1.Top = 44 Or bouler2.Left = 36 And bouler2.Top = 44 Or bouler3.Left = 36 And bouler3.Top = 44 Or bouler4.Left = 36 And bouler4.Top = 44 Or bouler5.Left = 36 And bouler5.Top = 44 Or bouler6.Left = 36 And bouler6.Top = 44 Or bouler7.Left = 36 And bouler7.Top = 44 Or bouler8.Left = 36 And bouler8.Top = 44 Or bouler9.Left = 36 And bouler9.Top = 44 Or bouler10.Left = 36 And bouler10.Top = 44 Or bouler11.Left = 36 And bouler11.Top = 44 Or bouler12.Left = 36 And bouler12.Top = 44 Or bouler13.Left = 36 And bouler13.Top = 44 Or bouler14.Left = 36 And bouler14.Top = 44) Then

        ElseIf boulev2.Left = 132 And boulev2.Top = 12 And (boulev1.Left = 132 And boulev1.Top = 44 Or boulev2.Left = 132 And boulev2.Top = 44 Or boulev3.Left = 132 And boulev3.Top = 44 Or boulev4.Left = 132 And boulev4.Top = 44 Or boulev5.Left = 132 And boulev5.Top = 44 Or boulev6.Left = 132 And boulev6.Top = 44 Or boulev7.Left = 132 And boulev7.Top = 44 Or boulev8.Left = 132 And boulev8.Top = 44 Or boulev9.Left = 132 And boulev9.Top = 44 Or boulev10.Left = 132 And boulev10.Top = 44 Or boulev11.Left = 132 And boulev11.Top = 44 Or boulev12.Left = 132 And boulev12.Top = 44 Or boulev13.Left = 132 And boulev13.Top = 44 Or boulev14.Left = 132 And boulev14.Top = 44 Or bouler1.Left = 132 And bouler1.Top = 44 Or bouler2.Left = 132 And bouler2.Top = 44 Or bouler3.Left = 132 And bouler3.Top = 44 Or bouler4.Left = 132 And bouler4.Top = 44 Or bouler5.Left = 132 And bouler5.Top = 44 Or bouler6.Left = 132 And bouler6.Top = 44 Or bouler7.Left = 132 And bouler7.Top = 44 Or bouler8.Left = 132 And bouler8.Top = 44 Or bouler9.Left = 132 And bouler9.Top = 44 Or bouler10.Left = 132 And bouler10.Top = 44 Or bouler11.Left = 132 And bouler11.Top = 44 Or bouler12.Left = 132 And bouler12.Top = 44 Or bouler13.Left = 132 And bouler13.Top = 44 Or bouler14.Left = 132 And bouler14.Top = 44) Then
            ' Example: boulev2 at (132, 12) with bouler5 at (132, 44) lands here, so nothing moves
            ' and tour keeps its value.
            Exit Sub
        ElseIf boulev2.Left = 228 And boulev2.Top = 12 And (boulev1.Left = 228 And boulev1.Top = 44 Or boulev2.Left = 228 And boulev2.Top = 44 Or boulev3.Left = 228 And boulev3.Top = 44 Or boulev4.Left = 228 And boulev4.Top = 44 Or boulev5.Left = 228 And boulev5.Top = 44 Or boulev6.Left = 228 And boulev6.Top = 44 Or boulev7.Left = 228 And boulev7.Top = 44 Or boulev8.Left = 228 And boulev8.Top = 44 Or boulev9.Left = 228 And boulev9.Top = 44 Or boulev10.Left = 228 And boulev10.Top = 44 Or boulev11.Left = 228 And boulev11.Top = 44 Or boulev12.Left = 228 And boulev12.Top = 44 Or boulev13.Left = 228 And boulev13.Top = 44 Or boulev14.Left = 228 And boulev14.Top = 44 Or bouler1.Left = 228 And bouler1.Top = 44 Or bouler2.Left = 228 And bouler2.Top = 44 Or bouler3.Left = 228 And bouler3.Top = 44 Or bouler4.Left = 228 And bouler4.Top = 44 Or bouler5.Left = 228 And bouler5.Top = 44 Or bouler6.Left = 228 And bouler6.Top = 44 Or bouler7.Left = 228 And bouler7.Top = 44 Or bouler8.Left = 228 And bouler8.Top = 44 Or bouler9.Left = 228 And bouler9.Top = 44 Or bouler10.Left = 228 And bouler10.Top = 44 Or bouler11.Left = 228 And bouler11.Top = 44 Or bouler12.Left = 228 And bouler12.Top = 44 Or bouler13.Left = 228 And bouler13.Top = 44 Or bouler14.Left = 228 And bouler14.Top = 44) Then
            Exit Sub
        ElseIf boulev2.Left = 324 And boulev2.Top = 12 And (boulev1.Left = 324 And boulev1.Top = 44 Or boulev2.Left = 324 And boulev2.Top = 44 Or boulev3.Left = 324 And boulev3.Top = 44 Or boulev4.Left = 324 And boulev4.Top = 44 Or boulev5.Left = 324 And boulev5.Top = 44 Or boulev6.Left = 324 And boulev6.Top = 44 Or boulev7.Left = 324 And boulev7.Top = 44 Or boulev8.Left = 324 And boulev8.Top = 44 Or boulev9.Left = 324 And boulev9.Top = 44 Or boulev10.Left = 324 And boulev10.Top = 44 Or boulev11.Left = 324 And boulev11.Top = 44 Or boulev12.Left = 324 And boulev12.Top = 44 Or boulev13.Left = 324 And boulev13.Top = 44 Or boulev14.Left = 324 And boulev14.Top = 44 Or bouler1.Left = 324 And bouler1.Top = 44 Or bouler2.Left = 324 And bouler2.Top = 44 Or bouler3.Left = 324 And bouler3.Top = 44 Or bouler4.Left = 324 And bouler4.Top = 44 Or bouler5.Left = 324 And bouler5.Top = 44 Or bouler6.Left = 324 And bouler6.Top = 44 Or bouler7.Left = 324 And bouler7.Top = 44 Or bouler8.Left = 324 And bouler8.Top = 44 Or bouler9.Left = 324 And bouler9.Top = 44 Or bouler10.Left = 324 And bouler10.Top = 44 Or bouler11.Left = 324 And bouler11.Top = 44 Or bouler12.Left = 324 And bouler12.Top = 44 Or bouler13.Left = 324 And bouler13.Top = 44 Or bouler14.Left = 324 And bouler14.Top = 44) Then
            Exit Sub
        ElseIf boulev2.Left = 420 And boulev2.Top = 12 And (boulev1.Left = 420 And boulev1.Top = 44 Or boulev2.Left = 420 And boulev2.Top = 44 Or boulev3.Left = 420 And boulev3.Top = 44 Or boulev4.Left = 420 And boulev4.Top = 44 Or boulev5.Left = 420 And boulev5.Top = 44 Or boulev6.Left = 420 And boulev6.Top = 44 Or boulev7.Left = 420 And boulev7.Top = 44 Or boulev8.Left = 420 And boulev8.Top = 44 Or boulev9.Left = 420 And boulev9.Top = 44 Or boulev10.Left = 420 And boulev10.Top = 44 Or boulev11.Left = 420 And boulev11.Top = 44 Or boulev12.Left = 420 And boulev12.Top = 44 Or boulev13.Left = 420 And boulev13.Top = 44 Or boulev14.Left = 420 And boulev14.Top = 44 Or bouler1.Left = 420 And bouler1.Top = 44 Or bouler2.Left = 420 And bouler2.Top = 44 Or bouler3.Left = 420 And bouler3.Top = 44 Or bouler4.Left = 420 And bouler4.Top = 44 Or bouler5.Left = 420 And bouler5.Top = 44 Or bouler6.Left = 420 And bouler6.Top = 44 Or bouler7.Left = 420 And bouler7.Top = 44 Or bouler8.Left = 420 And bouler8.Top = 44 Or bouler9.Left = 420 And bouler9.Top = 44 Or bouler10.Left = 420 And bouler10.Top = 44 Or bouler11.Left = 420 And bouler11.Top = 44 Or bouler12.Left = 420 And bouler12.Top = 44 Or bouler13.Left = 420 And bouler13.Top = 44 Or bouler14.Left = 420 And bouler14.Top = 44) Then
            Exit Sub
        ElseIf boulev2.Left = 516 And boulev2.Top = 12 And (boulev1.Left = 516 And boulev1.Top = 44 Or boulev2.Left = 516 And boulev2.Top = 44 Or boulev3.Left = 516 And boulev3.Top = 44 Or boulev4.Left = 516 And boulev4.Top = 44 Or boulev5.Left = 516 And boulev5.Top = 44 Or boulev6.Left = 516 And boulev6.Top = 44 Or boulev7.Left = 516 And boulev7.Top = 44 Or boulev8.Left = 516 And boulev8.Top = 44 Or boulev9.Left = 516 And boulev9.Top = 44 Or boulev10.Left = 516 And boulev10.Top = 44 Or boulev11.Left = 516 And boulev11.Top = 44 Or boulev12.Left = 516 And boulev12.Top = 44 Or boulev13.Left = 516 And boulev13.Top = 44 Or boulev14.Left = 516 And boulev14.Top = 44 Or bouler1.Left = 516 And bouler1.Top = 44 Or bouler2.Left = 516 And bouler2.Top = 44 Or bouler3.Left = 516 And bouler3.Top = 44 Or bouler4.Left = 516 And bouler4.Top = 44 Or bouler5.Left = 516 And bouler5.Top = 44 Or bouler6.Left = 516 And bouler6.Top = 44 Or bouler7.Left = 516 And bouler7.Top = 44 Or bouler8.Left = 516 And bouler8.Top = 44 Or bouler9.Left = 516 And bouler9.Top = 44 Or bouler10.Left = 516 And bouler10.Top = 44 Or bouler11.Left = 516 And bouler11.Top = 44 Or bouler12.Left = 516 And bouler12.Top = 44 Or bouler13.Left = 516 And bouler13.Top = 44 Or bouler14.Left = 516 And bouler14.Top = 44) Then
            Exit Sub
        ElseIf boulev2.Left = 612 And boulev2.Top = 12 And (boulev1.Left = 612 And boulev1.Top = 44 Or boulev2.Left = 612 And boulev2.Top = 44 Or boulev3.Left = 612 And boulev3.Top = 44 Or boulev4.Left = 612 And boulev4.Top = 44 Or boulev5.Left = 612 And boulev5.Top = 44 Or boulev6.Left = 612 And boulev6.Top = 44 Or boulev7.Left = 612 And boulev7.Top = 44 Or boulev8.Left = 612 And boulev8.Top = 44 Or boulev9.Left = 612 And boulev9.Top = 44 Or boulev10.Left = 612 And boulev10.Top = 44 Or boulev11.Left = 612 And boulev11.Top = 44 Or boulev12.Left = 612 And boulev12.Top = 44 Or boulev13.Left = 612 And boulev13.Top = 44 Or boulev14.Left = 612 And boulev14.Top = 44 Or bouler1.Left = 612 And bouler1.Top = 44 Or bouler2.Left = 612 And bouler2.Top = 44 Or bouler3.Left = 612 And bouler3.Top = 44 Or bouler4.Left = 612 And bouler4.Top = 44 Or bouler5.Left = 612 And bouler5.Top = 44 Or bouler6.Left = 612 And bouler6.Top = 44 Or bouler7.Left = 612 And bouler7.Top = 44 Or bouler8.Left = 612 And bouler8.Top = 44 Or bouler9.Left = 612 And bouler9.Top = 44 Or bouler10.Left = 612 And bouler10.Top = 44 Or bouler11.Left = 612 And bouler11.Top = 44 Or bouler12.Left = 612 And bouler12.Top = 44 Or bouler13.Left = 612 And bouler13.Top = 44 Or bouler14.Left = 612 And bouler14.Top = 44) Then
            ' A boulev2 that is not in the top row, or is in a Left outside these seven columns,
            ' matches no guard and reaches the Else block, where the inner check rejects it as
            ' well, so nothing moves.
            Exit Sub
        Else


            ' Only tour 2 lets boulev2 move. With tour 1 or any other value the release is
            ' ignored.
            If tour = 2 Then
                ' Repeats the seven-column test through Location, which equals Left/Top. It passes
                ' exactly when boulev2 is in the top row of a column whose lower cell the guards
                ' found empty.
                If boulev2.Location.X = 132 And boulev2.Location.Y = 12 Or boulev2.Location.X = 36 And boulev2.Location.Y = 12 Or boulev2.Location.X = 228 And boulev2.Location.Y = 12 Or boulev2.Location.X = 324 And boulev2.Location.Y = 12 Or boulev2.Location.X = 420 And boulev2.Location.Y = 12 Or boulev2.Location.X = 516 And boulev2.Location.Y = 12 Or boulev2.Location.X = 612 And boulev2.Location.Y = 12 Then
                    ' Both valtimer1 and sec are set to 0 on every successful move, before the
                    ' animation starts.
                    valtimer1 = 0
                    sec = valtimer1
                    ' The loop bounds are evaluated once at loop start, so raising Top inside the
                    ' loop does not extend it. From Top 12 it assigns 12 through 44, 33 steps,
                    ' leaving boulev2 at Top 44, one row down.
                    For i = boulev2.Top To boulev2.Top + 32
                        boulev2.Top = i
                        ' Bringing it to the front on every step keeps it drawn above overlapping
                        ' pieces while it slides.
                        boulev2.BringToFront()
                    Next
                    ' Only boulev8 to boulev14 are candidates to fill the top-row slot boulev2
                    ' just left. Other pieces are never shifted here.
                    For i = 8 To 14
                        ' bouler here holds a control name as text, such as "boulev8". It is
                        ' compared against Name, not used as a control.
                        bouler = "boulev" & i

                        ' Only controls directly inside Panel1 are searched, so a piece placed in
                        ' another container would not be found.
                        For Each boule In Panel1.Controls
                            If boule.Name = bouler Then
                                ' The drop does not change Left, so this looks for a piece at Top
                                ' 12 exactly 30 pixels left of boulev2's column. Example: boulev2
                                ' dropped at Left 132 matches a piece at (102, 12).
                                If boule.Left = boulev2.Left - 30 And boule.Top = 12 Then

                                    ' As with the drop, the bounds are fixed at loop start. From
                                    ' 102 it assigns 102 through 132, ending exactly at boulev2's
                                    ' former top-row position.
                                    For j = boule.Left To boule.Left + 30

                                        boule.Left = j
                                        boule.BringToFront()
                                    Next
                                End If

                            End If
                        Next


                    Next

                    ' Hands the turn over. Another release on boulev2 now fails the tour check
                    ' until tour is 2 again.
                    tour = 1
                    ' Showing the red indicator and hiding the green one makes the board reflect
                    ' that tour is now 1.
                    boulerouge.Visible = True
                    bouleverte.Visible = False
                End If
            End If
        End If

    End Sub

End Class
