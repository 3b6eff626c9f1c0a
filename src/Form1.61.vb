

' Handles the mouse-up on the boulev8 picture control, letting it drop one row from the top row of
' a seven-column board when the slot below is free and tour is 2. Columns are told apart by exact
' Left values 36, 132, 228, 324, 420, 516 and 612, which are 96 pixels apart. Rows are told apart
' by Top, with 12 as the top row and 44 as the row under it. The move reads the positions of all
' 28 boulev and bouler controls, and on success it resets valtimer1 and sec, sets tour to 1 and
' swaps which of boulerouge and bouleverte is visible. Every test compares exact pixel values, so
' a control placed even one pixel off a slot counts as being in no column.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

   ''' <summary>
   ''' Runs on every mouse-up of boulev8, wherever the control is; the If/ElseIf chain decides
   ''' whether anything happens. The event arguments are never read, so the outcome depends only on
   ''' control positions and on tour.
   ''' </summary>
   Private Sub boulev8_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles boulev8.MouseUpEvent


        ' Each of the seven branches covers one column: when boulev8 sits at Top 12 in that column
        ' and any of the 28 controls has the same Left at Top 44, the branch body is empty, so the
        ' click is ignored and nothing moves. And binds tighter than Or, so each Left/Top pair
        ' inside the parentheses acts as one test, and because these operators do not
        ' short-circuit, all 56 comparisons are evaluated. Example: boulev8 at (228, 12) with
        ' bouler3 at (228, 44) matches the third branch and leaves the board unchanged.
        If boulev8.Left = 36 And boulev8.Top = 12 And (boulev1.Left = 36 And boulev1.Top = 44 Or boulev2.Left = 36 And boulev2.Top = 44 Or boulev3.Left = 36 And boulev3.Top = 44 Or boulev4.Left = 36 And boulev4.Top = 44 Or boulev5.Left = 36 And boulev5.Top = 44 Or boulev6.Left = 36 And boulev6.Top = 44 Or boulev7.Left = 36 And boulev7.Top = 44 Or boulev8.Left = 36 And boulev8.Top = 44 Or boulev9.Left = 36 And boulev9.Top = 44 Or boulev10.Left = 36 And boulev10.Top = 44 Or boulev11.Left = 36 And boulev11.Top = 44 Or boulev12.Left = 36 And boulev12.Top = 44 Or boulev13.Left = 36 And boulev13.Top = 44 Or boulev14.Left = 36 And boulev14.Top = 44 Or bouler1.Left = 36 And bouler1.Top = 44 Or bouler2.Left = 36 And bouler2.Top = 44 Or bouler3.Left = 36 And bouler3.Top = 44 Or bouler4.Left = 36 And bouler4.Top = 44 Or bouler5.Left = 36 And bouler5.Top = 44 Or bouler6.Left = 36 And bouler6.Top = 44 Or bouler7.Left = 36 And bouler7.Top = 44 Or bouler8.Left = 36 And bouler8.Top = 44 Or bouler9.Left = 36 And bouler9.Top = 44 Or bouler10.Left = 36 And bouler10.Top = 44 Or bouler11.Left = 36 And bouler11.Top = 44 Or bouler12.Left = 36 And bouler12.Top = 44 Or bouler13.Left = 36 And bouler13.Top = 44 Or bouler14.Left = 36 And bouler14.Top = 44) Then

        ElseIf boulev8.Left = 132 And boulev8.Top = 12 And (boulev1.Left = 132 And boulev1.Top = 44 Or boulev2.Left = 132 And boulev2.Top = 44 Or boulev3.Left = 132 And boulev3.Top = 44 Or boulev4.Left = 132 And boulev4.Top = 44 Or boulev5.Left = 132 And boulev5.Top = 44 Or boulev6.Left = 132 And boulev6.Top = 44 Or boulev7.Left = 132 And boulev7.Top = 44 Or boulev8.Left = 132 And boulev8.Top = 44 Or boulev9.Left = 132 And boulev9.Top = 44 Or boulev10.Left = 132 And boulev10.Top = 44 Or boulev11.Left = 132 And boulev11.Top = 44 Or boulev12.Left = 132 And boulev12.Top = 44 Or boulev13.Left = 132 And boulev13.Top = 44 Or boulev14.Left = 132 And boulev14.Top = 44 Or bouler1.Left = 132 And bouler1.Top = 44 Or bouler2.Left = 132 And bouler2.Top = 44 Or bouler3.Left = 132 And bouler3.Top = 44 Or bouler4.Left = 132 And bouler4.Top = 44 Or bouler5.Left = 132 And bouler5.Top = 44 Or bouler6.Left = 132 And bouler6.Top = 44 Or bouler7.Left = 132 And bouler7.Top = 44 Or bouler8.Left = 132 And bouler8.Top = 44 Or bouler9.Left = 132 And bouler9.Top = 44 Or bouler10.Left = 132 And bouler10.Top = 44 Or bouler11.Left = 132 And bouler11.Top = 44 Or bouler12.Left = 132 And bouler12.Top = 44 Or bouler13.Left = 132 And bouler13.Top = 44 Or bouler14.Left = 132 And bouler14.Top = 44) Then

        ElseIf boulev8.Left = 228 And boulev8.Top = 12 And (boulev1.Left = 228 And boulev1.Top = 44 Or boulev2.Left = 228 And boulev2.Top = 44 Or boulev3.Left = 228 And boulev3.Top = 44 Or boulev4.Left = 228 And boulev4.Top = 44 Or boulev5.Left = 228 And boulev5.Top = 44 Or boulev6.Left = 228 And boulev6.Top = 44 Or boulev7.Left = 228 And boulev7.Top = 44 Or boulev8.Left = 228 And boulev8.Top = 44 Or boulev9.Left = 228 And boulev9.Top = 44 Or boulev10.Left = 228 And boulev10.Top = 44 Or boulev11.Left = 228 And boulev11.Top = 44 Or boulev12.Left = 228 And boulev12.Top = 44 Or boulev13.Left = 228 And boulev13.Top = 44 Or boulev14.Left = 228 And boulev14.Top = 44 Or bouler1.Left = 228 And bouler1.Top = 44 Or bouler2.Left = 228 And bouler2.Top = 44 Or bouler3.Left = 228 And bouler3.Top = 44 Or bouler4.Left = 228 And bouler4.Top = 44 Or bouler5.Left = 228 And bouler5.Top = 44 Or bouler6.Left = 228 And bouler6.Top = 44 Or bouler7.Left = 228 And bouler7.Top = 44 Or bouler8.Left = 228 And bouler8.Top = 44 Or bouler9.Left = 228 And bouler9.Top = 44 Or bouler10.Left = 228 And bouler10.Top = 44 Or bouler11.Left = 228 And bouler11.Top = 44 Or bouler12.Left = 228 And bouler12.Top = 44 Or bouler13.Left = 228 And bouler13.Top = 44 Or bouler14.Left = 228 And bouler14.Top = 44) Then

        ElseIf boulev8.Left = 324 And boulev8.Top = 12 And (boulev1.Left = 324 And boulev1.Top = 44 Or boulev2.Left = 324 And boulev2.Top = 44 Or boulev3.Left = 324 And boulev3.Top = 44 Or boulev4.Left = 324 And boulev4.Top = 44 Or boulev5.Left = 324 And boulev5.Top = 44 Or boulev6.Left = 324 And boulev6.Top = 44 Or boulev7.Left = 324 And boulev7.Top = 44 Or boulev8.Left = 324 And boulev8.Top = 44 Or boulev9.Left = 324 And boulev9.Top = 44 Or boulev10.Left = 324 And boulev10.Top = 44 Or boulev11.Left = 324 And boulev11.Top = 44 Or boulev12.Left = 324 And boulev12.Top = 44 Or boulev13.Left = 324 And boulev13.Top = 44 Or boulev14.Left = 324 And boulev14.Top = 44 Or bouler1.Left = 324 And bouler1.Top = 44 Or bouler2.Left = 324 And bouler2.Top = 44 Or bouler3.Left = 324 And bouler3.Top = 44 Or bouler4.Left = 324 And bouler4.Top = 44 Or bouler5.Left = 324 And bouler5.Top = 44 Or bouler6.Left = 324 And bouler6.Top = 44 Or bouler7.Left = 324 And bouler7.Top = 44 Or bouler8.Left = 324 And bouler8.Top = 44 Or bouler9.Left = 324 And bouler9.Top = 44 Or bouler10.Left = 324 And bouler10.Top = 44 Or bouler11.Left = 324 And bouler11.Top = 44 Or bouler12.Left = 324 And bouler12.Top = 44 Or bouler13.Left = 324 And bouler13.Top = 44 Or bouler14.Left = 324 And bouler14.Top = 44) Then

        ElseIf boulev8.Left = 420 And boulev8.Top = 12 And (boulev1.Left = 420 And boulev1.Top = 44 Or boulev2.Left = 420 And boulev2.Top = 44 Or boulev3.Left = 420 And boulev3.Top = 44 Or boulev4.Left = 420 And boulev4.Top = 44 Or boulev5.Left = 420 And boulev5.Top = 44 Or boulev6.Left = 420 And boulev6.Top = 44 Or boulev7.Left = 420 And boulev7.Top = 44 Or boulev8.Left = 420 And boulev8.Top = 44 Or boulev9.Left = 420 And boulev9.Top = 44 Or boulev10.Left = 420 And boulev10.Top = 44 Or boulev11.Left = 420 And boulev11.Top = 44 Or boulev12.Left = 420 And boulev12.Top = 44 Or boulev13.Left = 420 And boulev13.Top = 44 Or boulev14.Left = 420 And boulev14.Top = 44 Or bouler1.Left = 420 And bouler1.Top = 44 Or bouler2.Left = 420 And bouler2.Top = 44 Or bouler3.Left = 420 And bouler3.Top = 44 Or bouler4.Left = 420 And bouler4.Top = 44 Or bouler5.Left = 420 And bouler5.Top = 44 Or bouler6.Left = 420 And bouler6.Top = 44 Or bouler7.Left = 420 And bouler7.Top = 44 Or bouler8.Left = 420 And bouler8.Top = 44 Or bouler9.Left = 420 And bouler9.Top = 44 Or bouler10.Left = 420 And bouler10.Top = 44 Or bouler11.Left = 420 And bouler11.Top = 44 Or bouler12.Left = 420 And bouler12.Top = 44 Or bouler13.Left = 420 And bouler13.Top = 44 Or bouler14.Left = 420 And bouler14.Top = 44) Then

        ElseIf boulev8.Left = 516 And boulev8.Top = 12 And (boulev1.Left = 516 And boulev1.Top = 44 Or boulev2.Left = 516 And boulev2.Top = 44 Or boulev3.Left = 516 And boulev3.Top = 44 Or boulev4.Left = 516 And boulev4.Top = 44 Or boulev5.Left = 516 And boulev5.Top = 44 Or boulev6.Left = 516 And boulev6.Top = 44 Or boulev7.Left = 516 And boulev7.Top = 44 Or boulev8.Left = 516 And boulev8.Top = 44 Or boulev9.Left = 516 And boulev9.Top = 44 Or boulev10.Left = 516 And boulev10.Top = 44 Or boulev11.Left = 516 And boulev11.Top = 44 Or boulev12.Left = 516 And boulev12.Top = 44 Or boulev13.Left = 516 And boulev13.Top = 44 Or boulev14.Left = 516 And boulev14.Top = 44 Or bouler1.Left = 516 And bouler1.Top = 44 Or bouler2.Left = 516 And bouler2.Top = 44 Or bouler3.Left = 516 And bouler3.Top = 44 Or bouler4.Left = 516 And bouler4.Top = 44 Or bouler5.Left = 516 And bouler5.Top = 44 Or bouler6.Left = 516 And bouler6.Top = 44 Or bouler7.Left = 516 And bouler7.Top = 44 Or bouler8.Left = 516 And bouler8.Top = 44 Or bouler9.Left = 516 And bouler9.Top = 44 Or bouler10.Left = 516 And bouler10.Top = 44 Or bouler11.Left = 516 And bouler11.Top = 44 Or bouler12.Left = 516 And bouler12.Top = 44 Or bouler13.Left = 516 And bouler13.Top = 44 Or bouler14.Left = 516 And bouler14.Top = 44) Then

        ElseIf boulev8.Left = 612 And boulev8.Top = 12 And (boulev1.Left = 612 And boulev1.Top = 44 Or boulev2.Left = 612 And boulev2.Top = 44 Or boulev3.Left = 612 And boulev3.Top = 44 Or boulev4.Left = 612 And boulev4.Top = 44 Or boulev5.Left = 612 And boulev5.Top = 44 Or boulev6.Left = 612 And boulev6.Top = 44 Or boulev7.Left = 612 And boulev7.Top = 44 Or boulev8.Left = 612 And boulev8.Top = 44 Or boulev9.Left = 612 And boulev9.Top = 44 Or boulev10.Left = 612 And boulev10.Top = 44 Or boulev11.Left = 612 And boulev11.Top = 44 Or boulev12.Left = 612 And boulev12.Top = 44 Or boulev13.Left = 612 And boulev13.Top = 44 Or boulev14.Left = 612 And boulev14.Top = 44 Or bouler1.Left = 612 And bouler1.Top = 44 Or bouler2.Left = 612 And bouler2.Top = 44 Or bouler3.Left = 612 And bouler3.Top = 44 Or bouler4.Left = 612 And bouler4.Top = 44 Or bouler5.Left = 612 And bouler5.Top = 44 Or bouler6.Left = 612 And bouler6.Top = 44 Or bouler7.Left = 612 And bouler7.Top = 44 Or bouler8.Left = 612 And bouler8.Top = 44 Or bouler9.Left = 612 And bouler9.Top = 44 Or bouler10.Left = 612 And bouler10.Top = 44 Or bouler11.Left = 612 And bouler11.Top = 44 Or bouler12.Left = 612 And bouler12.Top = 44 Or bouler13.Left = 612 And bouler13.Top = 44 Or bouler14.Left = 612 And bouler14.Top = 44) Then

        Else

            ' Reached whenever boulev8 is not blocked, which includes every position off the top
            ' row. Any tour value other than 2 also leaves everything unchanged, so the control
            ' moves only when tour is 2.
            If tour = 2 Then

                ' Repeats the top-row test through Location.X and Location.Y, which hold the same
                ' values as Left and Top, so the drop happens only from one of the seven top-row
                ' slots. Example: boulev8 at (420, 44) reaches the Else but fails this test, so it
                ' stays where it is.
                If boulev8.Location.X = 132 And boulev8.Location.Y = 12 Or boulev8.Location.X = 36 And boulev8.Location.Y = 12 Or boulev8.Location.X = 228 And boulev8.Location.Y = 12 Or boulev8.Location.X = 324 And boulev8.Location.Y = 12 Or boulev8.Location.X = 420 And boulev8.Location.Y = 12 Or boulev8.Location.X = 516 And boulev8.Location.Y = 12 Or boulev8.Location.X = 612 And boulev8.Location.Y = 12 Then
                    ' valtimer1 is zeroed only on this path, after a drop is confirmed, and not
                    ' when the click is ignored.
                    valtimer1 = 0

                    ' sec copies valtimer1 after the reset, so both end up 0 after a successful
                    ' drop.
                    sec = valtimer1
                    ' For a top-row ball the loop runs from 12 to 44. The 32-pixel span equals
                    ' the row pitch, so a ball falls exactly one row per click.
                    ' Steps Top one pixel at a time, 33 assignments from 12 to 44. Nothing in the
                    ' loop waits, so there is no timing between steps.
                    For i = boulev8.Top To boulev8.Top + 32
                        ' Writing i to Top moves the control at once; the final value of 44 is the
                        ' row the ElseIf tests inspect for an occupied slot.
                        boulev8.Top = i
                        ' Called on each step so boulev8 stays drawn above any control it overlaps
                        ' during the whole drop, not only at the end.
                        boulev8.BringToFront()
                    Next
                    ' Setting tour to 1 means further clicks on boulev8 do nothing until tour is
                    ' set back to 2, which this handler never does.
                    tour = 1
                    ' boulerouge and bouleverte are swapped in step with tour, so boulerouge is
                    ' shown and bouleverte hidden once tour is 1.
                    boulerouge.Visible = True
                    bouleverte.Visible = False
                End If
            End If


        End If

    End Sub


End Class
