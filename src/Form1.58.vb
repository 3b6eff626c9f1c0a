' Moves the piece boulev5 when a mouse button is released over it, using positions of the controls
' on Panel1 as the only board state. Each column has an upper slot at Top 12 and a lower slot at
' Top 44, with columns at Left 36, 132, 228, 324, 420, 516 and 612, spaced 96 pixels apart. The
' handler first leaves everything unchanged when the lower slot under boulev5 is already taken.
' Otherwise, and only while tour is 2, it slides boulev5 down and shifts a neighbouring piece into
' the freed upper slot. It then sets tour to 1 and shows boulerouge instead of bouleverte.
Imports AxTransPicture

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every mouse-up of boulev5, wherever it sits. Nothing here reads e, so the outcome
    ''' depends only on control positions, tour and the control names in Panel1.
    ''' </summary>
    Private Sub boulev5_mouseUpEvent(sender As Object, e As __TransPictureCtl_MouseUpEvent) Handles boulev5.MouseUpEvent

        ' Each branch of this chain matches one column. boulev5 must sit in that column's upper
        ' slot (Top 12), and at least one of the 28 boulev and bouler controls must sit in the
        ' lower slot (Top 44) of the same column. A matching branch has an empty body, so the
        ' handler ends with no change. And binds tighter than Or in VB, so each Left/Top pair
        ' groups as intended. Neither operator short-circuits, so every comparison is evaluated.
        ' The boulev5 term at Top 44 cannot hold while the outer test requires Top 12.
        If boulev5.Left = 36 And boulev5.Top = 12 And
            (boulev1.Left = 36 And boulev1.Top = 44 Or boulev2.Left = 36 And boulev2.Top = 44 _
             Or boulev3.Left = 36 And boulev3.Top = 44 Or boulev4.Left = 36 And boulev4.Top = 44 _
             Or boulev5.Left = 36 And boulev5.Top = 44 Or boulev6.Left = 36 And boulev6.Top = 44 _
             Or boulev7.Left = 36 And boulev7.Top = 44 Or boulev8.Left = 36 And boulev8.Top = 44 _
             Or boulev9.Left = 36 And boulev9.Top = 44 Or boulev10.Left = 36 And boulev10.Top = 44 _
             Or boulev11.Left = 36 And boulev11.Top = 44 Or boulev12.Left = 36 And boulev12.Top = 44 _
             Or boulev13.Left = 36 And boulev13.Top = 44 Or boulev14.Left = 36 And boulev14.Top = 44 _
             Or bouler1.Left = 36 And bouler1.Top = 44 Or bouler2.Left = 36 And bouler2.Top = 44 _
             Or bouler3.Left = 36 And bouler3.Top = 44 Or bouler4.Left = 36 And bouler4.Top = 44 _
             Or bouler5.Left = 36 And bouler5.Top = 44 Or bouler6.Left = 36 And bouler6.Top = 44 _
             Or bouler7.Left = 36 And bouler7.Top = 44 Or bouler8.Left = 36 And bouler8.Top = 44 _
             Or bouler9.Left = 36 And bouler9.Top = 44 Or bouler10.Left = 36 And bouler10.Top = 44 _
             Or bouler11.Left = 36 And bouler11.Top = 44 Or bouler12.Left = 36 And bouler12.Top = 44 _
             Or bouler13.Left = 36 And bouler13.Top = 44 Or bouler14.Left = 36 And bouler14.Top = 44) Then

        ElseIf boulev5.Left = 132 And boulev5.Top = 12 And
            (boulev1.Left = 132 And boulev1.Top = 44 Or boulev2.Left = 132 And boulev2.Top = 44 _
             Or boulev3.Left = 132 And boulev3.Top = 44 Or boulev4.Left = 132 And boulev4.Top = 44 _
             Or boulev5.Left = 132 And boulev5.Top = 44 Or boulev6.Left = 132 And boulev6.Top = 44 _
             Or boulev7.Left = 132 And boulev7.Top = 44 Or boulev8.Left = 132 And boulev8.Top = 44 _
             Or boulev9.Left = 132 And boulev9.Top = 44 Or boulev10.Left = 132 And boulev10.Top = 44 _
             Or boulev11.Left = 132 And boulev11.Top = 44 Or boulev12.Left = 132 And boulev12.Top = 44 _
             Or boulev13.Left = 132 And boulev13.Top = 44 Or boulev14.Left = 132 And boulev14.Top = 44 _
             Or bouler1.Left = 132 And bouler1.Top = 44 Or bouler2.Left = 132 And bouler2.Top = 44 _
             Or bouler3.Left = 132 And bouler3.Top = 44 Or bouler4.Left = 132 And bouler4.Top = 44 _
             Or bouler5.Left = 132 And bouler5.Top = 44 Or bouler6.Left = 132 And bouler6.Top = 44 _
             Or bouler7.Left = 132 And bouler7.Top = 44 Or bouler8.Left = 132 And bouler8.Top = 44 _
             Or bouler9.Left = 132 And bouler9.Top = 44 Or bouler10.Left = 132 And bouler10.Top = 44 _
             Or bouler11.Left = 132 And bouler11.Top = 44 Or bouler12.Left = 132 And bouler12.Top = 44 _
             Or bouler13.Left = 132 And bouler13.Top = 44 Or bouler14.Left = 132 And bouler14.Top = 44) Then

        ElseIf boulev5.Left = 228 And boulev5.Top = 12 And
            (boulev1.Left = 228 And boulev1.Top = 44 Or boulev2.Left = 228 And boulev2.Top = 44 _
             Or boulev3.Left = 228 And boulev3.Top = 44 Or boulev4.Left = 228 And boulev4.Top = 44 _
             Or boulev5.Left = 228 And boulev5.Top = 44 Or boulev6.Left = 228 And boulev6.Top = 44 _
             Or boulev7.Left = 228 And boulev7.Top = 44 Or boulev8.Left = 228 And boulev8.Top = 44 _
             Or boulev9.Left = 228 And boulev9.Top = 44 Or boulev10.Left = 228 And boulev10.Top = 44 _
             Or boulev11.Left = 228 And boulev11.Top = 44 Or boulev12.Left = 228 And boulev12.Top = 44 _
             Or boulev13.Left = 228 And boulev13.Top = 44 Or boulev14.Left = 228 And boulev14.Top = 44 _
             Or bouler1.Left = 228 And bouler1.Top = 44 Or bouler2.Left = 228 And bouler2.Top = 44 _
             Or bouler3.Left = 228 And bouler3.Top = 44 Or bouler4.Left = 228 And bouler4.Top = 44 _
             Or bouler5.Left = 228 And bouler5.Top = 44 Or bouler6.Left = 228 And bouler6.Top = 44 _
             Or bouler7.Left = 228 And bouler7.Top = 44 Or bouler8.Left = 228 And bouler8.Top = 44 _
             Or bouler9.Left = 228 And bouler9.Top = 44 Or bouler10.Left = 228 And bouler10.Top = 44 _
             Or bouler11.Left = 228 And bouler11.Top = 44 Or bouler12.Left = 228 And bouler12.Top = 44 _
             Or bouler13.Left = 228 And bouler13.Top = 44 Or bouler14.Left = 228 And bouler14.Top = 44) Then

        ElseIf boulev5.Left = 324 And boulev5.Top = 12 And
            (boulev1.Left = 324 And boulev1.Top = 44 Or boulev2.Left = 324 And boulev2.Top = 44 _
             Or boulev3.Left = 324 And boulev3.Top = 44 Or boulev4.Left = 324 And boulev4.Top = 44 _
             Or boulev5.Left = 324 And boulev5.Top = 44 Or boulev6.Left = 324 And boulev6.Top = 44 _
             Or boulev7.Left = 324 And boulev7.Top = 44 Or boulev8.Left = 324 And boulev8.Top = 44 _
             Or boulev9.Left = 324 And boulev9.Top = 44 Or boulev10.Left = 324 And boulev10.Top = 44 _
             Or boulev11.Left = 324 And boulev11.Top = 44 Or boulev12.Left = 324 And boulev12.Top = 44 _
             Or boulev13.Left = 324 And boulev13.Top = 44 Or boulev14.Left = 324 And boulev14.Top = 44 _
             Or bouler1.Left = 324 And bouler1.Top = 44 Or bouler2.Left = 324 And bouler2.Top = 44 _
             Or bouler3.Left = 324 And bouler3.Top = 44 Or bouler4.Left = 324 And bouler4.Top = 44 _
             Or bouler5.Left = 324 And bouler5.Top = 44 Or bouler6.Left = 324 And bouler6.Top = 44 _
             Or bouler7.Left = 324 And bouler7.Top = 44 Or bouler8.Left = 324 And bouler8.Top = 44 _
             Or bouler9.Left = 324 And bouler9.Top = 44 Or bouler10.Left = 324 And bouler10.Top = 44 _
             Or bouler11.Left = 324 And bouler11.Top = 44 Or bouler12.Left = 324 And bouler12.Top = 44 _
             Or bouler13.Left = 324 And bouler13.Top = 44 Or bouler14.Left = 324 And bouler14.Top = 44) Then

        ElseIf boulev5.Left = 420 And boulev5.Top = 12 And
            (boulev1.Left = 420 And boulev1.Top = 44 Or boulev2.Left = 420 And boulev2.Top = 44 _
             Or boulev3.Left = 420 And boulev3.Top = 44 Or boulev4.Left = 420 And boulev4.Top = 44 _
             Or boulev5.Left = 420 And boulev5.Top = 44 Or boulev6.Left = 420 And boulev6.Top = 44 _
             Or boulev7.Left = 420 And boulev7.Top = 44 Or boulev8.Left = 420 And boulev8.Top = 44 _
             Or boulev9.Left = 420 And boulev9.Top = 44 Or boulev10.Left = 420 And boulev10.Top = 44 _
             Or boulev11.Left = 420 And boulev11.Top = 44 Or boulev12.Left = 420 And boulev12.Top = 44 _
             Or boulev13.Left = 420 And boulev13.Top = 44 Or boulev14.Left = 420 And boulev14.Top = 44 _
             Or bouler1.Left = 420 And bouler1.Top = 44 Or bouler2.Left = 420 And bouler2.Top = 44 _
             Or bouler3.Left = 420 And bouler3.Top = 44 Or bouler4.Left = 420 And bouler4.Top = 44 _
             Or bouler5.Left = 420 And bouler5.Top = 44 Or bouler6.Left = 420 And bouler6.Top = 44 _
             Or bouler7.Left = 420 And bouler7.Top = 44 Or bouler8.Left = 420 And bouler8.Top = 44 _
             Or bouler9.Left = 420 And bouler9.Top = 44 Or bouler10.Left = 420 And bouler10.Top = 44 _
             Or bouler11.Left = 420 And bouler11.Top = 44 Or bouler12.Left = 420 And bouler12.Top = 44 _
             Or bouler13.Left = 420 And bouler13.Top = 44 Or bouler14.Left = 420 And bouler14.Top = 44) Then


        ElseIf boulev5.Left = 516 And boulev5.Top = 12 And
            (boulev1.Left = 516 And boulev1.Top = 44 Or boulev2.Left = 516 And boulev2.Top = 44 _
             Or boulev3.Left = 516 And boulev3.Top = 44 Or boulev4.Left = 516 And boulev4.Top = 44 _
             Or boulev5.Left = 516 And boulev5.Top = 44 Or boulev6.Left = 516 And boulev6.Top = 44 _
             Or boulev7.Left = 516 And boulev7.Top = 44 Or boulev8.Left = 516 And boulev8.Top = 44 _
             Or boulev9.Left = 516 And boulev9.Top = 44 Or boulev10.Left = 516 And boulev10.Top = 44 _
             Or boulev11.Left = 516 And boulev11.Top = 44 Or boulev12.Left = 516 And boulev12.Top = 44 _
             Or boulev13.Left = 516 And boulev13.Top = 44 Or boulev14.Left = 516 And boulev14.Top = 44 _
             Or bouler1.Left = 516 And bouler1.Top = 44 Or bouler2.Left = 516 And bouler2.Top = 44 _
             Or bouler3.Left = 516 And bouler3.Top = 44 Or bouler4.Left = 516 And bouler4.Top = 44 _
             Or bouler5.Left = 516 And bouler5.Top = 44 Or bouler6.Left = 516 And bouler6.Top = 44 _
             Or bouler7.Left = 516 And bouler7.Top = 44 Or bouler8.Left = 516 And bouler8.Top = 44 _
             Or bouler9.Left = 516 And bouler9.Top = 44 Or bouler10.Left = 516 And bouler10.Top = 44 _
             Or bouler11.Left = 516 And bouler11.Top = 44 Or bouler12.Left = 516 And bouler12.Top = 44 _
             Or bouler13.Left = 516 And bouler13.Top = 44 Or bouler14.Left = 516 And bouler14.Top = 44) Then

        ElseIf boulev5.Left = 612 And boulev5.Top = 12 And
            (boulev1.Left = 612 And boulev1.Top = 44 Or boulev2.Left = 612 And boulev2.Top = 44 _
             Or boulev3.Left = 612 And boulev3.Top = 44 Or boulev4.Left = 612 And boulev4.Top = 44 _
             Or boulev5.Left = 612 And boulev5.Top = 44 Or boulev6.Left = 612 And boulev6.Top = 44 _
             Or boulev7.Left = 612 And boulev7.Top = 44 Or boulev8.Left = 612 And boulev8.Top = 44 _
             Or boulev9.Left = 612 And boulev9.Top = 44 Or boulev10.Left = 612 And boulev10.Top = 44 _
             Or boulev11.Left = 612 And boulev11.Top = 44 Or boulev12.Left = 612 And boulev12.Top = 44 _
             Or boulev13.Left = 612 And boulev13.Top = 44 Or boulev14.Left = 612 And boulev14.Top = 44 _
             Or bouler1.Left = 612 And bouler1.Top = 44 Or bouler2.Left = 612 And bouler2.Top = 44 _
             Or bouler3.Left = 612 And bouler3.Top = 44 Or bouler4.Left = 612 And bouler4.Top = 44 _
             Or bouler5.Left = 612 And bouler5.Top = 44 Or bouler6.Left = 612 And bouler6.Top = 44 _
             Or bouler7.Left = 612 And bouler7.Top = 44 Or bouler8.Left = 612 And bouler8.Top = 44 _
             Or bouler9.Left = 612 And bouler9.Top = 44 Or bouler10.Left = 612 And bouler10.Top = 44 _
             Or bouler11.Left = 612 And bouler11.Top = 44 Or bouler12.Left = 612 And bouler12.Top = 44 _
             Or bouler13.Left = 612 And bouler13.Top = 44 Or bouler14.Left = 612 And bouler14.Top = 44) Then

        Else
            ' Reached when boulev5 is not in an upper slot above an occupied lower slot. That
            ' includes positions off the seven columns. The move happens only when tour equals 2;
            ' otherwise the release does nothing.
            If tour = 2 Then
                ' Repeats the column test through Location, so boulev5 must be exactly in one of
                ' the seven upper slots. A piece anywhere else, such as Left 100 or Top 44, is
                ' left where it is.
                If boulev5.Location.X = 132 And boulev5.Location.Y = 12 Or boulev5.Location.X = 36 And boulev5.Location.Y = 12 _
                    Or boulev5.Location.X = 228 And boulev5.Location.Y = 12 Or boulev5.Location.X = 324 And boulev5.Location.Y = 12 _
                    Or boulev5.Location.X = 420 And boulev5.Location.Y = 12 Or boulev5.Location.X = 516 And boulev5.Location.Y = 12 _
                    Or boulev5.Location.X = 612 And boulev5.Location.Y = 12 Then
                    valtimer1 = 0
                    sec = valtimer1
                    ' The loop bounds are fixed before the first pass, so this runs from 12 to 44
                    ' even though Top changes each pass. That makes 33 assignments, leaving
                    ' boulev5 in the lower slot of its column. BringToFront on each step keeps it
                    ' drawn above the controls it passes over.
                    For i = boulev5.Top To boulev5.Top + 32
                        boulev5.Top = i
                        boulev5.BringToFront()
                    Next

                    ' Looks for a piece 30 pixels left of boulev5's column at Top 12 and slides it
                    ' right into the upper slot that boulev5 just vacated. Only boulev8 to
                    ' boulev14 are candidates; the bouler pieces and boulev1 to boulev7 are never
                    ' shifted here. Example: after boulev5 drops to (228, 44), a boulev9 at (198,
                    ' 12) ends at (228, 12).
                    For i = 8 To 14
                        bouler = "boulev" & i
                        ' Finds the control by Name with a full scan of Panel1.Controls, once per
                        ' candidate name. A name with no matching control in the panel simply
                        ' finds nothing.
                        For Each boule In Panel1.Controls
                            If boule.Name = bouler Then
                                ' The drop did not change boulev5.Left, so this compares against
                                ' the column position. Both coordinates must match exactly, so a
                                ' piece one pixel off is not shifted.
                                If boule.Left = boulev5.Left - 30 And boule.Top = 12 Then
                                    ' As with the drop, the end value is fixed when the loop
                                    ' starts, so the piece moves exactly 30 pixels in 31 steps.
                                    ' Afterwards its Left equals boulev5.Left, so a later name in
                                    ' the 8 to 14 loop cannot match this same piece again.
                                    For j = boule.Left To boule.Left + 30
                                        boule.Left = j
                                        boule.BringToFront()
                                    Next
                                End If
                            End If
                        Next
                    Next
                    ' With tour at 1, later releases of boulev5 fail the tour = 2 test and do
                    ' nothing until tour is 2 again.
                    tour = 1
                    ' The two indicators are switched together, so only boulerouge is visible
                    ' after a completed move.
                    boulerouge.Visible = True
                    bouleverte.Visible = False
                End If
            End If

        End If
    End Sub
End Class
