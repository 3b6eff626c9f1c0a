' Handles the release of the piece control bouler7 on Panel1 by lifting it from row 528 to row
' 496, but only when tour is 1 and nothing already sits on that upper square. Seven guard clauses
' first compare bouler7's position with all 28 piece controls (boulev1–14 and bouler1–14). If any
' of them already occupies the square 32 pixels above, the handler exits. Otherwise the piece is
' animated upward, and any of bouler8–bouler14 sitting 30 pixels to its left on row 528 is slid
' right by 30. The handler then sets tour to 2, swaps the indicators and may call ordi or ordi2.
' It shares tour, valtimer1, sec and simulemouse with the rest of Form1, and every test is an
' exact pixel equality, so pieces must sit on exact coordinates.
Partial Public Class Form1

    ''' <summary>
    ''' The guards and the move test use seven columns at Left 36, 132, …, 612, spaced 96 apart. A
    ''' release in any other column, or on any row other than Top 528, falls through without
    ''' changing anything.
    ''' </summary>
    Private Sub bouler7_mouseUpEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles bouler7.MouseUpEvent


        ' If bouler7 is at (36, 528) and any piece from boulev1–14 or bouler1–14 is at (36, 496),
        ' the handler exits. VB's And binds tighter than Or, so each "Left = 36 And Top = 496"
        ' pair is tested as a unit. These operators don't short-circuit, so all 28 pairs are
        ' evaluated every time.
        If bouler7.Left = 36 And bouler7.Top = 528 And (boulev1.Left = 36 And boulev1.Top = 496 Or boulev2.Left = 36 And boulev2.Top = 496 Or boulev3.Left = 36 And boulev3.Top = 496 Or boulev4.Left = 36 And boulev4.Top = 496 Or boulev5.Left = 36 And boulev5.Top = 496 Or boulev6.Left = 36 And boulev6.Top = 496 Or boulev7.Left = 36 And boulev7.Top = 496 Or boulev8.Left = 36 And boulev8.Top = 496 Or boulev9.Left = 36 And boulev9.Top = 496 Or boulev10.Left = 36 And boulev10.Top = 496 Or boulev11.Left = 36 And boulev11.Top = 496 Or boulev12.Left = 36 And boulev12.Top = 496 Or boulev13.Left = 36 And boulev13.Top = 496 Or boulev14.Left = 36 And boulev14.Top = 496 Or bouler1.Left = 36 And bouler1.Top = 496 Or bouler2.Left = 36 And bouler2.Top = 496 Or bouler3.Left = 36 And bouler3.Top = 496 Or bouler4.Left = 36 And bouler4.Top = 496 Or bouler5.Left = 36 And bouler5.Top = 496 Or bouler6.Left = 36 And bouler6.Top = 496 Or bouler7.Left = 36 And bouler7.Top = 496 Or bouler8.Left = 36 And bouler8.Top = 496 Or bouler9.Left = 36 And bouler9.Top = 496 Or bouler10.Left = 36 And bouler10.Top = 496 Or bouler11.Left = 36 And bouler11.Top = 496 Or bouler12.Left = 36 And bouler12.Top = 496 Or bouler13.Left = 36 And bouler13.Top = 496 Or bouler14.Left = 36 And bouler14.Top = 496) Then
            Exit Sub
        End If

        ' This is the same test for column 132. For example, bouler7 at (132, 528) with boulev3 at
        ' (132, 496) returns before tour is read, so tour stays unchanged.
        If bouler7.Left = 132 And bouler7.Top = 528 And (boulev1.Left = 132 And boulev1.Top = 496 Or boulev2.Left = 132 And boulev2.Top = 496 Or boulev3.Left = 132 And boulev3.Top = 496 Or boulev4.Left = 132 And boulev4.Top = 496 Or boulev5.Left = 132 And boulev5.Top = 496 Or boulev6.Left = 132 And boulev6.Top = 496 Or boulev7.Left = 132 And boulev7.Top = 496 Or boulev8.Left = 132 And boulev8.Top = 496 Or boulev9.Left = 132 And boulev9.Top = 496 Or boulev10.Left = 132 And boulev10.Top = 496 Or boulev11.Left = 132 And boulev11.Top = 496 Or boulev12.Left = 132 And boulev12.Top = 496 Or boulev13.Left = 132 And boulev13.Top = 496 Or boulev14.Left = 132 And boulev14.Top = 496 Or bouler1.Left = 132 And bouler1.Top = 496 Or bouler2.Left = 132 And bouler2.Top = 496 Or bouler3.Left = 132 And bouler3.Top = 496 Or bouler4.Left = 132 And bouler4.Top = 496 Or bouler5.Left = 132 And bouler5.Top = 496 Or bouler6.Left = 132 And bouler6.Top = 496 Or bouler7.Left = 132 And bouler7.Top = 496 Or bouler8.Left = 132 And bouler8.Top = 496 Or bouler9.Left = 132 And bouler9.Top = 496 Or bouler10.Left = 132 And bouler10.Top = 496 Or bouler11.Left = 132 And bouler11.Top = 496 Or bouler12.Left = 132 And bouler12.Top = 496 Or bouler13.Left = 132 And bouler13.Top = 496 Or bouler14.Left = 132 And bouler14.Top = 496) Then
            Exit Sub
        End If

        If bouler7.Left = 228 And bouler7.Top = 528 And (boulev1.Left = 228 And boulev1.Top = 496 Or boulev2.Left = 228 And boulev2.Top = 496 Or boulev3.Left = 228 And boulev3.Top = 496 Or boulev4.Left = 228 And boulev4.Top = 496 Or boulev5.Left = 228 And boulev5.Top = 496 Or boulev6.Left = 228 And boulev6.Top = 496 Or boulev7.Left = 228 And boulev7.Top = 496 Or boulev8.Left = 228 And boulev8.Top = 496 Or boulev9.Left = 228 And boulev9.Top = 496 Or boulev10.Left = 228 And boulev10.Top = 496 Or boulev11.Left = 228 And boulev11.Top = 496 Or boulev12.Left = 228 And boulev12.Top = 496 Or boulev13.Left = 228 And boulev13.Top = 496 Or boulev14.Left = 228 And boulev14.Top = 496 Or bouler1.Left = 228 And bouler1.Top = 496 Or bouler2.Left = 228 And bouler2.Top = 496 Or bouler3.Left = 228 And bouler3.Top = 496 Or bouler4.Left = 228 And bouler4.Top = 496 Or bouler5.Left = 228 And bouler5.Top = 496 Or bouler6.Left = 228 And bouler6.Top = 496 Or bouler7.Left = 228 And bouler7.Top = 496 Or bouler8.Left = 228 And bouler8.Top = 496 Or bouler9.Left = 228 And bouler9.Top = 496 Or bouler10.Left = 228 And bouler10.Top = 496 Or bouler11.Left = 228 And bouler11.Top = 496 Or bouler12.Left = 228 And bouler12.Top = 496 Or bouler13.Left = 228 And bouler13.Top = 496 Or bouler14.Left = 228 And bouler14.Top = 496) Then
            Exit Sub
        End If

        If bouler7.Left = 324 And bouler7.Top = 528 And (boulev1.Left = 324 And boulev1.Top = 496 Or boulev2.Left = 324 And boulev2.Top = 496 Or boulev3.Left = 324 And boulev3.Top = 496 Or boulev4.Left = 324 And boulev4.Top = 496 Or boulev5.Left = 324 And boulev5.Top = 496 Or boulev6.Left = 324 And boulev6.Top = 496 Or boulev7.Left = 324 And boulev7.Top = 496 Or boulev8.Left = 324 And boulev8.Top = 496 Or boulev9.Left = 324 And boulev9.Top = 496 Or boulev10.Left = 324 And boulev10.Top = 496 Or boulev11.Left = 324 And boulev11.Top = 496 Or boulev12.Left = 324 And boulev12.Top = 496 Or boulev13.Left = 324 And boulev13.Top = 496 Or boulev14.Left = 324 And boulev14.Top = 496 Or bouler1.Left = 324 And bouler1.Top = 496 Or bouler2.Left = 324 And bouler2.Top = 496 Or bouler3.Left = 324 And bouler3.Top = 496 Or bouler4.Left = 324 And bouler4.Top = 496 Or bouler5.Left = 324 And bouler5.Top = 496 Or bouler6.Left = 324 And bouler6.Top = 496 Or bouler7.Left = 324 And bouler7.Top = 496 Or bouler8.Left = 324 And bouler8.Top = 496 Or bouler9.Left = 324 And bouler9.Top = 496 Or bouler10.Left = 324 And bouler10.Top = 496 Or bouler11.Left = 324 And bouler11.Top = 496 Or bouler12.Left = 324 And bouler12.Top = 496 Or bouler13.Left = 324 And bouler13.Top = 496 Or bouler14.Left = 324 And bouler14.Top = 496) Then
            Exit Sub
        End If

        If bouler7.Left = 420 And bouler7.Top = 528 And (boulev1.Left = 420 And boulev1.Top = 496 Or boulev2.Left = 420 And boulev2.Top = 496 Or boulev3.Left = 420 And boulev3.Top = 496 Or boulev4.Left = 420 And boulev4.Top = 496 Or boulev5.Left = 420 And boulev5.Top = 496 Or boulev6.Left = 420 And boulev6.Top = 496 Or boulev7.Left = 420 And boulev7.Top = 496 Or boulev8.Left = 420 And boulev8.Top = 496 Or boulev9.Left = 420 And boulev9.Top = 496 Or boulev10.Left = 420 And boulev10.Top = 496 Or boulev11.Left = 420 And boulev11.Top = 496 Or boulev12.Left = 420 And boulev12.Top = 496 Or boulev13.Left = 420 And boulev13.Top = 496 Or boulev14.Left = 420 And boulev14.Top = 496 Or bouler1.Left = 420 And bouler1.Top = 496 Or bouler2.Left = 420 And bouler2.Top = 496 Or bouler3.Left = 420 And bouler3.Top = 496 Or bouler4.Left = 420 And bouler4.Top = 496 Or bouler5.Left = 420 And bouler5.Top = 496 Or bouler6.Left = 420 And bouler6.Top = 496 Or bouler7.Left = 420 And bouler7.Top = 496 Or bouler8.Left = 420 And bouler8.Top = 496 Or bouler9.Left = 420 And bouler9.Top = 496 Or bouler10.Left = 420 And bouler10.Top = 496 Or bouler11.Left = 420 And bouler11.Top = 496 Or bouler12.Left = 420 And bouler12.Top = 496 Or bouler13.Left = 420 And bouler13.Top = 496 Or bouler14.Left = 420 And bouler14.Top = 496) Then
            Exit Sub
        End If

        If bouler7.Left = 516 And bouler7.Top = 528 And (boulev1.Left = 516 And boulev1.Top = 496 Or boulev2.Left = 516 And boulev2.Top = 496 Or boulev3.Left = 516 And boulev3.Top = 496 Or boulev4.Left = 516 And boulev4.Top = 496 Or boulev5.Left = 516 And boulev5.Top = 496 Or boulev6.Left = 516 And boulev6.Top = 496 Or boulev7.Left = 516 And boulev7.Top = 496 Or boulev8.Left = 516 And boulev8.Top = 496 Or boulev9.Left = 516 And boulev9.Top = 496 Or boulev10.Left = 516 And boulev10.Top = 496 Or boulev11.Left = 516 And boulev11.Top = 496 Or boulev12.Left = 516 And boulev12.Top = 496 Or boulev13.Left = 516 And boulev13.Top = 496 Or boulev14.Left = 516 And boulev14.Top = 496 Or bouler1.Left = 516 And bouler1.Top = 496 Or bouler2.Left = 516 And bouler2.Top = 496 Or bouler3.Left = 516 And bouler3.Top = 496 Or bouler4.Left = 516 And bouler4.Top = 496 Or bouler5.Left = 516 And bouler5.Top = 496 Or bouler6.Left = 516 And bouler6.Top = 496 Or bouler7.Left = 516 And bouler7.Top = 496 Or bouler8.Left = 516 And bouler8.Top = 496 Or bouler9.Left = 516 And bouler9.Top = 496 Or bouler10.Left = 516 And bouler10.Top = 496 Or bouler11.Left = 516 And bouler11.Top = 496 Or bouler12.Left = 516 And bouler12.Top = 496 Or bouler13.Left = 516 And bouler13.Top = 496 Or bouler14.Left = 516 And bouler14.Top = 496) Then
            Exit Sub
        End If

        ' The last column is 612 = 36 + 6 × 96. Adding a column means adding another guard here
        ' and another pair in the move test below, which repeats the same seven positions.
        If bouler7.Left = 612 And bouler7.Top = 528 And (boulev1.Left = 612 And boulev1.Top = 496 Or boulev2.Left = 612 And boulev2.Top = 496 Or boulev3.Left = 612 And boulev3.Top = 496 Or boulev4.Left = 612 And boulev4.Top = 496 Or boulev5.Left = 612 And boulev5.Top = 496 Or boulev6.Left = 612 And boulev6.Top = 496 Or boulev7.Left = 612 And boulev7.Top = 496 Or boulev8.Left = 612 And boulev8.Top = 496 Or boulev9.Left = 612 And boulev9.Top = 496 Or boulev10.Left = 612 And boulev10.Top = 496 Or boulev11.Left = 612 And boulev11.Top = 496 Or boulev12.Left = 612 And boulev12.Top = 496 Or boulev13.Left = 612 And boulev13.Top = 496 Or boulev14.Left = 612 And boulev14.Top = 496 Or bouler1.Left = 612 And bouler1.Top = 496 Or bouler2.Left = 612 And bouler2.Top = 496 Or bouler3.Left = 612 And bouler3.Top = 496 Or bouler4.Left = 612 And bouler4.Top = 496 Or bouler5.Left = 612 And bouler5.Top = 496 Or bouler6.Left = 612 And bouler6.Top = 496 Or bouler7.Left = 612 And bouler7.Top = 496 Or bouler8.Left = 612 And bouler8.Top = 496 Or bouler9.Left = 612 And bouler9.Top = 496 Or bouler10.Left = 612 And bouler10.Top = 496 Or bouler11.Left = 612 And bouler11.Top = 496 Or bouler12.Left = 612 And bouler12.Top = 496 Or bouler13.Left = 612 And bouler13.Top = 496 Or bouler14.Left = 612 And bouler14.Top = 496) Then
            Exit Sub
        End If


        ' This runs on every release that passes the blocking checks, before the turn is checked.
        ' Only red's turn moves the piece. On green's turn the release has no further effect.
        If tour = 1 Then


            ' This repeats the seven-column test using Location.X/Y, which equal Left/Top. Only a
            ' release exactly on row 528 in one of those columns moves the piece, so a release
            ' anywhere else leaves tour at 1.
            If bouler7.Location.X = 132 And bouler7.Location.Y = 528 Or bouler7.Location.X = 36 And bouler7.Location.Y = 528 Or bouler7.Location.X = 228 And bouler7.Location.Y = 528 Or bouler7.Location.X = 324 And bouler7.Location.Y = 528 Or bouler7.Location.X = 420 And bouler7.Location.Y = 528 Or bouler7.Location.X = 516 And bouler7.Location.Y = 528 Or bouler7.Location.X = 612 And bouler7.Location.Y = 528 Then
                ' valtimer1 is zeroed and copied into sec, so both hold 0 after a move.
                valtimer1 = 0
                sec = valtimer1

                ' The For bounds are read once, so changing Top inside the loop doesn't move the
                ' end point. From 528 the loop sets Top to 528, 527, … 496, which is 33 steps,
                ' leaving the piece exactly on row 496, where the guards above look for occupants.
                For i = bouler7.Top To bouler7.Top - 32 Step -1
                    bouler7.Top = i
                    ' Calling BringToFront on each step keeps the moving piece drawn above any
                    ' overlapping controls.
                    bouler7.BringToFront()
                Next

                ' This builds the names "bouler8" to "bouler14" in turn and scans every control in
                ' Panel1 for each one, making seven passes over the whole panel. Only those seven
                ' controls can be slid.
                For i = 8 To 14 Step 1
                    bouler = "bouler" & i
                    For Each boule In Panel1.Controls
                        If boule.Name = bouler Then
                            ' Only Top moved, so bouler7.Left is unchanged. This picks a piece on
                            ' row 528 whose Left is 30 less than bouler7's column: with bouler7 at
                            ' 132, it matches a piece at Left 102. Every matching control among
                            ' the seven names is moved, not just the first.
                            If boule.Left = bouler7.Left - 30 And boule.Top = 528 Then
                                ' As in the loop above, the end value is fixed at the start. From
                                ' 102, Left runs to 132, putting the piece into the spot bouler7
                                ' just left on row 528.
                                For j = boule.Left To boule.Left + 30 Step 1
                                    boule.Left = j
                                    boule.BringToFront()
                                Next
                            End If
                        End If
                    Next
                Next


                ' tour is set to 2 before ordi or ordi2 runs, so those calls already see the new
                ' value.
                tour = 2

                ' Swaps the two turn indicators to match tour = 2.
                boulerouge.Visible = False
                bouleverte.Visible = True

                ' The call is made only when seul is checked. difficile selects ordi, otherwise
                ' ordi2 runs, and in both branches simulemouse is reset to 0 after the call
                ' returns.
                If seul.Checked = True Then
                    If difficile.Checked = True Then

                        ordi()
                        simulemouse = 0

                    Else

                        ordi2()
                        simulemouse = 0

                    End If

                End If

            End If

        End If

    End Sub

End Class
