' Handles the release of the green ball boulev9 on a board whose columns sit at Left 36, 132, 228,
' 324, 420, 516 and 612, 96 pixels apart, with a release row at Top 12 and the row below it at Top
' 44. The handler reads the positions of the twenty-eight balls boulev1 to boulev14 and bouler1 to
' bouler14 to see whether the slot under boulev9 is taken. If it is free and it is green's turn,
' the handler slides the ball down 32 pixels. It reads and writes the form-level fields tour,
' valtimer1 and sec, which are declared outside this handler. The move needs tour to be 2 and sets
' it to 1.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This runs when the green ball boulev9 is released. If the slot below its column is free, on
    ''' green's turn it resets the timer, drops the ball one row and passes the turn to red. If
    ''' the slot is taken, nothing changes at all.
    ''' </summary>
    Private Sub boulev9_mouseUpEvent(sender As Object, e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles boulev9.MouseUpEvent
        ' Set by the first column check that matches and read by each Else branch, so once one
        ' column reports a taken slot no further column is tested and the handler ends without
        ' moving anything.
        Dim bloquee As Boolean

        ' In Visual Basic And binds tighter than Or, so each pair such as Left = 36 And Top = 44
        ' is tested as one unit, and the list is true when any ball sits in the slot at Left 36,
        ' Top 44. The outer And requires boulev9 itself to be at Left 36, Top 12. And and Or do
        ' not short-circuit, so every position is read even when an early term decides the result.
        ' boulev9 appears in its own list, but that term is false here because its Top is 12, not
        ' 44.
        bloquee = (boulev9.Left = 36 And boulev9.Top = 12 And (boulev1.Left = 36 And boulev1.Top = 44 Or boulev2.Left = 36 And
         boulev2.Top = 44 Or boulev3.Left = 36 And boulev3.Top = 44 Or boulev4.Left = 36 And boulev4.Top = 44 Or boulev5.Left = 36 And
         boulev5.Top = 44 Or boulev6.Left = 36 And boulev6.Top = 44 Or boulev7.Left = 36 And boulev7.Top = 44 Or boulev8.Left = 36 And
         boulev8.Top = 44 Or boulev9.Left = 36 And boulev9.Top = 44 Or boulev10.Left = 36 And boulev10.Top = 44 Or boulev11.Left = 36 And
         boulev11.Top = 44 Or boulev12.Left = 36 And boulev12.Top = 44 Or boulev13.Left = 36 And boulev13.Top = 44 Or boulev14.Left = 36 And
         boulev14.Top = 44 Or bouler1.Left = 36 And bouler1.Top = 44 Or bouler2.Left = 36 And bouler2.Top = 44 Or bouler3.Left = 36 And
         bouler3.Top = 44 Or bouler4.Left = 36 And bouler4.Top = 44 Or bouler5.Left = 36 And bouler5.Top = 44 Or bouler6.Left = 36 And
         bouler6.Top = 44 Or bouler7.Left = 36 And bouler7.Top = 44 Or bouler8.Left = 36 And bouler8.Top = 44 Or bouler9.Left = 36 And
         bouler9.Top = 44 Or bouler10.Left = 36 And bouler10.Top = 44 Or bouler11.Left = 36 And bouler11.Top = 44 Or bouler12.Left = 36 And
         bouler12.Top = 44 Or bouler13.Left = 36 And bouler13.Top = 44 Or bouler14.Left = 36 And bouler14.Top = 44))

        ' Each column gets its own nested Else. Because boulev9 can hold only one Left value, at
        ' most one of the seven tests can be true, and the nesting only decides where evaluation
        ' stops.
        If bloquee Then
        Else
            ' Same test for the second column, Left 132. For example, boulev9 at (132, 12) with
            ' bouler5 at (132, 44) makes this true, and the handler falls through every remaining
            ' End If with no change.
            bloquee = (boulev9.Left = 132 And boulev9.Top = 12 And (boulev1.Left = 132 And boulev1.Top = 44 Or boulev2.Left = 132 And
           boulev2.Top = 44 Or boulev3.Left = 132 And boulev3.Top = 44 Or boulev4.Left = 132 And boulev4.Top = 44 Or boulev5.Left =
           132 And boulev5.Top = 44 Or boulev6.Left = 132 And boulev6.Top = 44 Or boulev7.Left = 132 And boulev7.Top = 44 Or
           boulev8.Left = 132 And boulev8.Top = 44 Or boulev9.Left = 132 And boulev9.Top = 44 Or boulev10.Left = 132 And boulev10.Top =
           44 Or boulev11.Left = 132 And boulev11.Top = 44 Or boulev12.Left = 132 And boulev12.Top = 44 Or boulev13.Left = 132 And
           boulev13.Top = 44 Or boulev14.Left = 132 And boulev14.Top = 44 Or bouler1.Left = 132 And bouler1.Top = 44 Or bouler2.Left =
           132 And bouler2.Top = 44 Or bouler3.Left = 132 And bouler3.Top = 44 Or bouler4.Left = 132 And bouler4.Top = 44 Or
           bouler5.Left = 132 And bouler5.Top = 44 Or bouler6.Left = 132 And bouler6.Top = 44 Or bouler7.Left = 132 And bouler7.Top =
           44 Or bouler8.Left = 132 And bouler8.Top = 44 Or bouler9.Left = 132 And bouler9.Top = 44 Or bouler10.Left = 132 And
           bouler10.Top = 44 Or bouler11.Left = 132 And bouler11.Top = 44 Or bouler12.Left = 132 And bouler12.Top = 44 Or bouler13.Left =
           132 And bouler13.Top = 44 Or bouler14.Left = 132 And bouler14.Top = 44))
            If bloquee Then
            Else
                ' Third column, Left 228. Only the Left value differs between the copies, so a
                ' change to the board layout has to be made in all seven copies and in the release
                ' test further down.
                bloquee = (boulev9.Left = 228 And boulev9.Top = 12 And (boulev1.Left = 228 And boulev1.Top = 44 Or boulev2.Left = 228 And
         boulev2.Top = 44 Or boulev3.Left = 228 And boulev3.Top = 44 Or boulev4.Left = 228 And boulev4.Top = 44 Or boulev5.Left =
         228 And boulev5.Top = 44 Or boulev6.Left = 228 And boulev6.Top = 44 Or boulev7.Left = 228 And boulev7.Top = 44 Or
         boulev8.Left = 228 And boulev8.Top = 44 Or boulev9.Left = 228 And boulev9.Top = 44 Or boulev10.Left = 228 And boulev10.Top =
         44 Or boulev11.Left = 228 And boulev11.Top = 44 Or boulev12.Left = 228 And boulev12.Top = 44 Or boulev13.Left = 228 And
         boulev13.Top = 44 Or boulev14.Left = 228 And boulev14.Top = 44 Or bouler1.Left = 228 And bouler1.Top = 44 Or bouler2.Left =
         228 And bouler2.Top = 44 Or bouler3.Left = 228 And bouler3.Top = 44 Or bouler4.Left = 228 And bouler4.Top = 44 Or
         bouler5.Left = 228 And bouler5.Top = 44 Or bouler6.Left = 228 And bouler6.Top = 44 Or bouler7.Left = 228 And bouler7.Top =
         44 Or bouler8.Left = 228 And bouler8.Top = 44 Or bouler9.Left = 228 And bouler9.Top = 44 Or bouler10.Left = 228 And
         bouler10.Top = 44 Or bouler11.Left = 228 And bouler11.Top = 44 Or bouler12.Left = 228 And bouler12.Top = 44 Or bouler13.Left =
         228 And bouler13.Top = 44 Or bouler14.Left = 228 And bouler14.Top = 44))
                If bloquee Then
                Else
                    ' Fourth column, Left 324, the middle of the seven.
                    bloquee = (boulev9.Left = 324 And boulev9.Top = 12 And (boulev1.Left = 324 And boulev1.Top = 44 Or boulev2.Left = 324 And
            boulev2.Top = 44 Or boulev3.Left = 324 And boulev3.Top = 44 Or boulev4.Left = 324 And boulev4.Top = 44 Or boulev5.Left =
            324 And boulev5.Top = 44 Or boulev6.Left = 324 And boulev6.Top = 44 Or boulev7.Left = 324 And boulev7.Top = 44 Or
            boulev8.Left = 324 And boulev8.Top = 44 Or boulev9.Left = 324 And boulev9.Top = 44 Or boulev10.Left = 324 And boulev10.Top =
            44 Or boulev11.Left = 324 And boulev11.Top = 44 Or boulev12.Left = 324 And boulev12.Top = 44 Or boulev13.Left = 324 And
            boulev13.Top = 44 Or boulev14.Left = 324 And boulev14.Top = 44 Or bouler1.Left = 324 And bouler1.Top = 44 Or bouler2.Left =
            324 And bouler2.Top = 44 Or bouler3.Left = 324 And bouler3.Top = 44 Or bouler4.Left = 324 And bouler4.Top = 44 Or
            bouler5.Left = 324 And bouler5.Top = 44 Or bouler6.Left = 324 And bouler6.Top = 44 Or bouler7.Left = 324 And bouler7.Top =
            44 Or bouler8.Left = 324 And bouler8.Top = 44 Or bouler9.Left = 324 And bouler9.Top = 44 Or bouler10.Left = 324 And
            bouler10.Top = 44 Or bouler11.Left = 324 And bouler11.Top = 44 Or bouler12.Left = 324 And bouler12.Top = 44 Or bouler13.Left =
            324 And bouler13.Top = 44 Or bouler14.Left = 324 And bouler14.Top = 44))
                    If bloquee Then
                    Else
                        ' Fifth column, Left 420.
                        bloquee = (boulev9.Left = 420 And boulev9.Top = 12 And (boulev1.Left = 420 And boulev1.Top = 44 Or boulev2.Left = 420 And
                boulev2.Top = 44 Or boulev3.Left = 420 And boulev3.Top = 44 Or boulev4.Left = 420 And boulev4.Top = 44 Or boulev5.Left =
                420 And boulev5.Top = 44 Or boulev6.Left = 420 And boulev6.Top = 44 Or boulev7.Left = 420 And boulev7.Top = 44 Or
                boulev8.Left = 420 And boulev8.Top = 44 Or boulev9.Left = 420 And boulev9.Top = 44 Or boulev10.Left = 420 And boulev10.Top =
                44 Or boulev11.Left = 420 And boulev11.Top = 44 Or boulev12.Left = 420 And boulev12.Top = 44 Or boulev13.Left = 420 And
                boulev13.Top = 44 Or boulev14.Left = 420 And boulev14.Top = 44 Or bouler1.Left = 420 And bouler1.Top = 44 Or bouler2.Left =
                420 And bouler2.Top = 44 Or bouler3.Left = 420 And bouler3.Top = 44 Or bouler4.Left = 420 And bouler4.Top = 44 Or
                bouler5.Left = 420 And bouler5.Top = 44 Or bouler6.Left = 420 And bouler6.Top = 44 Or bouler7.Left = 420 And bouler7.Top =
                44 Or bouler8.Left = 420 And bouler8.Top = 44 Or bouler9.Left = 420 And bouler9.Top = 44 Or bouler10.Left = 420 And
                bouler10.Top = 44 Or bouler11.Left = 420 And bouler11.Top = 44 Or bouler12.Left = 420 And bouler12.Top = 44 Or bouler13.Left =
                420 And bouler13.Top = 44 Or bouler14.Left = 420 And bouler14.Top = 44))
                        If bloquee Then
                        Else
                            ' Sixth column, Left 516.
                            bloquee = (boulev9.Left = 516 And boulev9.Top = 12 And (boulev1.Left = 516 And boulev1.Top = 44 Or boulev2.Left = 516 And
                  boulev2.Top = 44 Or boulev3.Left = 516 And boulev3.Top = 44 Or boulev4.Left = 516 And boulev4.Top = 44 Or boulev5.Left =
                  516 And boulev5.Top = 44 Or boulev6.Left = 516 And boulev6.Top = 44 Or boulev7.Left = 516 And boulev7.Top = 44 Or
                  boulev8.Left = 516 And boulev8.Top = 44 Or boulev9.Left = 516 And boulev9.Top = 44 Or boulev10.Left = 516 And boulev10.Top =
                  44 Or boulev11.Left = 516 And boulev11.Top = 44 Or boulev12.Left = 516 And boulev12.Top = 44 Or boulev13.Left = 516 And
                  boulev13.Top = 44 Or boulev14.Left = 516 And boulev14.Top = 44 Or bouler1.Left = 516 And bouler1.Top = 44 Or bouler2.Left =
                  516 And bouler2.Top = 44 Or bouler3.Left = 516 And bouler3.Top = 44 Or bouler4.Left = 516 And bouler4.Top = 44 Or
                  bouler5.Left = 516 And bouler5.Top = 44 Or bouler6.Left = 516 And bouler6.Top = 44 Or bouler7.Left = 516 And bouler7.Top =
                  44 Or bouler8.Left = 516 And bouler8.Top = 44 Or bouler9.Left = 516 And bouler9.Top = 44 Or bouler10.Left = 516 And
                  bouler10.Top = 44 Or bouler11.Left = 516 And bouler11.Top = 44 Or bouler12.Left = 516 And bouler12.Top = 44 Or bouler13.Left =
                  516 And bouler13.Top = 44 Or bouler14.Left = 516 And bouler14.Top = 44))
                            If bloquee Then
                            Else
                                ' Seventh and last column, Left 612. Only the slot at Top 44 is
                                ' examined, and balls at any other Top value are not looked at
                                ' when deciding whether the column is blocked.
                                bloquee = (boulev9.Left = 612 And boulev9.Top = 12 And (boulev1.Left = 612 And boulev1.Top = 44 Or boulev2.Left = 612 And
                boulev2.Top = 44 Or boulev3.Left = 612 And boulev3.Top = 44 Or boulev4.Left = 612 And boulev4.Top = 44 Or boulev5.Left =
                612 And boulev5.Top = 44 Or boulev6.Left = 612 And boulev6.Top = 44 Or boulev7.Left = 612 And boulev7.Top = 44 Or
                boulev8.Left = 612 And boulev8.Top = 44 Or boulev9.Left = 612 And boulev9.Top = 44 Or boulev10.Left = 612 And boulev10.Top =
                44 Or boulev11.Left = 612 And boulev11.Top = 44 Or boulev12.Left = 612 And boulev12.Top = 44 Or boulev13.Left = 612 And
                boulev13.Top = 44 Or boulev14.Left = 612 And boulev14.Top = 44 Or bouler1.Left = 612 And bouler1.Top = 44 Or bouler2.Left =
                612 And bouler2.Top = 44 Or bouler3.Left = 612 And bouler3.Top = 44 Or bouler4.Left = 612 And bouler4.Top = 44 Or
                bouler5.Left = 612 And bouler5.Top = 44 Or bouler6.Left = 612 And bouler6.Top = 44 Or bouler7.Left = 612 And bouler7.Top =
                44 Or bouler8.Left = 612 And bouler8.Top = 44 Or bouler9.Left = 612 And bouler9.Top = 44 Or bouler10.Left = 612 And
                bouler10.Top = 44 Or bouler11.Left = 612 And bouler11.Top = 44 Or bouler12.Left = 612 And bouler12.Top = 44 Or bouler13.Left =
                612 And bouler13.Top = 44 Or bouler14.Left = 612 And bouler14.Top = 44))
                                ' Reached when no column test matched. That includes a free slot
                                ' under boulev9, and also a release away from Top 12 or off the
                                ' column positions, because every column test requires boulev9 to
                                ' be at Top 12.
                                If bloquee Then
                                Else
                                    ' A tour of 2 is green's turn. On red's turn the ball stays
                                    ' where it is.
                                    If tour = 2 Then
                                        ' This repeats the column test, so the ball moves only if
                                        ' it was released exactly on one of the seven column
                                        ' positions at Top 12. A release anywhere else changes
                                        ' nothing.
                                        If boulev9.Location.X = 132 And boulev9.Location.Y = 12 Or boulev9.Location.X = 36 And boulev9.Location.Y = 12 Or
             boulev9.Location.X = 228 And boulev9.Location.Y = 12 Or boulev9.Location.X = 324 And boulev9.Location.Y = 12 Or
             boulev9.Location.X = 420 And boulev9.Location.Y = 12 Or boulev9.Location.X = 516 And boulev9.Location.Y = 12 Or
             boulev9.Location.X = 612 And boulev9.Location.Y = 12 Then
                                            ' valtimer1 is cleared first and then copied into sec,
                                            ' so both hold 0 after a successful move. On a blocked
                                            ' or ignored release neither is touched.
                                            valtimer1 = 0
                                            sec = valtimer1
                                            ' The end value boulev9.Top + 32 is computed once when
                                            ' the loop starts, so changing Top inside the loop
                                            ' does not move the target. From Top 12 the loop runs
                                            ' i = 12 to 44, 33 steps, and the ball finishes at Top
                                            ' 44, the slot just tested as free.
                                            For i = boulev9.Top To boulev9.Top + 32
                                                boulev9.Top = i
                                                ' Raising the ball to the top of the z-order on each
                                                ' step keeps it drawn over the other controls it
                                                ' passes.
                                                boulev9.BringToFront()
                                            Next
                                            ' Setting tour to 1 makes this handler ignore further
                                            ' releases of boulev9, because the move needs tour =
                                            ' 2.
                                            tour = 1
                                            ' After a move, boulerouge is visible and bouleverte
                                            ' is hidden, and both are switched in the same step as
                                            ' the turn change.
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
