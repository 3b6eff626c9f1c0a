' Handles mouse input on the game board form. Releasing green ball boulev14 first tests whether
' the column it waits above is full, by comparing the pixel positions of all 28 ball controls
' (boulev1-14 and bouler1-14) with that column's cell at Top 44. If the column is free and it is
' turn 2, the ball slides down one row and play passes to turn 1. The turn number tour and the
' counters valtimer1 and sec are form state that this handler reads and resets. The other handlers
' quit the application, call restart, or set the cursor to Hand over clickable controls and back
' to Default over the background.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	Private Sub boulev14_mouseUpEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles boulev14.MouseUpEvent
        Dim bloquee As Boolean
        ' The column is full when boulev14 waits at Top 12 above Left 36 and any ball of either
        ' colour sits at Left 36, Top 44. In VB, And binds tighter than Or, so each Left/Top pair
        ' groups before the Ors join them. And and Or don't short-circuit, so all comparisons run
        ' every time. Example: boulev14 at (36,12) and bouler3 at (36,44) makes bloquee True.
        ' boulev14's own term inside the list can never be true here, because the outer test
        ' already needs its Top to be 12.
        bloquee = (boulev14.Left = 36 And boulev14.Top = 12) And (boulev1.Left = 36 And boulev1.Top = 44 Or boulev2.Left = 36 And boulev2.Top = 44 Or boulev3.Left = 36 And boulev3.Top = 44 Or boulev4.Left = 36 And boulev4.Top = 44 Or boulev5.Left = 36 And boulev5.Top = 44 Or boulev6.Left = 36 And boulev6.Top = 44 Or boulev7.Left = 36 And boulev7.Top = 44 Or boulev8.Left = 36 And boulev8.Top = 44 Or boulev9.Left = 36 And boulev9.Top = 44 Or boulev10.Left = 36 And boulev10.Top = 44 Or boulev11.Left = 36 And boulev11.Top = 44 Or boulev12.Left = 36 And boulev12.Top = 44 Or boulev13.Left = 36 And boulev13.Top = 44 Or boulev14.Left = 36 And boulev14.Top = 44 Or bouler1.Left = 36 And bouler1.Top = 44 Or bouler2.Left = 36 And bouler2.Top = 44 Or bouler3.Left = 36 And bouler3.Top = 44 Or bouler4.Left = 36 And bouler4.Top = 44 Or bouler5.Left = 36 And bouler5.Top = 44 Or bouler6.Left = 36 And bouler6.Top = 44 Or bouler7.Left = 36 And bouler7.Top = 44 Or bouler8.Left = 36 And bouler8.Top = 44 Or bouler9.Left = 36 And bouler9.Top = 44 Or bouler10.Left = 36 And bouler10.Top = 44 Or bouler11.Left = 36 And bouler11.Top = 44 Or bouler12.Left = 36 And bouler12.Top = 44 Or bouler13.Left = 36 And bouler13.Top = 44 Or bouler14.Left = 36 And bouler14.Top = 44)
        ' A full column ends the handler at once, leaving the ball where it is and the turn
        ' unchanged.
        If bloquee Then
            Exit Sub
        Else
            ' Same test for the column at Left 132. Columns lie 96 pixels apart (36, 132, 228,
            ' 324, 420, 516, 612), and positions must match exactly for a test to fire. This runs
            ' only when every earlier column test was False.
            bloquee = (boulev14.Left = 132 And boulev14.Top = 12) And (boulev1.Left = 132 And boulev1.Top = 44 Or boulev2.Left = 132 And boulev2.Top = 44 Or boulev3.Left = 132 And boulev3.Top = 44 Or boulev4.Left = 132 And boulev4.Top = 44 Or boulev5.Left = 132 And boulev5.Top = 44 Or boulev6.Left = 132 And boulev6.Top = 44 Or boulev7.Left = 132 And boulev7.Top = 44 Or boulev8.Left = 132 And boulev8.Top = 44 Or boulev9.Left = 132 And boulev9.Top = 44 Or boulev10.Left = 132 And boulev10.Top = 44 Or boulev11.Left = 132 And boulev11.Top = 44 Or boulev12.Left = 132 And boulev12.Top = 44 Or boulev13.Left = 132 And boulev13.Top = 44 Or boulev14.Left = 132 And boulev14.Top = 44 Or bouler1.Left = 132 And bouler1.Top = 44 Or bouler2.Left = 132 And bouler2.Top = 44 Or bouler3.Left = 132 And bouler3.Top = 44 Or bouler4.Left = 132 And bouler4.Top = 44 Or bouler5.Left = 132 And bouler5.Top = 44 Or bouler6.Left = 132 And bouler6.Top = 44 Or bouler7.Left = 132 And bouler7.Top = 44 Or bouler8.Left = 132 And bouler8.Top = 44 Or bouler9.Left = 132 And bouler9.Top = 44 Or bouler10.Left = 132 And bouler10.Top = 44 Or bouler11.Left = 132 And bouler11.Top = 44 Or bouler12.Left = 132 And bouler12.Top = 44 Or bouler13.Left = 132 And bouler13.Top = 44 Or bouler14.Left = 132 And bouler14.Top = 44)
            If bloquee Then
                Exit Sub
            Else
                ' Column at Left 228, reached only if the columns at 36 and 132 were not blocked.
                bloquee = (boulev14.Left = 228 And boulev14.Top = 12) And (boulev1.Left = 228 And boulev1.Top = 44 Or boulev2.Left = 228 And boulev2.Top = 44 Or boulev3.Left = 228 And boulev3.Top = 44 Or boulev4.Left = 228 And boulev4.Top = 44 Or boulev5.Left = 228 And boulev5.Top = 44 Or boulev6.Left = 228 And boulev6.Top = 44 Or boulev7.Left = 228 And boulev7.Top = 44 Or boulev8.Left = 228 And boulev8.Top = 44 Or boulev9.Left = 228 And boulev9.Top = 44 Or boulev10.Left = 228 And boulev10.Top = 44 Or boulev11.Left = 228 And boulev11.Top = 44 Or boulev12.Left = 228 And boulev12.Top = 44 Or boulev13.Left = 228 And boulev13.Top = 44 Or boulev14.Left = 228 And boulev14.Top = 44 Or bouler1.Left = 228 And bouler1.Top = 44 Or bouler2.Left = 228 And bouler2.Top = 44 Or bouler3.Left = 228 And bouler3.Top = 44 Or bouler4.Left = 228 And bouler4.Top = 44 Or bouler5.Left = 228 And bouler5.Top = 44 Or bouler6.Left = 228 And bouler6.Top = 44 Or bouler7.Left = 228 And bouler7.Top = 44 Or bouler8.Left = 228 And bouler8.Top = 44 Or bouler9.Left = 228 And bouler9.Top = 44 Or bouler10.Left = 228 And bouler10.Top = 44 Or bouler11.Left = 228 And bouler11.Top = 44 Or bouler12.Left = 228 And bouler12.Top = 44 Or bouler13.Left = 228 And bouler13.Top = 44 Or bouler14.Left = 228 And bouler14.Top = 44)
                If bloquee Then
                    Exit Sub
                Else
                    ' Column at Left 324, checked the same way against Top 44.
                    bloquee = (boulev14.Left = 324 And boulev14.Top = 12) And (boulev1.Left = 324 And boulev1.Top = 44 Or boulev2.Left = 324 And boulev2.Top = 44 Or boulev3.Left = 324 And boulev3.Top = 44 Or boulev4.Left = 324 And boulev4.Top = 44 Or boulev5.Left = 324 And boulev5.Top = 44 Or boulev6.Left = 324 And boulev6.Top = 44 Or boulev7.Left = 324 And boulev7.Top = 44 Or boulev8.Left = 324 And boulev8.Top = 44 Or boulev9.Left = 324 And boulev9.Top = 44 Or boulev10.Left = 324 And boulev10.Top = 44 Or boulev11.Left = 324 And boulev11.Top = 44 Or boulev12.Left = 324 And boulev12.Top = 44 Or boulev13.Left = 324 And boulev13.Top = 44 Or boulev14.Left = 324 And boulev14.Top = 44 Or bouler1.Left = 324 And bouler1.Top = 44 Or bouler2.Left = 324 And bouler2.Top = 44 Or bouler3.Left = 324 And bouler3.Top = 44 Or bouler4.Left = 324 And bouler4.Top = 44 Or bouler5.Left = 324 And bouler5.Top = 44 Or bouler6.Left = 324 And bouler6.Top = 44 Or bouler7.Left = 324 And bouler7.Top = 44 Or bouler8.Left = 324 And bouler8.Top = 44 Or bouler9.Left = 324 And bouler9.Top = 44 Or bouler10.Left = 324 And bouler10.Top = 44 Or bouler11.Left = 324 And bouler11.Top = 44 Or bouler12.Left = 324 And bouler12.Top = 44 Or bouler13.Left = 324 And bouler13.Top = 44 Or bouler14.Left = 324 And bouler14.Top = 44)
                    If bloquee Then
                        Exit Sub
                    Else
                        ' Column at Left 420, checked the same way against Top 44.
                        bloquee = (boulev14.Left = 420 And boulev14.Top = 12) And (boulev1.Left = 420 And boulev1.Top = 44 Or boulev2.Left = 420 And boulev2.Top = 44 Or boulev3.Left = 420 And boulev3.Top = 44 Or boulev4.Left = 420 And boulev4.Top = 44 Or boulev5.Left = 420 And boulev5.Top = 44 Or boulev6.Left = 420 And boulev6.Top = 44 Or boulev7.Left = 420 And boulev7.Top = 44 Or boulev8.Left = 420 And boulev8.Top = 44 Or boulev9.Left = 420 And boulev9.Top = 44 Or boulev10.Left = 420 And boulev10.Top = 44 Or boulev11.Left = 420 And boulev11.Top = 44 Or boulev12.Left = 420 And boulev12.Top = 44 Or boulev13.Left = 420 And boulev13.Top = 44 Or boulev14.Left = 420 And boulev14.Top = 44 Or bouler1.Left = 420 And bouler1.Top = 44 Or bouler2.Left = 420 And bouler2.Top = 44 Or bouler3.Left = 420 And bouler3.Top = 44 Or bouler4.Left = 420 And bouler4.Top = 44 Or bouler5.Left = 420 And bouler5.Top = 44 Or bouler6.Left = 420 And bouler6.Top = 44 Or bouler7.Left = 420 And bouler7.Top = 44 Or bouler8.Left = 420 And bouler8.Top = 44 Or bouler9.Left = 420 And bouler9.Top = 44 Or bouler10.Left = 420 And bouler10.Top = 44 Or bouler11.Left = 420 And bouler11.Top = 44 Or bouler12.Left = 420 And bouler12.Top = 44 Or bouler13.Left = 420 And bouler13.Top = 44 Or bouler14.Left = 420 And bouler14.Top = 44)
                        If bloquee Then
                            Exit Sub
                        Else
                            ' Column at Left 516, checked the same way against Top 44.
                            bloquee = (boulev14.Left = 516 And boulev14.Top = 12) And (boulev1.Left = 516 And boulev1.Top = 44 Or boulev2.Left = 516 And boulev2.Top = 44 Or boulev3.Left = 516 And boulev3.Top = 44 Or boulev4.Left = 516 And boulev4.Top = 44 Or boulev5.Left = 516 And boulev5.Top = 44 Or boulev6.Left = 516 And boulev6.Top = 44 Or boulev7.Left = 516 And boulev7.Top = 44 Or boulev8.Left = 516 And boulev8.Top = 44 Or boulev9.Left = 516 And boulev9.Top = 44 Or boulev10.Left = 516 And boulev10.Top = 44 Or boulev11.Left = 516 And boulev11.Top = 44 Or boulev12.Left = 516 And boulev12.Top = 44 Or boulev13.Left = 516 And boulev13.Top = 44 Or boulev14.Left = 516 And boulev14.Top = 44 Or bouler1.Left = 516 And bouler1.Top = 44 Or bouler2.Left = 516 And bouler2.Top = 44 Or bouler3.Left = 516 And bouler3.Top = 44 Or bouler4.Left = 516 And bouler4.Top = 44 Or bouler5.Left = 516 And bouler5.Top = 44 Or bouler6.Left = 516 And bouler6.Top = 44 Or bouler7.Left = 516 And bouler7.Top = 44 Or bouler8.Left = 516 And bouler8.Top = 44 Or bouler9.Left = 516 And bouler9.Top = 44 Or bouler10.Left = 516 And bouler10.Top = 44 Or bouler11.Left = 516 And bouler11.Top = 44 Or bouler12.Left = 516 And bouler12.Top = 44 Or bouler13.Left = 516 And bouler13.Top = 44 Or bouler14.Left = 516 And bouler14.Top = 44)
                            If bloquee Then
                                Exit Sub
                            Else
                                ' Last column, at Left 612. If boulev14 is not at Top 12 at all,
                                ' every outer And is False, so no test blocks and control falls
                                ' through to the turn check below.
                                bloquee = (boulev14.Left = 612 And boulev14.Top = 12) And (boulev1.Left = 612 And boulev1.Top = 44 Or boulev2.Left = 612 And boulev2.Top = 44 Or boulev3.Left = 612 And boulev3.Top = 44 Or boulev4.Left = 612 And boulev4.Top = 44 Or boulev5.Left = 612 And boulev5.Top = 44 Or boulev6.Left = 612 And boulev6.Top = 44 Or boulev7.Left = 612 And boulev7.Top = 44 Or boulev8.Left = 612 And boulev8.Top = 44 Or boulev9.Left = 612 And boulev9.Top = 44 Or boulev10.Left = 612 And boulev10.Top = 44 Or boulev11.Left = 612 And boulev11.Top = 44 Or boulev12.Left = 612 And boulev12.Top = 44 Or boulev13.Left = 612 And boulev13.Top = 44 Or boulev14.Left = 612 And boulev14.Top = 44 Or bouler1.Left = 612 And bouler1.Top = 44 Or bouler2.Left = 612 And bouler2.Top = 44 Or bouler3.Left = 612 And bouler3.Top = 44 Or bouler4.Left = 612 And bouler4.Top = 44 Or bouler5.Left = 612 And bouler5.Top = 44 Or bouler6.Left = 612 And bouler6.Top = 44 Or bouler7.Left = 612 And bouler7.Top = 44 Or bouler8.Left = 612 And bouler8.Top = 44 Or bouler9.Left = 612 And bouler9.Top = 44 Or bouler10.Left = 612 And bouler10.Top = 44 Or bouler11.Left = 612 And bouler11.Top = 44 Or bouler12.Left = 612 And bouler12.Top = 44 Or bouler13.Left = 612 And bouler13.Top = 44 Or bouler14.Left = 612 And bouler14.Top = 44)
                                If bloquee Then
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' Only turn 2 lets a green ball move. On any other turn the release does nothing.
        If tour = 2 Then
            ' Runs the drop only when boulev14 sits on one of the seven waiting slots: Top 12 and
            ' one of the seven column Lefts. Location.X and Location.Y are the same values as Left
            ' and Top. A ball already dropped to Top 44 fails this test, so releasing it again
            ' does not move it further.
            If boulev14.Location.X = 132 And boulev14.Location.Y = 12 Or boulev14.Location.X = 36 And boulev14.Location.Y = 12 Or boulev14.Location.X = 228 And boulev14.Location.Y = 12 Or boulev14.Location.X = 324 And boulev14.Location.Y = 12 Or boulev14.Location.X = 420 And boulev14.Location.Y = 12 Or boulev14.Location.X = 516 And boulev14.Location.Y = 12 Or boulev14.Location.X = 612 And boulev14.Location.Y = 12 Then
                valtimer1 = 0

                sec = valtimer1
                ' The loop bounds are evaluated once, when the loop starts, so changing Top inside
                ' the loop does not extend the range. From Top 12 the loop sets Top to 12, 13,
                ' ..., 44, which is 33 assignments. The ball ends in the Top 44 cell that the
                ' blocking tests examine.
                For i = boulev14.Top To boulev14.Top + 32

                    boulev14.Top = i

                    ' Brings the moving ball to the front at each step, so it is drawn above any
                    ' control it overlaps.
                    boulev14.BringToFront()
                Next i
                ' The turn passes to 1 only after the drop. The indicators swap to match:
                ' boulerouge is shown and bouleverte is hidden. A blocked release, or one made
                ' away from a waiting slot, leaves both the turn and the indicators as they were.
                tour = 1
                boulerouge.Visible = True
                bouleverte.Visible = False
            End If
        End If

	End Sub

	Private Sub onoff_mouseUpEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles onoff.MouseUpEvent
		' Application.Exit closes every open form and ends the message loop, so the game quits
		' without asking.
		Application.Exit()
	End Sub

	Private Sub boutonon_mouseUpEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles boutonon.MouseUpEvent
        ' Hands all resetting work to restart. Nothing else happens on this release.
        restart()
	End Sub

	Private Sub onoff_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles onoff.MouseMoveEvent
		' Shows the Hand cursor while the pointer is over the quit control. Form1_MouseMove and
		' Panel1_MouseMove set the cursor back to Default, so it does not stay a hand after the
		' pointer leaves.
		Cursor = System.Windows.Forms.Cursors.Hand
	End Sub

	Private Sub Form1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
		' Resets the cursor when the pointer is over the bare form.
		Cursor = System.Windows.Forms.Cursors.Default
	End Sub

	Private Sub chronometre_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles chronometre.MouseMoveEvent
		' The chronometre control gets the Hand cursor, like the other clickable controls.
		Cursor = System.Windows.Forms.Cursors.Hand
	End Sub

	Private Sub Panel1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseMove
		' Panel1 counts as background, so moving over it restores the Default cursor.
		Cursor = System.Windows.Forms.Cursors.Default
	End Sub

	Private Sub seul_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles seul.MouseMove
		' seul is treated as clickable and shows the Hand cursor.
		Cursor = System.Windows.Forms.Cursors.Hand
	End Sub

	Private Sub a2_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles a2.MouseMove
		' a2 is treated as clickable and shows the Hand cursor.
		Cursor = System.Windows.Forms.Cursors.Hand
	End Sub

	Private Sub boulev1_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles boulev1.MouseMoveEvent
		' The Hand cursor appears only while the ball is in the waiting row at Top 12, the only
		' row where the release handler moves a ball. A ball at any other Top gets Default, which
		' marks it as no longer movable.
		If boulev1.Top = 12 Then
			Cursor = System.Windows.Forms.Cursors.Hand
		Else
			Cursor = System.Windows.Forms.Cursors.Default
		End If
	End Sub

	Private Sub boulev2_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles boulev2.MouseMoveEvent
		' Same rule for boulev2: Hand at Top 12, Default anywhere else.
		If boulev2.Top = 12 Then
			Cursor = System.Windows.Forms.Cursors.Hand
		Else
			Cursor = System.Windows.Forms.Cursors.Default
		End If
	End Sub

	Private Sub boulev3_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles boulev3.MouseMoveEvent
		' Same rule for boulev3: Hand at Top 12, Default anywhere else.
		If boulev3.Top = 12 Then
			Cursor = System.Windows.Forms.Cursors.Hand
		Else
			Cursor = System.Windows.Forms.Cursors.Default
		End If
	End Sub
End Class
