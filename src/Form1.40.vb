' Handles the mouse-up on the bouler1 piece and decides whether it moves. It first refuses the
' move when bouler1 sits in the bottom slot (Top 528) of one of seven columns and any Boulev or
' bouler piece holds the slot directly above it (Top 496). Otherwise, while tour is 1 and bouler1
' is on the bottom row, it animates bouler1 up 32 pixels into that upper slot. It then slides any
' of bouler8 to bouler14 that sits 30 pixels to its left on the bottom row into the slot it left,
' and hands the turn over by setting tour to 2 and swapping the visible indicator. In
' single-player mode it then calls ordi or ordi2 and clears simulemouse, all form-level state
' shared with those routines.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	'jeu  : Bouler rouge ou bleu
    Private Sub bouler1_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles bouler1.MouseUpEvent
		
		
        'Si dessus une bouler1  de la couleur de l'autre je ne joue pas
        If ((bouler1.Left = 36) And (bouler1.Top = 528)) And ((Boulev1.Left = 36) And (Boulev1.Top = 496) Or (Boulev2.Left = 36) And (Boulev2.Top = 496) Or (Boulev3.Left = 36) And (Boulev3.Top = 496) Or (Boulev4.Left = 36) And (Boulev4.Top = 496) Or (Boulev5.Left = 36) And (Boulev5.Top = 496) Or (Boulev6.Left = 36) And (Boulev6.Top = 496) Or (Boulev7.Left = 36) And (Boulev7.Top = 496) Or (Boulev8.Left = 36) And (Boulev8.Top = 496) Or (Boulev9.Left = 36) And (Boulev9.Top = 496) Or (Boulev10.Left = 36) And (Boulev10.Top = 496) Or (Boulev11.Left = 36) And (Boulev11.Top = 496) Or (Boulev12.Left = 36) And (Boulev12.Top = 496) Or (Boulev13.Left = 36) And (Boulev13.Top = 496) Or (Boulev14.Left = 36) And (Boulev14.Top = 496) Or (bouler1.Left = 36) And (bouler1.Top = 496) Or (bouler2.Left = 36) And (bouler2.Top = 496) Or (bouler3.Left = 36) And (bouler3.Top = 496) Or (bouler4.Left = 36) And (bouler4.Top = 496) Or (bouler5.Left = 36) And (bouler5.Top = 496) Or (bouler6.Left = 36) And (bouler6.Top = 496) Or (bouler7.Left = 36) And (bouler7.Top = 496) Or (bouler8.Left = 36) And (bouler8.Top = 496) Or (bouler9.Left = 36) And (bouler9.Top = 496) Or (bouler10.Left = 36) And (bouler10.Top = 496) Or (bouler11.Left = 36) And (bouler11.Top = 496) Or (bouler12.Left = 36) And (bouler12.Top = 496) Or (bouler13.Left = 36) And (bouler13.Top = 496) Or (bouler14.Left = 36) And (bouler14.Top = 496)) Then
            ' Column 1 sits at Left 36. The condition relies on VB giving And higher precedence
            ' than Or, so each (Left And Top) pair is tested as a unit, and any one piece at (36,
            ' 496) is enough to block the move. bouler1 itself is in the list but cannot match
            ' here, since the outer test already pins its Top to 528.
            Exit Sub
        End If
		
		
		'collone 2
        If ((bouler1.Left = 132) And (bouler1.Top = 528)) And ((Boulev1.Left = 132) And (Boulev1.Top = 496) Or (Boulev2.Left = 132) And (Boulev2.Top = 496) Or (Boulev3.Left = 132) And (Boulev3.Top = 496) Or (Boulev4.Left = 132) And (Boulev4.Top = 496) Or (Boulev5.Left = 132) And (Boulev5.Top = 496) Or (Boulev6.Left = 132) And (Boulev6.Top = 496) Or (Boulev7.Left = 132) And (Boulev7.Top = 496) Or (Boulev8.Left = 132) And (Boulev8.Top = 496) Or (Boulev9.Left = 132) And (Boulev9.Top = 496) Or (Boulev10.Left = 132) And (Boulev10.Top = 496) Or (Boulev11.Left = 132) And (Boulev11.Top = 496) Or (Boulev12.Left = 132) And (Boulev12.Top = 496) Or (Boulev13.Left = 132) And (Boulev13.Top = 496) Or (Boulev14.Left = 132) And (Boulev14.Top = 496) Or (bouler1.Left = 132) And (bouler1.Top = 496) Or (bouler2.Left = 132) And (bouler2.Top = 496) Or (bouler3.Left = 132) And (bouler3.Top = 496) Or (bouler4.Left = 132) And (bouler4.Top = 496) Or (bouler5.Left = 132) And (bouler5.Top = 496) Or (bouler6.Left = 132) And (bouler6.Top = 496) Or (bouler7.Left = 132) And (bouler7.Top = 496) Or (bouler8.Left = 132) And (bouler8.Top = 496) Or (bouler9.Left = 132) And (bouler9.Top = 496) Or (bouler10.Left = 132) And (bouler10.Top = 496) Or (bouler11.Left = 132) And (bouler11.Top = 496) Or (bouler12.Left = 132) And (bouler12.Top = 496) Or (bouler13.Left = 132) And (bouler13.Top = 496) Or (bouler14.Left = 132) And (bouler14.Top = 496)) Then
            ' Same test for column 2: the seven columns are 96 pixels apart, so 36 + 96 = 132. A
            ' piece at (132, 496), one 32-pixel row above bouler1 at (132, 528), ends the handler
            ' with nothing moved and tour unchanged.
            Exit Sub
        End If
		'collone 3
        If ((bouler1.Left = 228) And (bouler1.Top = 528)) And ((Boulev1.Left = 228) And (Boulev1.Top = 496) Or (Boulev2.Left = 228) And (Boulev2.Top = 496) Or (Boulev3.Left = 228) And (Boulev3.Top = 496) Or (Boulev4.Left = 228) And (Boulev4.Top = 496) Or (Boulev5.Left = 228) And (Boulev5.Top = 496) Or (Boulev6.Left = 228) And (Boulev6.Top = 496) Or (Boulev7.Left = 228) And (Boulev7.Top = 496) Or (Boulev8.Left = 228) And (Boulev8.Top = 496) Or (Boulev9.Left = 228) And (Boulev9.Top = 496) Or (Boulev10.Left = 228) And (Boulev10.Top = 496) Or (Boulev11.Left = 228) And (Boulev11.Top = 496) Or (Boulev12.Left = 228) And (Boulev12.Top = 496) Or (Boulev13.Left = 228) And (Boulev13.Top = 496) Or (Boulev14.Left = 228) And (Boulev14.Top = 496) Or (bouler1.Left = 228) And (bouler1.Top = 496) Or (bouler2.Left = 228) And (bouler2.Top = 496) Or (bouler3.Left = 228) And (bouler3.Top = 496) Or (bouler4.Left = 228) And (bouler4.Top = 496) Or (bouler5.Left = 228) And (bouler5.Top = 496) Or (bouler6.Left = 228) And (bouler6.Top = 496) Or (bouler7.Left = 228) And (bouler7.Top = 496) Or (bouler8.Left = 228) And (bouler8.Top = 496) Or (bouler9.Left = 228) And (bouler9.Top = 496) Or (bouler10.Left = 228) And (bouler10.Top = 496) Or (bouler11.Left = 228) And (bouler11.Top = 496) Or (bouler12.Left = 228) And (bouler12.Top = 496) Or (bouler13.Left = 228) And (bouler13.Top = 496) Or (bouler14.Left = 228) And (bouler14.Top = 496)) Then
            ' Column 3 at Left 228, that is 132 + 96, blocked the same way by any piece at (228,
            ' 496).
            Exit Sub
        End If
		'collone 4
        If ((bouler1.Left = 324) And (bouler1.Top = 528)) And ((Boulev1.Left = 324) And (Boulev1.Top = 496) Or (Boulev2.Left = 324) And (Boulev2.Top = 496) Or (Boulev3.Left = 324) And (Boulev3.Top = 496) Or (Boulev4.Left = 324) And (Boulev4.Top = 496) Or (Boulev5.Left = 324) And (Boulev5.Top = 496) Or (Boulev6.Left = 324) And (Boulev6.Top = 496) Or (Boulev7.Left = 324) And (Boulev7.Top = 496) Or (Boulev8.Left = 324) And (Boulev8.Top = 496) Or (Boulev9.Left = 324) And (Boulev9.Top = 496) Or (Boulev10.Left = 324) And (Boulev10.Top = 496) Or (Boulev11.Left = 324) And (Boulev11.Top = 496) Or (Boulev12.Left = 324) And (Boulev12.Top = 496) Or (Boulev13.Left = 324) And (Boulev13.Top = 496) Or (Boulev14.Left = 324) And (Boulev14.Top = 496) Or (bouler1.Left = 324) And (bouler1.Top = 496) Or (bouler2.Left = 324) And (bouler2.Top = 496) Or (bouler3.Left = 324) And (bouler3.Top = 496) Or (bouler4.Left = 324) And (bouler4.Top = 496) Or (bouler5.Left = 324) And (bouler5.Top = 496) Or (bouler6.Left = 324) And (bouler6.Top = 496) Or (bouler7.Left = 324) And (bouler7.Top = 496) Or (bouler8.Left = 324) And (bouler8.Top = 496) Or (bouler9.Left = 324) And (bouler9.Top = 496) Or (bouler10.Left = 324) And (bouler10.Top = 496) Or (bouler11.Left = 324) And (bouler11.Top = 496) Or (bouler12.Left = 324) And (bouler12.Top = 496) Or (bouler13.Left = 324) And (bouler13.Top = 496) Or (bouler14.Left = 324) And (bouler14.Top = 496)) Then
            ' Column 4 at Left 324, blocked by any piece at (324, 496).
            Exit Sub
        End If
		'Collone 5
        If ((bouler1.Left = 420) And (bouler1.Top = 528)) And ((Boulev1.Left = 420) And (Boulev1.Top = 496) Or (Boulev2.Left = 420) And (Boulev2.Top = 496) Or (Boulev3.Left = 420) And (Boulev3.Top = 496) Or (Boulev4.Left = 420) And (Boulev4.Top = 496) Or (Boulev5.Left = 420) And (Boulev5.Top = 496) Or (Boulev6.Left = 420) And (Boulev6.Top = 496) Or (Boulev7.Left = 420) And (Boulev7.Top = 496) Or (Boulev8.Left = 420) And (Boulev8.Top = 496) Or (Boulev9.Left = 420) And (Boulev9.Top = 496) Or (Boulev10.Left = 420) And (Boulev10.Top = 496) Or (Boulev11.Left = 420) And (Boulev11.Top = 496) Or (Boulev12.Left = 420) And (Boulev12.Top = 496) Or (Boulev13.Left = 420) And (Boulev13.Top = 496) Or (Boulev14.Left = 420) And (Boulev14.Top = 496) Or (bouler1.Left = 420) And (bouler1.Top = 496) Or (bouler2.Left = 420) And (bouler2.Top = 496) Or (bouler3.Left = 420) And (bouler3.Top = 496) Or (bouler4.Left = 420) And (bouler4.Top = 496) Or (bouler5.Left = 420) And (bouler5.Top = 496) Or (bouler6.Left = 420) And (bouler6.Top = 496) Or (bouler7.Left = 420) And (bouler7.Top = 496) Or (bouler8.Left = 420) And (bouler8.Top = 496) Or (bouler9.Left = 420) And (bouler9.Top = 496) Or (bouler10.Left = 420) And (bouler10.Top = 496) Or (bouler11.Left = 420) And (bouler11.Top = 496) Or (bouler12.Left = 420) And (bouler12.Top = 496) Or (bouler13.Left = 420) And (bouler13.Top = 496) Or (bouler14.Left = 420) And (bouler14.Top = 496)) Then
            ' Column 5 at Left 420, blocked by any piece at (420, 496).
            Exit Sub
        End If
		'Collone 6
        If ((bouler1.Left = 516) And (bouler1.Top = 528)) And ((Boulev1.Left = 516) And (Boulev1.Top = 496) Or (Boulev2.Left = 516) And (Boulev2.Top = 496) Or (Boulev3.Left = 516) And (Boulev3.Top = 496) Or (Boulev4.Left = 516) And (Boulev4.Top = 496) Or (Boulev5.Left = 516) And (Boulev5.Top = 496) Or (Boulev6.Left = 516) And (Boulev6.Top = 496) Or (Boulev7.Left = 516) And (Boulev7.Top = 496) Or (Boulev8.Left = 516) And (Boulev8.Top = 496) Or (Boulev9.Left = 516) And (Boulev9.Top = 496) Or (Boulev10.Left = 516) And (Boulev10.Top = 496) Or (Boulev11.Left = 516) And (Boulev11.Top = 496) Or (Boulev12.Left = 516) And (Boulev12.Top = 496) Or (Boulev13.Left = 516) And (Boulev13.Top = 496) Or (Boulev14.Left = 516) And (Boulev14.Top = 496) Or (bouler1.Left = 516) And (bouler1.Top = 496) Or (bouler2.Left = 516) And (bouler2.Top = 496) Or (bouler3.Left = 516) And (bouler3.Top = 496) Or (bouler4.Left = 516) And (bouler4.Top = 496) Or (bouler5.Left = 516) And (bouler5.Top = 496) Or (bouler6.Left = 516) And (bouler6.Top = 496) Or (bouler7.Left = 516) And (bouler7.Top = 496) Or (bouler8.Left = 516) And (bouler8.Top = 496) Or (bouler9.Left = 516) And (bouler9.Top = 496) Or (bouler10.Left = 516) And (bouler10.Top = 496) Or (bouler11.Left = 516) And (bouler11.Top = 496) Or (bouler12.Left = 516) And (bouler12.Top = 496) Or (bouler13.Left = 516) And (bouler13.Top = 496) Or (bouler14.Left = 516) And (bouler14.Top = 496)) Then
            ' Column 6 at Left 516, blocked by any piece at (516, 496).
            Exit Sub
        End If
		'collone 7
        If ((bouler1.Left = 612) And (bouler1.Top = 528)) And ((Boulev1.Left = 612) And (Boulev1.Top = 496) Or (Boulev2.Left = 612) And (Boulev2.Top = 496) Or (Boulev3.Left = 612) And (Boulev3.Top = 496) Or (Boulev4.Left = 612) And (Boulev4.Top = 496) Or (Boulev5.Left = 612) And (Boulev5.Top = 496) Or (Boulev6.Left = 612) And (Boulev6.Top = 496) Or (Boulev7.Left = 612) And (Boulev7.Top = 496) Or (Boulev8.Left = 612) And (Boulev8.Top = 496) Or (Boulev9.Left = 612) And (Boulev9.Top = 496) Or (Boulev10.Left = 612) And (Boulev10.Top = 496) Or (Boulev11.Left = 612) And (Boulev11.Top = 496) Or (Boulev12.Left = 612) And (Boulev12.Top = 496) Or (Boulev13.Left = 612) And (Boulev13.Top = 496) Or (Boulev14.Left = 612) And (Boulev14.Top = 496) Or (bouler1.Left = 612) And (bouler1.Top = 496) Or (bouler2.Left = 612) And (bouler2.Top = 496) Or (bouler3.Left = 612) And (bouler3.Top = 496) Or (bouler4.Left = 612) And (bouler4.Top = 496) Or (bouler5.Left = 612) And (bouler5.Top = 496) Or (bouler6.Left = 612) And (bouler6.Top = 496) Or (bouler7.Left = 612) And (bouler7.Top = 496) Or (bouler8.Left = 612) And (bouler8.Top = 496) Or (bouler9.Left = 612) And (bouler9.Top = 496) Or (bouler10.Left = 612) And (bouler10.Top = 496) Or (bouler11.Left = 612) And (bouler11.Top = 496) Or (bouler12.Left = 612) And (bouler12.Top = 496) Or (bouler13.Left = 612) And (bouler13.Top = 496) Or (bouler14.Left = 612) And (bouler14.Top = 496)) Then
            ' Last column, 612 = 36 + 6 × 96. If bouler1 is not on the bottom row, none of these
            ' seven blocks fires, and the tour test below then does nothing either, because it
            ' needs the same bottom-row positions.
            Exit Sub
        End If
		'si boulev en bouler et qu'elle en a une par dessus, pb
		
		'Changement de direction
		
		
		'tour d'un seul premier chargement
		If tour = 1 Then
            'on cherche s'il y a une bouler serree contre elle meme
            If ((bouler1.Location.X = 36) And (bouler1.Location.Y = 528)) Or ((bouler1.Location.X = 132) And (bouler1.Location.Y = 528)) Or ((bouler1.Location.X = 228) And (bouler1.Location.Y = 528)) Or ((bouler1.Location.X = 324) And (bouler1.Location.Y = 528)) Or ((bouler1.Location.X = 420) And (bouler1.Location.Y = 528)) Or ((bouler1.Location.X = 516) And (bouler1.Location.Y = 528)) Or ((bouler1.Location.X = 612) And (bouler1.Location.Y = 528)) Then
                ' Resets valtimer1 and copies it into sec, so both read 0 before the animation and
                ' before the turn passes to the other side.
                valtimer1 = 0
                sec = valtimer1
                ' reperage de la collone ou est la bouler rouge
				
				'on bouge les boulv en dessous d' un cran
                For i = bouler1.Top To (bouler1.Top - 32) Step -1
                    ' The loop limit bouler1.Top - 32 is evaluated once before the first pass, so
                    ' changing Top inside the loop does not move the target. From Top 528 the loop
                    ' assigns 528 down to 496, 33 steps, leaving bouler1 one row up in the slot
                    ' the checks above found empty.
                    bouler1.Top = (i)
                    ' BringToFront on each step keeps bouler1 drawn over any overlapping piece
                    ' while it moves.
                    bouler1.BringToFront()
                Next i
                'Bouler0 nest au dessous delle meme donc on deplace les boulv qui sont pas au-dessous delle meme et qui on une autre couleur en dessous delle
                For i = 8 To 14
                    ' Builds the control name as text, for example i = 8 gives "bouler8"; only
                    ' bouler8 to bouler14 are candidates for the slide.
                    bouler = ("bouler" & i)
                    ' Scans every control on Panel1 to find the one whose Name matches, so each of
                    ' the seven names costs a full pass over the panel.
                    For Each boule In Panel1.Controls
                        If boule.Name = bouler Then
                            ' bouler1.Left was not changed by the vertical move, so this finds a
                            ' piece on the bottom row exactly 30 pixels left of bouler1's column.
                            ' Example: bouler1 in column 2 at Left 132 matches a piece at (102,
                            ' 528).
                            If (boule.Left = (bouler1.Left - 30)) And (boule.Top = 528) Then
                                ' The bound is fixed when the loop starts: from Left 102 it
                                ' assigns 102 through 132, 31 steps. The piece ends in bouler1's
                                ' column on Top 528, the bottom slot bouler1 has just left.
                                For j = boule.Left To (boule.Left + 30) Step 1
                                    boule.Left = (j)
                                    ' Keeps the sliding piece drawn above the others during its
                                    ' move.
                                    boule.BringToFront()
                                Next j
                            End If
                        End If
                    Next boule
                Next i
				
                ' The turn passes to green only when bouler1 started on the bottom row of one of
                ' the seven columns. Otherwise tour stays 1 and the timer keeps running.
                tour = 2
                ' Swaps the turn indicators: the boulerouge image is hidden and bouleverte is
                ' shown, matching tour = 2.
                boulerouge.Visible = False
                bouleverte.Visible = True
                'appelle la routine qui fait jouer l'ordi  jeu sans la minuterie
                If seul.Checked = True Then
                    ' In single-player mode the difficile box picks ordi, otherwise ordi2. Either
                    ' one runs here inside the mouse handler, after tour has already been set to
                    ' 2.
                    If difficile.Checked = True Then
                        ordi()
                        ' simulemouse is set to 0 after the routine returns, on both the ordi and
                        ' ordi2 branches.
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
