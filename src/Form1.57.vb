' Handles the mouse-up of the boulev4 picture control on a board of fixed slots, whose left
' positions run from 36 to 612 in steps of 96, with a top row at 12 and a row below it at 44. The
' handler first ends without doing anything when the slot under boulev4's current slot is held by
' any of the controls boulev1 to boulev14 or bouler1 to bouler14. Otherwise, when the shared field
' tour is 2 and boulev4 sits in the top row, it zeroes valtimer1 and sec and drops boulev4 one
' row. It then slides a boulev8 to boulev14 control from the left into the slot boulev4 left, sets
' tour to 1 and makes boulerouge visible and bouleverte hidden.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each If and ElseIf pairs one left position of boulev4 at top 12 with a test on the slot at
    ''' the same left and top 44. VB And binds tighter than Or, so each bracketed test reads as 28
    ''' separate Left-and-Top pairs joined by Or. Plain And and Or evaluate every operand, so all 28
    ''' controls are read on every branch tested.
    ''' </summary>
    Private Sub boulev4_mouseUpEvent(sender As Object, e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles boulev4.MouseUpEvent
        ' Example: boulev4 at (36, 12) with bouler3 at (36, 44) matches here. This branch body is
        ' empty, so the handler ends with nothing moved, the same outcome as the Exit Sub branches
        ' below. boulev4 also appears in its own list but cannot satisfy its own pair, because its
        ' Top is 12 in every branch.
        If boulev4.Left = 36 And boulev4.Top = 12 And (boulev1.Left = 36 And boulev1.Top = 44 Or boulev2.Left = 36 And boulev2.Top = 44 Or boulev3.Left = 36 And boulev3.Top = 44 Or boulev4.Left = 36 And boulev4.Top = 44 Or boulev5.Left = 36 And boulev5.Top = 44 Or boulev6.Left = 36 And boulev6.Top = 44 Or boulev7.Left = 36 And boulev7.Top = 44 Or boulev8.Left = 36 And boulev8.Top = 44 Or boulev9.Left = 36 And boulev9.Top = 44 Or boulev10.Left = 36 And boulev10.Top = 44 Or boulev11.Left = 36 And boulev11.Top = 44 Or boulev12.Left = 36 And boulev12.Top = 44 Or boulev13.Left = 36 And boulev13.Top = 44 Or boulev14.Left = 36 And boulev14.Top = 44 Or bouler1.Left = 36 And bouler1.Top = 44 Or bouler2.Left = 36 And bouler2.Top = 44 Or bouler3.Left = 36 And bouler3.Top = 44 Or bouler4.Left = 36 And bouler4.Top = 44 Or bouler5.Left = 36 And bouler5.Top = 44 Or bouler6.Left = 36 And bouler6.Top = 44 Or bouler7.Left = 36 And bouler7.Top = 44 Or bouler8.Left = 36 And bouler8.Top = 44 Or bouler9.Left = 36 And bouler9.Top = 44 Or bouler10.Left = 36 And bouler10.Top = 44 Or bouler11.Left = 36 And bouler11.Top = 44 Or bouler12.Left = 36 And bouler12.Top = 44 Or bouler13.Left = 36 And bouler13.Top = 44 Or bouler14.Left = 36 And bouler14.Top = 44) Then
        ElseIf boulev4.Left = 132 And boulev4.Top = 12 And (boulev1.Left = 132 And boulev1.Top = 44 Or boulev2.Left = 132 And boulev2.Top = 44 Or boulev3.Left = 132 And boulev3.Top = 44 Or boulev4.Left = 132 And boulev4.Top = 44 Or boulev5.Left = 132 And boulev5.Top = 44 Or boulev6.Left = 132 And boulev6.Top = 44 Or boulev7.Left = 132 And boulev7.Top = 44 Or boulev8.Left = 132 And boulev8.Top = 44 Or boulev9.Left = 132 And boulev9.Top = 44 Or boulev10.Left = 132 And boulev10.Top = 44 Or boulev11.Left = 132 And boulev11.Top = 44 Or boulev12.Left = 132 And boulev12.Top = 44 Or boulev13.Left = 132 And boulev13.Top = 44 Or boulev14.Left = 132 And boulev14.Top = 44 Or bouler1.Left = 132 And bouler1.Top = 44 Or bouler2.Left = 132 And bouler2.Top = 44 Or bouler3.Left = 132 And bouler3.Top = 44 Or bouler4.Left = 132 And bouler4.Top = 44 Or bouler5.Left = 132 And bouler5.Top = 44 Or bouler6.Left = 132 And bouler6.Top = 44 Or bouler7.Left = 132 And bouler7.Top = 44 Or bouler8.Left = 132 And bouler8.Top = 44 Or bouler9.Left = 132 And bouler9.Top = 44 Or bouler10.Left = 132 And bouler10.Top = 44 Or bouler11.Left = 132 And bouler11.Top = 44 Or bouler12.Left = 132 And bouler12.Top = 44 Or bouler13.Left = 132 And bouler13.Top = 44 Or bouler14.Left = 132 And bouler14.Top = 44) Then
            ' The slot below left 132 is occupied, so every position and field stays as it was.
            Exit Sub
        ElseIf boulev4.Left = 228 And boulev4.Top = 12 And (boulev1.Left = 228 And boulev1.Top = 44 Or boulev2.Left = 228 And boulev2.Top = 44 Or boulev3.Left = 228 And boulev3.Top = 44 Or boulev4.Left = 228 And boulev4.Top = 44 Or boulev5.Left = 228 And boulev5.Top = 44 Or boulev6.Left = 228 And boulev6.Top = 44 Or boulev7.Left = 228 And boulev7.Top = 44 Or boulev8.Left = 228 And boulev8.Top = 44 Or boulev9.Left = 228 And boulev9.Top = 44 Or boulev10.Left = 228 And boulev10.Top = 44 Or boulev11.Left = 228 And boulev11.Top = 44 Or boulev12.Left = 228 And boulev12.Top = 44 Or boulev13.Left = 228 And boulev13.Top = 44 Or boulev14.Left = 228 And boulev14.Top = 44 Or bouler1.Left = 228 And bouler1.Top = 44 Or bouler2.Left = 228 And bouler2.Top = 44 Or bouler3.Left = 228 And bouler3.Top = 44 Or bouler4.Left = 228 And bouler4.Top = 44 Or bouler5.Left = 228 And bouler5.Top = 44 Or bouler6.Left = 228 And bouler6.Top = 44 Or bouler7.Left = 228 And bouler7.Top = 44 Or bouler8.Left = 228 And bouler8.Top = 44 Or bouler9.Left = 228 And bouler9.Top = 44 Or bouler10.Left = 228 And bouler10.Top = 44 Or bouler11.Left = 228 And bouler11.Top = 44 Or bouler12.Left = 228 And bouler12.Top = 44 Or bouler13.Left = 228 And bouler13.Top = 44 Or bouler14.Left = 228 And bouler14.Top = 44) Then
            Exit Sub
        ElseIf boulev4.Left = 324 And boulev4.Top = 12 And (boulev1.Left = 324 And boulev1.Top = 44 Or boulev2.Left = 324 And boulev2.Top = 44 Or boulev3.Left = 324 And boulev3.Top = 44 Or boulev4.Left = 324 And boulev4.Top = 44 Or boulev5.Left = 324 And boulev5.Top = 44 Or boulev6.Left = 324 And boulev6.Top = 44 Or boulev7.Left = 324 And boulev7.Top = 44 Or boulev8.Left = 324 And boulev8.Top = 44 Or boulev9.Left = 324 And boulev9.Top = 44 Or boulev10.Left = 324 And boulev10.Top = 44 Or boulev11.Left = 324 And boulev11.Top = 44 Or boulev12.Left = 324 And boulev12.Top = 44 Or boulev13.Left = 324 And boulev13.Top = 44 Or boulev14.Left = 324 And boulev14.Top = 44 Or bouler1.Left = 324 And bouler1.Top = 44 Or bouler2.Left = 324 And bouler2.Top = 44 Or bouler3.Left = 324 And bouler3.Top = 44 Or bouler4.Left = 324 And bouler4.Top = 44 Or bouler5.Left = 324 And bouler5.Top = 44 Or bouler6.Left = 324 And bouler6.Top = 44 Or bouler7.Left = 324 And bouler7.Top = 44 Or bouler8.Left = 324 And bouler8.Top = 44 Or bouler9.Left = 324 And bouler9.Top = 44 Or bouler10.Left = 324 And bouler10.Top = 44 Or bouler11.Left = 324 And bouler11.Top = 44 Or bouler12.Left = 324 And bouler12.Top = 44 Or bouler13.Left = 324 And bouler13.Top = 44 Or bouler14.Left = 324 And bouler14.Top = 44) Then
            Exit Sub
        ElseIf boulev4.Left = 420 And boulev4.Top = 12 And (boulev1.Left = 420 And boulev1.Top = 44 Or boulev2.Left = 420 And boulev2.Top = 44 Or boulev3.Left = 420 And boulev3.Top = 44 Or boulev4.Left = 420 And boulev4.Top = 44 Or boulev5.Left = 420 And boulev5.Top = 44 Or boulev6.Left = 420 And boulev6.Top = 44 Or boulev7.Left = 420 And boulev7.Top = 44 Or boulev8.Left = 420 And boulev8.Top = 44 Or boulev9.Left = 420 And boulev9.Top = 44 Or boulev10.Left = 420 And boulev10.Top = 44 Or boulev11.Left = 420 And boulev11.Top = 44 Or boulev12.Left = 420 And boulev12.Top = 44 Or boulev13.Left = 420 And boulev13.Top = 44 Or boulev14.Left = 420 And boulev14.Top = 44 Or bouler1.Left = 420 And bouler1.Top = 44 Or bouler2.Left = 420 And bouler2.Top = 44 Or bouler3.Left = 420 And bouler3.Top = 44 Or bouler4.Left = 420 And bouler4.Top = 44 Or bouler5.Left = 420 And bouler5.Top = 44 Or bouler6.Left = 420 And bouler6.Top = 44 Or bouler7.Left = 420 And bouler7.Top = 44 Or bouler8.Left = 420 And bouler8.Top = 44 Or bouler9.Left = 420 And bouler9.Top = 44 Or bouler10.Left = 420 And bouler10.Top = 44 Or bouler11.Left = 420 And bouler11.Top = 44 Or bouler12.Left = 420 And bouler12.Top = 44 Or bouler13.Left = 420 And bouler13.Top = 44 Or bouler14.Left = 420 And bouler14.Top = 44) Then
            Exit Sub
        ElseIf boulev4.Left = 516 And boulev4.Top = 12 And (boulev1.Left = 516 And boulev1.Top = 44 Or boulev2.Left = 516 And boulev2.Top = 44 Or boulev3.Left = 516 And boulev3.Top = 44 Or boulev4.Left = 516 And boulev4.Top = 44 Or boulev5.Left = 516 And boulev5.Top = 44 Or boulev6.Left = 516 And boulev6.Top = 44 Or boulev7.Left = 516 And boulev7.Top = 44 Or boulev8.Left = 516 And boulev8.Top = 44 Or boulev9.Left = 516 And boulev9.Top = 44 Or boulev10.Left = 516 And boulev10.Top = 44 Or boulev11.Left = 516 And boulev11.Top = 44 Or boulev12.Left = 516 And boulev12.Top = 44 Or boulev13.Left = 516 And boulev13.Top = 44 Or boulev14.Left = 516 And boulev14.Top = 44 Or bouler1.Left = 516 And bouler1.Top = 44 Or bouler2.Left = 516 And bouler2.Top = 44 Or bouler3.Left = 516 And bouler3.Top = 44 Or bouler4.Left = 516 And bouler4.Top = 44 Or bouler5.Left = 516 And bouler5.Top = 44 Or bouler6.Left = 516 And bouler6.Top = 44 Or bouler7.Left = 516 And bouler7.Top = 44 Or bouler8.Left = 516 And bouler8.Top = 44 Or bouler9.Left = 516 And bouler9.Top = 44 Or bouler10.Left = 516 And bouler10.Top = 44 Or bouler11.Left = 516 And bouler11.Top = 44 Or bouler12.Left = 516 And bouler12.Top = 44 Or bouler13.Left = 516 And bouler13.Top = 44 Or bouler14.Left = 516 And bouler14.Top = 44) Then
            Exit Sub
        ElseIf boulev4.Left = 612 And boulev4.Top = 12 And (boulev1.Left = 612 And boulev1.Top = 44 Or boulev2.Left = 612 And boulev2.Top = 44 Or boulev3.Left = 612 And boulev3.Top = 44 Or boulev4.Left = 612 And boulev4.Top = 44 Or boulev5.Left = 612 And boulev5.Top = 44 Or boulev6.Left = 612 And boulev6.Top = 44 Or boulev7.Left = 612 And boulev7.Top = 44 Or boulev8.Left = 612 And boulev8.Top = 44 Or boulev9.Left = 612 And boulev9.Top = 44 Or boulev10.Left = 612 And boulev10.Top = 44 Or boulev11.Left = 612 And boulev11.Top = 44 Or boulev12.Left = 612 And boulev12.Top = 44 Or boulev13.Left = 612 And boulev13.Top = 44 Or boulev14.Left = 612 And boulev14.Top = 44 Or bouler1.Left = 612 And bouler1.Top = 44 Or bouler2.Left = 612 And bouler2.Top = 44 Or bouler3.Left = 612 And bouler3.Top = 44 Or bouler4.Left = 612 And bouler4.Top = 44 Or bouler5.Left = 612 And bouler5.Top = 44 Or bouler6.Left = 612 And bouler6.Top = 44 Or bouler7.Left = 612 And bouler7.Top = 44 Or bouler8.Left = 612 And bouler8.Top = 44 Or bouler9.Left = 612 And bouler9.Top = 44 Or bouler10.Left = 612 And bouler10.Top = 44 Or bouler11.Left = 612 And bouler11.Top = 44 Or bouler12.Left = 612 And bouler12.Top = 44 Or bouler13.Left = 612 And bouler13.Top = 44 Or bouler14.Left = 612 And bouler14.Top = 44) Then
            Exit Sub
        Else
            ' Reached only when boulev4 is not in a matching top slot or the slot below it is
            ' free. Nothing happens unless tour equals 2, and this block sets tour to 1, so a
            ' later mouse-up does nothing until tour is 2 again.
            If tour = 2 Then
                ' Repeats the seven top-row positions. A boulev4 at top 44 or at any other left
                ' value fails this test, and the handler ends with no change. Location.X and
                ' Location.Y give the same values as Left and Top.
                If boulev4.Location.X = 132 And boulev4.Location.Y = 12 Or boulev4.Location.X = 36 And boulev4.Location.Y = 12 Or boulev4.Location.X = 228 And boulev4.Location.Y = 12 Or boulev4.Location.X = 324 And boulev4.Location.Y = 12 Or boulev4.Location.X = 420 And boulev4.Location.Y = 12 Or boulev4.Location.X = 516 And boulev4.Location.Y = 12 Or boulev4.Location.X = 612 And boulev4.Location.Y = 12 Then
                    ' Both valtimer1 and sec are reset to 0 before the move, with sec taking its
                    ' value from valtimer1.
                    valtimer1 = 0
                    sec = valtimer1
                    ' The end bound is fixed when the loop starts, so raising Top inside the loop
                    ' does not extend it. From Top 12 the loop assigns 12, 13 and so on up to 44,
                    ' and stops with boulev4 one row lower at 44. Calling BringToFront on each
                    ' step keeps it drawn above overlapping controls.
                    For i = boulev4.Top To boulev4.Top + 32
                        boulev4.Top = i
                        boulev4.BringToFront()
                    Next
                    ' The drop does not change boulev4's Left, so the slot it left is at
                    ' (boulev4.Left, 12). Only controls named boulev8 to boulev14 are checked,
                    ' each found by matching its Name against the children of Panel1.
                    For i = 8 To 14
                        bouler = "boulev" & i
                        For Each boule In Panel1.Controls
                            If boule.Name = bouler Then
                                ' Only a control exactly 30 pixels to the left of that vacated
                                ' slot, in the top row, is moved. Example: boulev4 dropped from
                                ' (132, 12), so a boulev control at (102, 12) slides right to
                                ' (132, 12).
                                If boule.Left = boulev4.Left - 30 And boule.Top = 12 Then
                                    ' The bound is fixed at the start, as in the drop loop, so the
                                    ' control moves exactly 30 pixels, one pixel per step.
                                    For j = boule.Left To boule.Left + 30
                                        boule.Left = j
                                        boule.BringToFront()
                                    Next
                                End If
                            End If
                        Next
                    Next
                    ' Set after the move, so the tour = 2 test above fails on the next call.
                    ' boulerouge is shown and bouleverte hidden without checking how they were set
                    ' before.
                    tour = 1
                    boulerouge.Visible = True
                    bouleverte.Visible = False
                End If
            End If
        End If
    End Sub
End Class
