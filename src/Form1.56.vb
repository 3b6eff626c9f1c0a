' Handles the release of the piece boulev3 after a drag. When tour is 2 and boulev3 sits on the
' top row (Top 12) of one of seven columns, the handler lowers it 32 pixels into the slot at Top
' 44, but only if no boulev or bouler piece already occupies that slot. The column Left values run
' from 36 to 612 in steps of 96. Seven nested guards reject a blocked column before the drop runs.
' After the drop, any boulev8 to boulev14 waiting on the top row 30 pixels to the left slides into
' the vacated spot, valtimer1 and sec are zeroed, tour becomes 1, and the pictures boulerouge and
' bouleverte swap visibility.
Option Explicit On
Partial Public Class Form1

    ''' <summary>
    ''' Runs on every mouse-up of boulev3 and works only through the exact Left and Top of the
    ''' form's picture controls. A piece counts as being in a slot only when both coordinates match,
    ''' so a release even one pixel off every column does nothing.
    ''' </summary>
    Private Sub boulev3_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles boulev3.MouseUpEvent
        ' Column at Left 36: if boulev3 is on the top row there and any of the 28 pieces already
        ' sits at (36, 44), the empty Then branch leaves everything unchanged. And binds tighter
        ' than Or, so each Left/Top pair is one test, and VB's And and Or evaluate every term
        ' without short-circuiting. The boulev3 term inside the list cannot match, because the
        ' same test requires boulev3.Top to be 12.
        If boulev3.Left = 36 And boulev3.Top = 12 And (
boulev1.Left = 36 And boulev1.Top = 44 Or
boulev2.Left = 36 And boulev2.Top = 44 Or
boulev3.Left = 36 And boulev3.Top = 44 Or
boulev4.Left = 36 And boulev4.Top = 44 Or
boulev5.Left = 36 And boulev5.Top = 44 Or
boulev6.Left = 36 And boulev6.Top = 44 Or
boulev7.Left = 36 And boulev7.Top = 44 Or
boulev8.Left = 36 And boulev8.Top = 44 Or
boulev9.Left = 36 And boulev9.Top = 44 Or
boulev10.Left = 36 And boulev10.Top = 44 Or
boulev11.Left = 36 And boulev11.Top = 44 Or
boulev12.Left = 36 And boulev12.Top = 44 Or
boulev13.Left = 36 And boulev13.Top = 44 Or
boulev14.Left = 36 And boulev14.Top = 44 Or
bouler1.Left = 36 And bouler1.Top = 44 Or
bouler2.Left = 36 And bouler2.Top = 44 Or
bouler3.Left = 36 And bouler3.Top = 44 Or
bouler4.Left = 36 And bouler4.Top = 44 Or
bouler5.Left = 36 And bouler5.Top = 44 Or
bouler6.Left = 36 And bouler6.Top = 44 Or
bouler7.Left = 36 And bouler7.Top = 44 Or
bouler8.Left = 36 And bouler8.Top = 44 Or
bouler9.Left = 36 And bouler9.Top = 44 Or
bouler10.Left = 36 And bouler10.Top = 44 Or
bouler11.Left = 36 And bouler11.Top = 44 Or
bouler12.Left = 36 And bouler12.Top = 44 Or
bouler13.Left = 36 And bouler13.Top = 44 Or
bouler14.Left = 36 And bouler14.Top = 44) Then
        Else

            ' Same occupancy test for the column at Left 132 (36 + 96); each nested Else runs only
            ' when every earlier column test failed.
            If boulev3.Left = 132 And boulev3.Top = 12 And (boulev1.Left = 132 And boulev1.Top = 44 Or
boulev2.Left = 132 And boulev2.Top = 44 Or
boulev3.Left = 132 And boulev3.Top = 44 Or
boulev4.Left = 132 And boulev4.Top = 44 Or
boulev5.Left = 132 And boulev5.Top = 44 Or
boulev6.Left = 132 And boulev6.Top = 44 Or
boulev7.Left = 132 And boulev7.Top = 44 Or
boulev8.Left = 132 And boulev8.Top = 44 Or
boulev9.Left = 132 And boulev9.Top = 44 Or
boulev10.Left = 132 And boulev10.Top = 44 Or
boulev11.Left = 132 And boulev11.Top = 44 Or
boulev12.Left = 132 And boulev12.Top = 44 Or
boulev13.Left = 132 And boulev13.Top = 44 Or
boulev14.Left = 132 And boulev14.Top = 44 Or
bouler1.Left = 132 And bouler1.Top = 44 Or
bouler2.Left = 132 And bouler2.Top = 44 Or
bouler3.Left = 132 And bouler3.Top = 44 Or
bouler4.Left = 132 And bouler4.Top = 44 Or
bouler5.Left = 132 And bouler5.Top = 44 Or
bouler6.Left = 132 And bouler6.Top = 44 Or
bouler7.Left = 132 And bouler7.Top = 44 Or
bouler8.Left = 132 And bouler8.Top = 44 Or
bouler9.Left = 132 And bouler9.Top = 44 Or
bouler10.Left = 132 And bouler10.Top = 44 Or
bouler11.Left = 132 And bouler11.Top = 44 Or
bouler12.Left = 132 And bouler12.Top = 44 Or
bouler13.Left = 132 And bouler13.Top = 44 Or
bouler14.Left = 132 And bouler14.Top = 44) Then
            Else
                ' Same occupancy test for the column at Left 228.
                If boulev3.Left = 228 And boulev3.Top = 12 And (boulev1.Left = 228 And boulev1.Top = 44 Or
boulev2.Left = 228 And boulev2.Top = 44 Or
boulev3.Left = 228 And boulev3.Top = 44 Or
boulev4.Left = 228 And boulev4.Top = 44 Or
boulev5.Left = 228 And boulev5.Top = 44 Or
boulev6.Left = 228 And boulev6.Top = 44 Or
boulev7.Left = 228 And boulev7.Top = 44 Or
boulev8.Left = 228 And boulev8.Top = 44 Or
boulev9.Left = 228 And boulev9.Top = 44 Or
boulev10.Left = 228 And boulev10.Top = 44 Or
boulev11.Left = 228 And boulev11.Top = 44 Or
boulev12.Left = 228 And boulev12.Top = 44 Or
boulev13.Left = 228 And boulev13.Top = 44 Or
boulev14.Left = 228 And boulev14.Top = 44 Or
bouler1.Left = 228 And bouler1.Top = 44 Or
bouler2.Left = 228 And bouler2.Top = 44 Or
bouler3.Left = 228 And bouler3.Top = 44 Or
bouler4.Left = 228 And bouler4.Top = 44 Or
bouler5.Left = 228 And bouler5.Top = 44 Or
bouler6.Left = 228 And bouler6.Top = 44 Or
bouler7.Left = 228 And bouler7.Top = 44 Or
bouler8.Left = 228 And bouler8.Top = 44 Or
bouler9.Left = 228 And bouler9.Top = 44 Or
bouler10.Left = 228 And bouler10.Top = 44 Or
bouler11.Left = 228 And bouler11.Top = 44 Or
bouler12.Left = 228 And bouler12.Top = 44 Or
bouler13.Left = 228 And bouler13.Top = 44 Or
bouler14.Left = 228 And bouler14.Top = 44) Then
                Else
                    ' Same occupancy test for the column at Left 324.
                    If boulev3.Left = 324 And boulev3.Top = 12 And (boulev1.Left = 324 And boulev1.Top = 44 Or
boulev2.Left = 324 And boulev2.Top = 44 Or
boulev3.Left = 324 And boulev3.Top = 44 Or
boulev4.Left = 324 And boulev4.Top = 44 Or
boulev5.Left = 324 And boulev5.Top = 44 Or
boulev6.Left = 324 And boulev6.Top = 44 Or
boulev7.Left = 324 And boulev7.Top = 44 Or
boulev8.Left = 324 And boulev8.Top = 44 Or
boulev9.Left = 324 And boulev9.Top = 44 Or
boulev10.Left = 324 And boulev10.Top = 44 Or
boulev11.Left = 324 And boulev11.Top = 44 Or
boulev12.Left = 324 And boulev12.Top = 44 Or
boulev13.Left = 324 And boulev13.Top = 44 Or
boulev14.Left = 324 And boulev14.Top = 44 Or
bouler1.Left = 324 And bouler1.Top = 44 Or
bouler2.Left = 324 And bouler2.Top = 44 Or
bouler3.Left = 324 And bouler3.Top = 44 Or
bouler4.Left = 324 And bouler4.Top = 44 Or
bouler5.Left = 324 And bouler5.Top = 44 Or
bouler6.Left = 324 And bouler6.Top = 44 Or
bouler7.Left = 324 And bouler7.Top = 44 Or
bouler8.Left = 324 And bouler8.Top = 44 Or
bouler9.Left = 324 And bouler9.Top = 44 Or
bouler10.Left = 324 And bouler10.Top = 44 Or
bouler11.Left = 324 And bouler11.Top = 44 Or
bouler12.Left = 324 And bouler12.Top = 44 Or
bouler13.Left = 324 And bouler13.Top = 44 Or
bouler14.Left = 324 And bouler14.Top = 44) Then
                    Else
                        ' Same occupancy test for the column at Left 420.
                        If boulev3.Left = 420 And boulev3.Top = 12 And (boulev1.Left = 420 And boulev1.Top = 44 Or
boulev2.Left = 420 And boulev2.Top = 44 Or
boulev3.Left = 420 And boulev3.Top = 44 Or
boulev4.Left = 420 And boulev4.Top = 44 Or
boulev5.Left = 420 And boulev5.Top = 44 Or
boulev6.Left = 420 And boulev6.Top = 44 Or
boulev7.Left = 420 And boulev7.Top = 44 Or
boulev8.Left = 420 And boulev8.Top = 44 Or
boulev9.Left = 420 And boulev9.Top = 44 Or
boulev10.Left = 420 And boulev10.Top = 44 Or
boulev11.Left = 420 And boulev11.Top = 44 Or
boulev12.Left = 420 And boulev12.Top = 44 Or
boulev13.Left = 420 And boulev13.Top = 44 Or
boulev14.Left = 420 And boulev14.Top = 44 Or
bouler1.Left = 420 And bouler1.Top = 44 Or
bouler2.Left = 420 And bouler2.Top = 44 Or
bouler3.Left = 420 And bouler3.Top = 44 Or
bouler4.Left = 420 And bouler4.Top = 44 Or
bouler5.Left = 420 And bouler5.Top = 44 Or
bouler6.Left = 420 And bouler6.Top = 44 Or
bouler7.Left = 420 And bouler7.Top = 44 Or
bouler8.Left = 420 And bouler8.Top = 44 Or
bouler9.Left = 420 And bouler9.Top = 44 Or
bouler10.Left = 420 And bouler10.Top = 44 Or
bouler11.Left = 420 And bouler11.Top = 44 Or
bouler12.Left = 420 And bouler12.Top = 44 Or
bouler13.Left = 420 And bouler13.Top = 44 Or
bouler14.Left = 420 And bouler14.Top = 44) Then
                        Else
                            ' Same occupancy test for the column at Left 516.
                            If boulev3.Left = 516 And boulev3.Top = 12 And (boulev1.Left = 516 And boulev1.Top = 44 Or
boulev2.Left = 516 And boulev2.Top = 44 Or
boulev3.Left = 516 And boulev3.Top = 44 Or
boulev4.Left = 516 And boulev4.Top = 44 Or
boulev5.Left = 516 And boulev5.Top = 44 Or
boulev6.Left = 516 And boulev6.Top = 44 Or
boulev7.Left = 516 And boulev7.Top = 44 Or
boulev8.Left = 516 And boulev8.Top = 44 Or
boulev9.Left = 516 And boulev9.Top = 44 Or
boulev10.Left = 516 And boulev10.Top = 44 Or
boulev11.Left = 516 And boulev11.Top = 44 Or
boulev12.Left = 516 And boulev12.Top = 44 Or
boulev13.Left = 516 And boulev13.Top = 44 Or
boulev14.Left = 516 And boulev14.Top = 44 Or
bouler1.Left = 516 And bouler1.Top = 44 Or
bouler2.Left = 516 And bouler2.Top = 44 Or
bouler3.Left = 516 And bouler3.Top = 44 Or
bouler4.Left = 516 And bouler4.Top = 44 Or
bouler5.Left = 516 And bouler5.Top = 44 Or
bouler6.Left = 516 And bouler6.Top = 44 Or
bouler7.Left = 516 And bouler7.Top = 44 Or
bouler8.Left = 516 And bouler8.Top = 44 Or
bouler9.Left = 516 And bouler9.Top = 44 Or
bouler10.Left = 516 And bouler10.Top = 44 Or
bouler11.Left = 516 And bouler11.Top = 44 Or
bouler12.Left = 516 And bouler12.Top = 44 Or
bouler13.Left = 516 And bouler13.Top = 44 Or
bouler14.Left = 516 And bouler14.Top = 44) Then
                            Else
                                ' Same occupancy test for the last column, at Left 612; adding a
                                ' column would need another nested level here and another term in
                                ' the position check below.
                                If boulev3.Left = 612 And boulev3.Top = 12 And (boulev1.Left = 612 And boulev1.Top = 44 Or
boulev2.Left = 612 And boulev2.Top = 44 Or
boulev3.Left = 612 And boulev3.Top = 44 Or
boulev4.Left = 612 And boulev4.Top = 44 Or
boulev5.Left = 612 And boulev5.Top = 44 Or
boulev6.Left = 612 And boulev6.Top = 44 Or
boulev7.Left = 612 And boulev7.Top = 44 Or
boulev8.Left = 612 And boulev8.Top = 44 Or
boulev9.Left = 612 And boulev9.Top = 44 Or
boulev10.Left = 612 And boulev10.Top = 44 Or
boulev11.Left = 612 And boulev11.Top = 44 Or
boulev12.Left = 612 And boulev12.Top = 44 Or
boulev13.Left = 612 And boulev13.Top = 44 Or
boulev14.Left = 612 And boulev14.Top = 44 Or
bouler1.Left = 612 And bouler1.Top = 44 Or
bouler2.Left = 612 And bouler2.Top = 44 Or
bouler3.Left = 612 And bouler3.Top = 44 Or
bouler4.Left = 612 And bouler4.Top = 44 Or
bouler5.Left = 612 And bouler5.Top = 44 Or
bouler6.Left = 612 And bouler6.Top = 44 Or
bouler7.Left = 612 And bouler7.Top = 44 Or
bouler8.Left = 612 And bouler8.Top = 44 Or
bouler9.Left = 612 And bouler9.Top = 44 Or
bouler10.Left = 612 And bouler10.Top = 44 Or
bouler11.Left = 612 And bouler11.Top = 44 Or
bouler12.Left = 612 And bouler12.Top = 44 Or
bouler13.Left = 612 And bouler13.Top = 44 Or
bouler14.Left = 612 And bouler14.Top = 44) Then
                                Else
                                    ' Reaching this point means boulev3 is not on a top-row spot
                                    ' whose slot below is taken. Even then, the drop happens only
                                    ' while tour equals 2.
                                    If tour = 2 Then

                                        ' Location.X and Location.Y hold the same values as Left
                                        ' and Top, so this accepts boulev3 only at Top 12 in one
                                        ' of the seven columns. Together with the guards above,
                                        ' that means the slot beneath it at Top 44 is free.
                                        If boulev3.Location.X = 132 And boulev3.Location.Y = 12 Or boulev3.Location.X = 36 And boulev3.Location.Y = 12 Or boulev3.Location.X = 228 And boulev3.Location.Y = 12 Or boulev3.Location.X = 324 And boulev3.Location.Y = 12 Or boulev3.Location.X = 420 And boulev3.Location.Y = 12 Or boulev3.Location.X = 516 And boulev3.Location.Y = 12 Or boulev3.Location.X = 612 And boulev3.Location.Y = 12 Then
                                            ' Both valtimer1 and sec are set to zero before the
                                            ' animation starts.
                                            valtimer1 = 0
                                            sec = valtimer1

                                            ' VB evaluates the limit boulev3.Top + 32 once, when
                                            ' the loop starts, so moving Top inside the loop does
                                            ' not extend it. From Top 12 the piece steps down one
                                            ' pixel at a time and ends at Top 44, the row the
                                            ' guards checked.
                                            For i = boulev3.Top To boulev3.Top + 32
                                                boulev3.Top = i
                                                ' Calling BringToFront on every step keeps the
                                                ' moving piece drawn above any picture it passes
                                                ' over.
                                                boulev3.BringToFront()
                                            Next
                                            ' Looks for boulev8 through boulev14 by name, reusing
                                            ' i now that the drop loop has finished with it.
                                            For i = 8 To 14
                                                ' Here bouler is a name string such as "boulev8",
                                                ' distinct from the bouler1 to bouler14 controls.
                                                bouler = "boulev" & i
                                                ' Only controls placed directly in Panel1 are
                                                ' visited, and the whole collection is walked again
                                                ' for each value of i.
                                                For Each boule In Panel1.Controls

                                                    If boule.Name = bouler Then
                                                        ' Matches a piece on the top row exactly 30 pixels
                                                        ' left of boulev3's column; boulev3.Left is
                                                        ' unchanged by the drop. Example: boulev3 dropped in
                                                        ' the column at Left 132, so a piece at (102, 12)
                                                        ' qualifies.
                                                        If (boule.Left = (boulev3.Left - 30)) And boule.Top = 12 Then
                                                            ' Slides the matched piece right one pixel per step
                                                            ' until Left equals boulev3.Left, e.g. from 102 to
                                                            ' 132, refilling the top-row spot boulev3 left. The
                                                            ' limit is again fixed at loop start, and if several
                                                            ' pieces match, each slides to that same spot.
                                                            For j = boule.Left To boule.Left + 30
                                                                boule.Left = j
                                                                boule.BringToFront()
                                                            Next

                                                        End If
                                                    End If
                                                Next
                                            Next
                                            ' With tour set to 1, later releases of boulev3 do
                                            ' nothing until tour is 2 again.
                                            tour = 1
                                            ' Shows boulerouge and hides bouleverte, so after a
                                            ' drop only the first of the two pictures is visible.
                                            boulerouge.Visible = True
                                            bouleverte.Visible = False
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub


End Class
