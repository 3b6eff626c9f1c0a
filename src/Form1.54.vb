' Handles the release of the token boulev1 on Panel1, treating the board as seven columns at Left
' 36 through 612, 96 pixels apart, each with a top slot at Top 12 and a lower slot at Top 44.
' Releasing boulev1 on a top slot whose lower slot is held by any boulev or bouler token changes
' nothing. Otherwise, when tour is 2 and boulev1 sits on a top slot, it slides down 32 pixels into
' that column's lower slot. A boulev8 to boulev14 token standing 30 pixels to its left on the top
' row then slides right into the vacated top slot. The turn passes by setting tour to 1 and
' swapping the visible marker, and tour, valtimer1, sec and the two marker controls are form state
' this handler reads and changes.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The decision is made only from the controls' positions at the moment of release, and neither
    ''' sender nor e is read.
    ''' </summary>
    Public Sub boulev1_mouseUpEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles boulev1.MouseUpEvent

        ' In Visual Basic And binds tighter than Or, so the bracket is an Or over Left = 36 And
        ' Top = 44 pairs, one pair for each of the 28 boulev and bouler tokens. And and Or do not
        ' short-circuit, so every position is read. The boulev1 pair cannot hold while boulev1.Top
        ' is 12, so the other 27 tokens decide. A match leaves the branch empty: nothing moves,
        ' and tour and the markers stay as they were. The six ElseIf branches repeat this for Left
        ' 132, 228, 324, 420, 516 and 612.
        If boulev1.Left = 36 And boulev1.Top = 12 And (boulev1.Left = 36 And boulev1.Top = 44 Or boulev2.Left = 36 And boulev2.Top = 44 Or boulev3.Left = 36 And boulev3.Top = 44 Or boulev4.Left = 36 And boulev4.Top = 44 Or boulev5.Left = 36 And boulev5.Top = 44 Or boulev6.Left = 36 And boulev6.Top = 44 Or boulev7.Left = 36 And _
           boulev7.Top = 44 Or boulev8.Left = 36 And boulev8.Top = 44 Or boulev9.Left = 36 _
           And boulev9.Top = 44 Or boulev10.Left = 36 And boulev10.Top = 44 Or _
           boulev11.Left = 36 And boulev11.Top = 44 Or boulev12.Left = 36 And _
           boulev12.Top = 44 Or boulev13.Left = 36 And boulev13.Top = 44 Or _
           boulev14.Left = 36 And boulev14.Top = 44 Or bouler1.Left = 36 And bouler1.Top = 44 _
           Or bouler2.Left = 36 And bouler2.Top = 44 Or bouler3.Left = 36 And bouler3.Top = 44 _
           Or bouler4.Left = 36 And bouler4.Top = 44 Or bouler5.Left = 36 And bouler5.Top = 44 _
           Or bouler6.Left = 36 And bouler6.Top = 44 Or bouler7.Left = 36 And bouler7.Top = 44 _
           Or bouler8.Left = 36 And bouler8.Top = 44 Or bouler9.Left = 36 And bouler9.Top = 44 _
           Or bouler10.Left = 36 And bouler10.Top = 44 Or bouler11.Left = 36 And bouler11.Top = 44 _
           Or bouler12.Left = 36 And bouler12.Top = 44 Or bouler13.Left = 36 And bouler13.Top = 44 _
           Or bouler14.Left = 36 And bouler14.Top = 44) Then
        ElseIf boulev1.Left = 132 And boulev1.Top = 12 And (boulev1.Left = 132 And boulev1.Top = 44 Or boulev2.Left = 132 And boulev2.Top = 44 Or boulev3.Left = 132 And boulev3.Top = 44 Or boulev4.Left = 132 And boulev4.Top = 44 Or boulev5.Left = 132 _
           And boulev5.Top = 44 Or boulev6.Left = 132 And boulev6.Top = 44 Or boulev7.Left = 132 And _
           boulev7.Top = 44 Or boulev8.Left = 132 And boulev8.Top = 44 Or boulev9.Left = 132 _
           And boulev9.Top = 44 Or boulev10.Left = 132 And boulev10.Top = 44 Or boulev11.Left = 132 And _
           boulev11.Top = 44 Or boulev12.Left = 132 And boulev12.Top = 44 Or boulev13.Left = 132 And _
           boulev13.Top = 44 Or boulev14.Left = 132 And boulev14.Top = 44 Or bouler1.Left = 132 And _
           bouler1.Top = 44 Or bouler2.Left = 132 And bouler2.Top = 44 Or bouler3.Left = 132 And _
           bouler3.Top = 44 Or bouler4.Left = 132 And bouler4.Top = 44 Or bouler5.Left = 132 And _
           bouler5.Top = 44 Or bouler6.Left = 132 And bouler6.Top = 44 Or bouler7.Left = 132 And _
           bouler7.Top = 44 Or bouler8.Left = 132 And bouler8.Top = 44 Or bouler9.Left = 132 And _
           bouler9.Top = 44 Or bouler10.Left = 132 And bouler10.Top = 44 Or bouler11.Left = 132 And _
           bouler11.Top = 44 Or bouler12.Left = 132 And bouler12.Top = 44 Or bouler13.Left = 132 And _
           bouler13.Top = 44 Or bouler14.Left = 132 And bouler14.Top = 44) Then
        ElseIf boulev1.Left = 228 And boulev1.Top = 12 And (boulev1.Left = 228 And boulev1.Top = 44 Or boulev2.Left = 228 And boulev2.Top = 44 Or boulev3.Left = 228 And boulev3.Top = 44 Or boulev4.Left = 228 And boulev4.Top = 44 Or boulev5.Left = 228 _
           And boulev5.Top = 44 Or boulev6.Left = 228 And boulev6.Top = 44 Or boulev7.Left = 228 And _
           boulev7.Top = 44 Or boulev8.Left = 228 And boulev8.Top = 44 Or boulev9.Left = 228 _
           And boulev9.Top = 44 Or boulev10.Left = 228 And boulev10.Top = 44 Or boulev11.Left = 228 And _
           boulev11.Top = 44 Or boulev12.Left = 228 And boulev12.Top = 44 Or boulev13.Left = 228 And _
           boulev13.Top = 44 Or boulev14.Left = 228 And boulev14.Top = 44 Or bouler1.Left = 228 And _
           bouler1.Top = 44 Or bouler2.Left = 228 And bouler2.Top = 44 Or bouler3.Left = 228 And _
           bouler3.Top = 44 Or bouler4.Left = 228 And bouler4.Top = 44 Or bouler5.Left = 228 And _
           bouler5.Top = 44 Or bouler6.Left = 228 And bouler6.Top = 44 Or bouler7.Left = 228 And _
           bouler7.Top = 44 Or bouler8.Left = 228 And bouler8.Top = 44 Or bouler9.Left = 228 And _
           bouler9.Top = 44 Or bouler10.Left = 228 And bouler10.Top = 44 Or bouler11.Left = 228 And _
           bouler11.Top = 44 Or bouler12.Left = 228 And bouler12.Top = 44 Or bouler13.Left = 228 And _
           bouler13.Top = 44 Or bouler14.Left = 228 And bouler14.Top = 44) Then
        ElseIf boulev1.Left = 324 And boulev1.Top = 12 And (boulev1.Left = 324 And boulev1.Top = 44 Or boulev2.Left = 324 And boulev2.Top = 44 Or boulev3.Left = 324 And boulev3.Top = 44 Or boulev4.Left = 324 And boulev4.Top = 44 Or boulev5.Left = 324 _
           And boulev5.Top = 44 Or boulev6.Left = 324 And boulev6.Top = 44 Or boulev7.Left = 324 And _
           boulev7.Top = 44 Or boulev8.Left = 324 And boulev8.Top = 44 Or boulev9.Left = 324 _
           And boulev9.Top = 44 Or boulev10.Left = 324 And boulev10.Top = 44 Or boulev11.Left = 324 And _
           boulev11.Top = 44 Or boulev12.Left = 324 And boulev12.Top = 44 Or boulev13.Left = 324 And _
           boulev13.Top = 44 Or boulev14.Left = 324 And boulev14.Top = 44 Or bouler1.Left = 324 And _
           bouler1.Top = 44 Or bouler2.Left = 324 And bouler2.Top = 44 Or bouler3.Left = 324 And _
           bouler3.Top = 44 Or bouler4.Left = 324 And bouler4.Top = 44 Or bouler5.Left = 324 And _
           bouler5.Top = 44 Or bouler6.Left = 324 And bouler6.Top = 44 Or bouler7.Left = 324 And _
           bouler7.Top = 44 Or bouler8.Left = 324 And bouler8.Top = 44 Or bouler9.Left = 324 And _
           bouler9.Top = 44 Or bouler10.Left = 324 And bouler10.Top = 44 Or bouler11.Left = 324 And _
           bouler11.Top = 44 Or bouler12.Left = 324 And bouler12.Top = 44 Or bouler13.Left = 324 And _
           bouler13.Top = 44 Or bouler14.Left = 324 And bouler14.Top = 44) Then
        ElseIf boulev1.Left = 420 And boulev1.Top = 12 And (boulev1.Left = 420 And boulev1.Top = 44 Or boulev2.Left = 420 And boulev2.Top = 44 Or boulev3.Left = 420 And boulev3.Top = 44 Or boulev4.Left = 420 And boulev4.Top = 44 Or boulev5.Left = 420 _
           And boulev5.Top = 44 Or boulev6.Left = 420 And boulev6.Top = 44 Or boulev7.Left = 420 And _
           boulev7.Top = 44 Or boulev8.Left = 420 And boulev8.Top = 44 Or boulev9.Left = 420 _
           And boulev9.Top = 44 Or boulev10.Left = 420 And boulev10.Top = 44 Or boulev11.Left = 420 And _
           boulev11.Top = 44 Or boulev12.Left = 420 And boulev12.Top = 44 Or boulev13.Left = 420 And _
           boulev13.Top = 44 Or boulev14.Left = 420 And boulev14.Top = 44 Or bouler1.Left = 420 And _
           bouler1.Top = 44 Or bouler2.Left = 420 And bouler2.Top = 44 Or bouler3.Left = 420 And _
           bouler3.Top = 44 Or bouler4.Left = 420 And bouler4.Top = 44 Or bouler5.Left = 420 And _
           bouler5.Top = 44 Or bouler6.Left = 420 And bouler6.Top = 44 Or bouler7.Left = 420 And _
           bouler7.Top = 44 Or bouler8.Left = 420 And bouler8.Top = 44 Or bouler9.Left = 420 And _
           bouler9.Top = 44 Or bouler10.Left = 420 And bouler10.Top = 44 Or bouler11.Left = 420 And _
           bouler11.Top = 44 Or bouler12.Left = 420 And bouler12.Top = 44 Or bouler13.Left = 420 And _
           bouler13.Top = 44 Or bouler14.Left = 420 And bouler14.Top = 44) Then
        ElseIf boulev1.Left = 516 And boulev1.Top = 12 And (boulev1.Left = 516 And boulev1.Top = 44 Or boulev2.Left = 516 And boulev2.Top = 44 Or boulev3.Left = 516 And boulev3.Top = 44 Or boulev4.Left = 516 And boulev4.Top = 44 Or boulev5.Left = 516 _
           And boulev5.Top = 44 Or boulev6.Left = 516 And boulev6.Top = 44 Or boulev7.Left = 516 And _
           boulev7.Top = 44 Or boulev8.Left = 516 And boulev8.Top = 44 Or boulev9.Left = 516 _
           And boulev9.Top = 44 Or boulev10.Left = 516 And boulev10.Top = 44 Or boulev11.Left = 516 And _
           boulev11.Top = 44 Or boulev12.Left = 516 And boulev12.Top = 44 Or boulev13.Left = 516 And _
           boulev13.Top = 44 Or boulev14.Left = 516 And boulev14.Top = 44 Or bouler1.Left = 516 And _
           bouler1.Top = 44 Or bouler2.Left = 516 And bouler2.Top = 44 Or bouler3.Left = 516 And _
           bouler3.Top = 44 Or bouler4.Left = 516 And bouler4.Top = 44 Or bouler5.Left = 516 And _
           bouler5.Top = 44 Or bouler6.Left = 516 And bouler6.Top = 44 Or bouler7.Left = 516 And _
           bouler7.Top = 44 Or bouler8.Left = 516 And bouler8.Top = 44 Or bouler9.Left = 516 And _
           bouler9.Top = 44 Or bouler10.Left = 516 And bouler10.Top = 44 Or bouler11.Left = 516 And _
           bouler11.Top = 44 Or bouler12.Left = 516 And bouler12.Top = 44 Or bouler13.Left = 516 And _
           bouler13.Top = 44 Or bouler14.Left = 516 And bouler14.Top = 44) Then
        ElseIf boulev1.Left = 612 And boulev1.Top = 12 And (boulev1.Left = 612 And boulev1.Top = 44 Or boulev2.Left = 612 And boulev2.Top = 44 Or boulev3.Left = 612 And boulev3.Top = 44 Or boulev4.Left = 612 And boulev4.Top = 44 Or boulev5.Left = 612 _
           And boulev5.Top = 44 Or boulev6.Left = 612 And boulev6.Top = 44 Or boulev7.Left = 612 And _
           boulev7.Top = 44 Or boulev8.Left = 612 And boulev8.Top = 44 Or boulev9.Left = 612 _
           And boulev9.Top = 44 Or boulev10.Left = 612 And boulev10.Top = 44 Or boulev11.Left = 612 And _
           boulev11.Top = 44 Or boulev12.Left = 612 And boulev12.Top = 44 Or boulev13.Left = 612 And _
           boulev13.Top = 44 Or boulev14.Left = 612 And boulev14.Top = 44 Or bouler1.Left = 612 And _
           bouler1.Top = 44 Or bouler2.Left = 612 And bouler2.Top = 44 Or bouler3.Left = 612 And _
           bouler3.Top = 44 Or bouler4.Left = 612 And bouler4.Top = 44 Or bouler5.Left = 612 And _
           bouler5.Top = 44 Or bouler6.Left = 612 And bouler6.Top = 44 Or bouler7.Left = 612 And _
           bouler7.Top = 44 Or bouler8.Left = 612 And bouler8.Top = 44 Or bouler9.Left = 612 And _
           bouler9.Top = 44 Or bouler10.Left = 612 And bouler10.Top = 44 Or bouler11.Left = 612 And _
           bouler11.Top = 44 Or bouler12.Left = 612 And bouler12.Top = 44 Or bouler13.Left = 612 And _
           bouler13.Top = 44 Or bouler14.Left = 612 And bouler14.Top = 44) Then
        Else
            ' Every release that no branch above refused lands here. That includes a release away
            ' from any top slot, and a release when tour is not 2.
            ' Only tour 2 lets this token move. Here the turn ends with tour set to 1, and the red
            ' marker is shown.
            If tour = 2 Then
                ' Location.X and Location.Y are the same values as Left and Top, so this asks
                ' whether boulev1 is on any of the seven top slots. If it is not, nothing happens
                ' and tour stays 2.
                If boulev1.Location.X = 36 And boulev1.Location.Y = 12 Or boulev1.Location.X = 132 And boulev1.Location.Y = 12 Or boulev1.Location.X = 228 And boulev1.Location.Y = 12 Or boulev1.Location.X = 324 And boulev1.Location.Y = 12 Or boulev1.Location.X = 420 And _
                   boulev1.Location.Y = 12 Or boulev1.Location.X = 516 And boulev1.Location.Y = 12 Or boulev1.Location.X = 612 And boulev1.Location.Y = 12 Then
                    ' Both timer values are zeroed here, because sec is copied from valtimer1 only
                    ' after the reset.
                    valtimer1 = 0
                    sec = valtimer1
                    ' The upper bound is evaluated once when the loop starts, so changing Top
                    ' inside the loop does not move the end point. Starting from 12 the loop runs
                    ' 33 steps and stops at 44, the lower slot of the same column. Left is never
                    ' touched, so the column is kept.
                    For i = boulev1.Top To boulev1.Top + 32
                        boulev1.Top = i
                        ' Raising the token on every step keeps it drawn over any control it
                        ' passes during the slide.
                        boulev1.BringToFront()
                    Next

                    ' Only the names boulev8 through boulev14 are candidates for the follow-up
                    ' slide. No bouler token and no lower-numbered boulev token is moved here.
                    For i = 8 To 14
                        ' The name is built from the loop number, so i = 8 gives "boulev8". A
                        ' control on Panel1 with that exact name is the one that matches.
                        bouler = "boulev" & i
                        ' Every control on Panel1 is scanned once for each of the seven names, so
                        ' a name that matches no control simply moves nothing.
                        For Each boule In Panel1.Controls
                            ' Matching is by Name alone. Any other control in the panel is passed
                            ' over without reading its position.
                            If boule.Name = bouler Then
                                ' boulev1.Left is unchanged by the drop, so boulev1.Left - 30 is
                                ' 30 pixels left of its own column. Example: boulev1 dropped in
                                ' the column at Left 132, so a candidate at Left 102 and Top 12
                                ' matches. A token at any other spot, or on the lower row, is left
                                ' alone.
                                If boule.Left = boulev1.Left - 30 And boule.Top = 12 Then
                                    ' As with the drop, the bound is fixed at loop start, so the
                                    ' token takes 31 steps and ends exactly at Left + 30. In the
                                    ' example that is 132, the top slot boulev1 just left.
                                    For j = boule.Left To boule.Left + 30
                                        boule.Left = j
                                        ' Bringing the sliding token to the front on each step
                                        ' keeps it visible over boulev1 and any other control it
                                        ' crosses.
                                        boule.BringToFront()
                                    Next
                                Else
                                End If
                            Else
                            End If
                        Next
                    Next
                    ' Setting tour to 1 happens only after a completed move. A refused release or
                    ' one made off the top row leaves tour at 2.
                    tour = 1
                    ' The markers are swapped together, so exactly one of boulerouge and
                    ' bouleverte is visible after a move.
                    boulerouge.Visible = True
                    bouleverte.Visible = False
                End If
            End If
        End If
    End Sub
End Class
