' Drops the violet piece boulev13 one row on mouse release, within the form's turn-based board
' logic that shares the form-level fields tour, valtimer1 and sec. The handler first walks the
' seven column positions, from Left 36 to 612 in steps of 96, looking for a blocked column, and
' jumps straight to the end when it finds one. Only when no blocking case matches does it check
' the turn value and the piece's position. If both allow it, it resets the timer fields, slides
' the piece down by 32 pixels, sets tour to 1 and swaps which indicator picture is visible.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "MOUVEMENT BALLE"

#End Region


#Region "BOULES VIOLETTE"


    ''' <summary>
    ''' Handles the release of violet piece boulev13. A piece resting in the top row (Top = 12) of a
    ''' free column drops one row to Top = 44, the turn passes from tour 2 to tour 1, and the turn
    ''' timer resets. A release anywhere else changes nothing.
    ''' </summary>
    Private Sub boulev13_mouseUpEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles boulev13.MouseUpEvent
        ' VB gives And a higher precedence than Or, so the parenthesised group reads as "any one
        ' piece has Left 36 and Top 44", and the whole test means that boulev13 sits at Top 12
        ' over an occupied slot in column 36. And and Or do not short-circuit, so all 28 pairs are
        ' evaluated every time. boulev13 appears in the list too, but it can never match itself
        ' here because this branch already requires its Top to be 12.
        If boulev13.Left = 36 And boulev13.Top = 12 And (boulev1.Left = 36 And boulev1.Top = 44 Or boulev2.Left = 36 And boulev2.Top = 44 Or boulev3.Left = 36 And boulev3.Top = 44 _
Or boulev4.Left = 36 And boulev4.Top = 44 Or boulev5.Left = 36 And boulev5.Top = 44 Or boulev6.Left = 36 And boulev6.Top = 44 Or boulev7.Left = 36 And boulev7.Top = 44 _
 Or boulev8.Left = 36 And boulev8.Top = 44 Or boulev9.Left = 36 And boulev9.Top = 44 Or boulev10.Left = 36 And boulev10.Top = 44 Or boulev11.Left = 36 And boulev11.Top = 44 _
Or boulev12.Left = 36 And boulev12.Top = 44 Or boulev13.Left = 36 And boulev13.Top = 44 Or _
boulev14.Left = 36 And boulev14.Top = 44 Or _
bouler1.Left = 36 And bouler1.Top = 44 Or bouler2.Left = 36 And bouler2.Top = 44 Or bouler3.Left = 36 And bouler3.Top = 44 _
Or bouler4.Left = 36 And bouler4.Top = 44 Or bouler5.Left = 36 And bouler5.Top = 44 Or bouler6.Left = 36 And bouler6.Top = 44 _
 Or bouler7.Left = 36 And bouler7.Top = 44 _
 Or bouler8.Left = 36 And bouler8.Top = 44 Or bouler9.Left = 36 And bouler9.Top = 44 Or bouler10.Left = 36 And bouler10.Top = 44 Or bouler11.Left = 36 And bouler11.Top = 44 _
 Or bouler12.Left = 36 And bouler12.Top = 44 Or bouler13.Left = 36 And bouler13.Top = 44 Or _
bouler14.Left = 36 And bouler14.Top = 44) Then
            ' A blocked column skips the turn check entirely, so tour, the timer fields and the
            ' indicators stay as they were and the release has no effect.
            GoTo suite4
        ElseIf boulev13.Left = 132 And boulev13.Top = 12 And (boulev1.Left = 132 And boulev1.Top = 44 Or boulev2.Left = 132 And boulev2.Top = 44 Or boulev3.Left = 132 And boulev3.Top = 44 _
Or boulev4.Left = 132 And boulev4.Top = 44 Or boulev5.Left = 132 And boulev5.Top = 44 Or boulev6.Left = 132 And boulev6.Top = 44 Or boulev7.Left = 132 And boulev7.Top = 44 _
 Or boulev8.Left = 132 And boulev8.Top = 44 Or boulev9.Left = 132 And boulev9.Top = 44 Or boulev10.Left = 132 And boulev10.Top = 44 Or boulev11.Left = 132 And boulev11.Top = 44 _
Or boulev12.Left = 132 And boulev12.Top = 44 Or boulev13.Left = 132 And boulev13.Top = 44 Or _
boulev14.Left = 132 And boulev14.Top = 44 Or _
bouler1.Left = 132 And bouler1.Top = 44 Or bouler2.Left = 132 And bouler2.Top = 44 Or bouler3.Left = 132 And bouler3.Top = 44 _
Or bouler4.Left = 132 And bouler4.Top = 44 Or bouler5.Left = 132 And bouler5.Top = 44 Or bouler6.Left = 132 And bouler6.Top = 44 _
Or bouler7.Left = 132 And bouler7.Top = 44 _
 Or bouler8.Left = 132 And bouler8.Top = 44 Or bouler9.Left = 132 And bouler9.Top = 44 Or bouler10.Left = 132 And bouler10.Top = 44 Or bouler11.Left = 132 And bouler11.Top = 44 _
 Or bouler12.Left = 132 And bouler12.Top = 44 Or bouler13.Left = 132 And bouler13.Top = 44 Or _
bouler14.Left = 132 And bouler14.Top = 44) Then
            ' This is the same occupancy test for the second column, Left 132, which is 36 + 96.
            ' Each following ElseIf adds another 96: 228, 324, 420, 516 and 612.
            GoTo suite4
        ElseIf boulev13.Left = 228 And boulev13.Top = 12 And (boulev1.Left = 228 And boulev1.Top = 44 Or boulev2.Left = 228 And boulev2.Top = 44 Or boulev3.Left = 228 And boulev3.Top = 44 _
Or boulev4.Left = 228 And boulev4.Top = 44 Or boulev5.Left = 228 And boulev5.Top = 44 Or boulev6.Left = 228 And boulev6.Top = 44 Or boulev7.Left = 228 And boulev7.Top = 44 _
 Or boulev8.Left = 228 And boulev8.Top = 44 Or boulev9.Left = 228 And boulev9.Top = 44 Or boulev10.Left = 228 And boulev10.Top = 44 Or boulev11.Left = 228 And boulev11.Top = 44 _
Or boulev12.Left = 228 And boulev12.Top = 44 Or boulev13.Left = 228 And boulev13.Top = 44 Or _
boulev14.Left = 228 And boulev14.Top = 44 Or _
bouler1.Left = 228 And bouler1.Top = 44 Or bouler2.Left = 228 And bouler2.Top = 44 Or bouler3.Left = 228 And bouler3.Top = 44 _
Or bouler4.Left = 228 And bouler4.Top = 44 Or bouler5.Left = 228 And bouler5.Top = 44 Or bouler6.Left = 228 And bouler6.Top = 44 _
Or bouler7.Left = 228 And bouler7.Top = 44 _
 Or bouler8.Left = 228 And bouler8.Top = 44 Or bouler9.Left = 228 And bouler9.Top = 44 Or bouler10.Left = 228 And bouler10.Top = 44 Or bouler11.Left = 228 And bouler11.Top = 44 _
 Or bouler12.Left = 228 And bouler12.Top = 44 Or bouler13.Left = 228 And bouler13.Top = 44 Or _
bouler14.Left = 228 And bouler14.Top = 44) Then
            ' Only one ElseIf branch can match, since boulev13 has a single Left value. For
            ' example, Left 228 with bouler5 at (228, 44) takes this jump.
            GoTo suite4
        ElseIf boulev13.Left = 324 And boulev13.Top = 12 And (boulev1.Left = 324 And boulev1.Top = 44 Or boulev2.Left = 324 And boulev2.Top = 44 Or boulev3.Left = 324 And boulev3.Top = 44 _
Or boulev4.Left = 324 And boulev4.Top = 44 Or boulev5.Left = 324 And boulev5.Top = 44 Or boulev6.Left = 324 And boulev6.Top = 44 Or boulev7.Left = 324 And boulev7.Top = 44 _
 Or boulev8.Left = 324 And boulev8.Top = 44 Or boulev9.Left = 324 And boulev9.Top = 44 Or boulev10.Left = 324 And boulev10.Top = 44 Or boulev11.Left = 324 And boulev11.Top = 44 _
Or boulev12.Left = 324 And boulev12.Top = 44 Or boulev13.Left = 324 And boulev13.Top = 44 Or _
boulev14.Left = 324 And boulev14.Top = 44 Or _
bouler1.Left = 324 And bouler1.Top = 44 Or bouler2.Left = 324 And bouler2.Top = 44 Or bouler3.Left = 324 And bouler3.Top = 44 _
Or bouler4.Left = 324 And bouler4.Top = 44 Or bouler5.Left = 324 And bouler5.Top = 44 Or bouler6.Left = 324 And bouler6.Top = 44 _
Or bouler7.Left = 324 And bouler7.Top = 44 _
 Or bouler8.Left = 324 And bouler8.Top = 44 Or bouler9.Left = 324 And bouler9.Top = 44 Or bouler10.Left = 324 And bouler10.Top = 44 Or bouler11.Left = 324 And bouler11.Top = 44 _
 Or bouler12.Left = 324 And bouler12.Top = 44 Or bouler13.Left = 324 And bouler13.Top = 44 Or _
bouler14.Left = 324 And bouler14.Top = 44) Then
            GoTo suite4
        ElseIf boulev13.Left = 420 And boulev13.Top = 12 And (boulev1.Left = 420 And boulev1.Top = 44 Or boulev2.Left = 420 And boulev2.Top = 44 Or boulev3.Left = 420 And boulev3.Top = 44 _
Or boulev4.Left = 420 And boulev4.Top = 44 Or boulev5.Left = 420 And boulev5.Top = 44 Or boulev6.Left = 420 And boulev6.Top = 44 Or boulev7.Left = 420 And boulev7.Top = 44 _
 Or boulev8.Left = 420 And boulev8.Top = 44 Or boulev9.Left = 420 And boulev9.Top = 44 Or boulev10.Left = 420 And boulev10.Top = 44 Or boulev11.Left = 420 And boulev11.Top = 44 _
Or boulev12.Left = 420 And boulev12.Top = 44 Or boulev13.Left = 420 And boulev13.Top = 44 Or _
boulev14.Left = 420 And boulev14.Top = 44 Or _
bouler1.Left = 420 And bouler1.Top = 44 Or bouler2.Left = 420 And bouler2.Top = 44 Or bouler3.Left = 420 And bouler3.Top = 44 _
Or bouler4.Left = 420 And bouler4.Top = 44 Or bouler5.Left = 420 And bouler5.Top = 44 Or bouler6.Left = 420 And bouler6.Top = 44 _
Or bouler7.Left = 420 And bouler7.Top = 44 _
 Or bouler8.Left = 420 And bouler8.Top = 44 Or bouler9.Left = 420 And bouler9.Top = 44 Or bouler10.Left = 420 And bouler10.Top = 44 Or bouler11.Left = 420 And bouler11.Top = 44 _
 Or bouler12.Left = 420 And bouler12.Top = 44 Or bouler13.Left = 420 And bouler13.Top = 44 Or _
bouler14.Left = 420 And bouler14.Top = 44) Then
            GoTo suite4
        ElseIf boulev13.Left = 516 And boulev13.Top = 12 And (boulev1.Left = 516 And boulev1.Top = 44 Or boulev2.Left = 516 And boulev2.Top = 44 Or boulev3.Left = 516 And boulev3.Top = 44 _
Or boulev4.Left = 516 And boulev4.Top = 44 Or boulev5.Left = 516 And boulev5.Top = 44 Or boulev6.Left = 516 And boulev6.Top = 44 Or boulev7.Left = 516 And boulev7.Top = 44 _
 Or boulev8.Left = 516 And boulev8.Top = 44 Or boulev9.Left = 516 And boulev9.Top = 44 Or boulev10.Left = 516 And boulev10.Top = 44 Or boulev11.Left = 516 And boulev11.Top = 44 _
Or boulev12.Left = 516 And boulev12.Top = 44 Or boulev13.Left = 516 And boulev13.Top = 44 Or _
boulev14.Left = 516 And boulev14.Top = 44 Or _
bouler1.Left = 516 And bouler1.Top = 44 Or bouler2.Left = 516 And bouler2.Top = 44 Or bouler3.Left = 516 And bouler3.Top = 44 _
Or bouler4.Left = 516 And bouler4.Top = 44 Or bouler5.Left = 516 And bouler5.Top = 44 Or bouler6.Left = 516 And bouler6.Top = 44 _
Or bouler7.Left = 516 And bouler7.Top = 44 _
 Or bouler8.Left = 516 And bouler8.Top = 44 Or bouler9.Left = 516 And bouler9.Top = 44 Or bouler10.Left = 516 And bouler10.Top = 44 Or bouler11.Left = 516 And bouler11.Top = 44 _
 Or bouler12.Left = 516 And bouler12.Top = 44 Or bouler13.Left = 516 And bouler13.Top = 44 Or _
bouler14.Left = 516 And bouler14.Top = 44) Then
            GoTo suite4
        ElseIf boulev13.Left = 612 And boulev13.Top = 12 And (boulev1.Left = 612 And boulev1.Top = 44 Or boulev2.Left = 612 And boulev2.Top = 44 Or boulev3.Left = 612 And boulev3.Top = 44 _
Or boulev4.Left = 612 And boulev4.Top = 44 Or boulev5.Left = 612 And boulev5.Top = 44 Or boulev6.Left = 612 And boulev6.Top = 44 Or boulev7.Left = 612 And boulev7.Top = 44 _
 Or boulev8.Left = 612 And boulev8.Top = 44 Or boulev9.Left = 612 And boulev9.Top = 44 Or boulev10.Left = 612 And boulev10.Top = 44 Or boulev11.Left = 612 And boulev11.Top = 44 _
Or boulev12.Left = 612 And boulev12.Top = 44 Or boulev13.Left = 612 And boulev13.Top = 44 Or _
boulev14.Left = 612 And boulev14.Top = 44 Or _
bouler1.Left = 612 And bouler1.Top = 44 Or bouler2.Left = 612 And bouler2.Top = 44 Or bouler3.Left = 612 And bouler3.Top = 44 _
Or bouler4.Left = 612 And bouler4.Top = 44 Or bouler5.Left = 612 And bouler5.Top = 44 Or bouler6.Left = 612 And bouler6.Top = 44 _
Or bouler7.Left = 612 And bouler7.Top = 44 _
 Or bouler8.Left = 612 And bouler8.Top = 44 Or bouler9.Left = 612 And bouler9.Top = 44 Or bouler10.Left = 612 And bouler10.Top = 44 Or bouler11.Left = 612 And bouler11.Top = 44 _
 Or bouler12.Left = 612 And bouler12.Top = 44 Or bouler13.Left = 612 And bouler13.Top = 44 Or _
bouler14.Left = 612 And bouler14.Top = 44) Then
            GoTo suite4
        End If


        ' Reached whenever the column checks above did not exit, including a release outside the
        ' top row or while tour is not 2.
        ' Only tour 2 may move this piece. Under any other value the handler does nothing more.
        If tour = 2 Then

            ' Location.X and Location.Y hold the same values as Left and Top, so this accepts
            ' exactly the seven top-row slots (36..612, 12). Because the blocked case has already
            ' left the handler, reaching this point at Top 12 means the slot at Top 44 below is
            ' empty.
            If boulev13.Location.X = 132 And boulev13.Location.Y = 12 Or boulev13.Location.X = 36 And boulev13.Location.Y = 12 Or boulev13.Location.X = 228 And boulev13.Location.Y = 12 _
                Or boulev13.Location.X = 324 And boulev13.Location.Y = 12 Or boulev13.Location.X = 420 And boulev13.Location.Y = 12 Or boulev13.Location.X = 516 And boulev13.Location.Y = 12 _
                Or boulev13.Location.X = 612 And boulev13.Location.Y = 12 Then
                ' The timer counter is cleared before the move, so the next turn starts its count
                ' from zero.
                valtimer1 = 0
                ' sec is copied from valtimer1 after the reset, which keeps the two values equal
                ' at 0.
                sec = valtimer1
                ' The loop bounds are read once at entry. Starting at Top 12, i runs from 12 to
                ' 44, which is 33 steps, so the piece ends exactly at the Top 44 row that the
                ' occupancy tests above examine. The loop always moves the piece by 32 pixels and
                ' checks no lower rows.
                For i = boulev13.Top To boulev13.Top + 32
                    ' Each step writes the new Top directly. The loop variable, not the changing
                    ' Top, controls the end of the loop, so assigning Top inside it does not
                    ' shorten or lengthen the slide.
                    boulev13.Top = i
                    ' The piece is raised in z-order on every step, so it draws above any
                    ' overlapping control during and after the move.
                    boulev13.BringToFront()
                Next

                ' The turn passes to tour 1 only after a completed drop. A blocked or out-of-row
                ' release leaves tour at 2.
                tour = 1

                ' The two indicator pictures are toggled together so that exactly one of them is
                ' shown. After this move, boulerouge is visible.
                boulerouge.Visible = True
                ' bouleverte is hidden to match tour 1. If only one of these two lines ran, both
                ' indicators could be shown at once.
                bouleverte.Visible = False

            End If

        End If

' Every GoTo in the column tests lands here. The label is also the normal exit after a drop or an
' ignored release, so all paths leave the handler at this point.
suite4:
    End Sub

#End Region

#Region "BOULES ROUGES"

#End Region
End Class
