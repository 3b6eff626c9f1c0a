' Runs the game window's turn clock and resets the board. Each Timer1 tick advances a counter
' shared through Module2 and shows it in Label3. When the counter reaches the time typed in the
' timer dialog, the turn passes between red and green, and ordi or ordi2 is called for green when
' the solo mode box is checked. restart puts the fourteen green pieces back on the top row and the
' fourteen red pieces on the bottom row, gives red the first turn and starts the clock;
' Form1_Activated calls it only while debut is 1. Mouse-move handlers show a hand cursor over
' pieces still on their starting row, and the option clicks save mode and level choices through
' ecrireINI.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Classe permettant de jouer un fichier Wav
    ''' </summary>
    ''' <remarks></remarks>
    Public Class SoundClass
        Public Const SND_SYNC = &H0 ' Joue de façon synchrone (par défaut)
        Public Const SND_ASYNC = &H1 ' Joue de façon asynchrone
        Public Const SND_FILENAME = &H20000 ' Le lpszSoundName est un nom de fichier WAV
        Public Const SND_RESOURCE = &H40004 ' Le lpszSoundName est un pointeur sur une ressource audio
        ''' <summary>
        ''' Auto lets the runtime choose the ANSI or Unicode entry point; inside this class this
        ''' PlaySound hides Module2's PlaySoundA declaration of the same name.
        ''' </summary>
        Public Declare Auto Function PlaySound Lib "winmm.dll" (ByVal name As String, ByVal hmod As Integer, ByVal flags As Integer) As Integer

        Public Sub PlaySoundFile(ByVal filename As String)
            ' SND_LOOP is not declared in this class and resolves to Module2's &H8. Combined with
            ' SND_ASYNC, the call returns at once and the sound repeats until another PlaySound
            ' call replaces or stops it.
            PlaySound(filename, 0, SND_ASYNC Or SND_LOOP)
        End Sub
    End Class

    ''' <summary>
    ''' Top 12 is the row restart gives every green piece, so the hand cursor appears only while
    ''' this piece has not left its starting row; each green handler below repeats the same test for
    ''' its own piece.
    ''' </summary>
    Private Sub boulev4_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles boulev4.MouseMoveEvent
        If boulev4.Top = 12 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub boulev5_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles boulev5.MouseMoveEvent
        If boulev5.Top = 12 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub boulev6_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles boulev6.MouseMoveEvent
        If boulev6.Top = 12 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub boulev7_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles boulev7.MouseMoveEvent
        If boulev7.Top = 12 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub boulev8_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles boulev8.MouseMoveEvent
        If boulev8.Top = 12 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub boulev9_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles boulev9.MouseMoveEvent
        If boulev9.Top = 12 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub boulev10_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles boulev10.MouseMoveEvent
        If boulev10.Top = 12 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub boulev11_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles boulev11.MouseMoveEvent
        If boulev11.Top = 12 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub
    Private Sub boulev12_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles boulev12.MouseMoveEvent
        If boulev12.Top = 12 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub boulev13_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles boulev13.MouseMoveEvent
        If boulev13.Top = 12 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub boulev14_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles boulev14.MouseMoveEvent
        If boulev14.Top = 12 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Red pieces start at Top 528 in restart, so this and the following red handlers show the hand
    ''' only over a red piece still on the bottom row, and the default cursor once it has moved.
    ''' </summary>
    Private Sub bouler1_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles bouler1.MouseMoveEvent
        If bouler1.Top = 528 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub
    Private Sub bouler2_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles bouler2.MouseMoveEvent
        If bouler2.Top = 528 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub bouler3_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles bouler3.MouseMoveEvent
        If bouler3.Top = 528 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub bouler4_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles bouler4.MouseMoveEvent
        If bouler4.Top = 528 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub bouler5_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles bouler5.MouseMoveEvent
        If bouler5.Top = 528 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub bouler6_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles bouler6.MouseMoveEvent
        If bouler6.Top = 528 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub bouler7_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles bouler7.MouseMoveEvent
        If bouler7.Top = 528 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub bouler8_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles bouler8.MouseMoveEvent
        If bouler8.Top = 528 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub bouler9_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles bouler9.MouseMoveEvent
        If bouler9.Top = 528 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub bouler10_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles bouler10.MouseMoveEvent
        If bouler10.Top = 528 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub bouler11_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles bouler11.MouseMoveEvent
        If bouler11.Top = 528 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub
    Private Sub bouler12_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles bouler12.MouseMoveEvent
        If bouler12.Top = 528 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub bouler13_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles bouler13.MouseMoveEvent
        If bouler13.Top = 528 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub bouler14_MouseMoveEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseMoveEvent) Handles bouler14.MouseMoveEvent
        If bouler14.Top = 528 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' valtimer1 is the running count, and sec is rebuilt from it on every tick.
        valtimer1 += 1
        ' Both branches store the same number, because the string is converted back into the
        ' Integer sec: "0" and 7 give "07", which is stored as 7. The test reads the value sec
        ' kept from the previous tick.
        If sec > 8 Then
            sec = valtimer1.ToString()
        Else
            sec = "0" + valtimer1.ToString()
        End If

        ' At 60 the count wraps: timerminute goes up by one and both counters restart at 0, so the
        ' sec shown and compared below stays between 0 and 59.
        If sec = 60 Then
            timerminute = timerminute + 1
            valtimer1 = 0
            sec = valtimer1
        End If

        ' Because sec is an Integer, the label shows a plain number such as 7, not 07.
        Label3.Text = sec

        ' Val turns the chosen time into a number, so "15" makes the turn change on the 15th tick
        ' after the last reset. A value of 60 or more never matches because the count wraps first,
        ' and text that Val reads as 0 matches right after each wrap.
        If (sec = Val(fenetretemps.selecttime.Text)) Then
            ' Clearing both counters starts the next turn's count from zero.
            valtimer1 = 0
            sec = valtimer1

            ' A visible red marker means red's time has run out and play goes to green; passetour
            ' at 10 forces the change to green whichever marker is showing.
            If boulerouge.Visible = True Or passetour = 10 Then

                boulerouge.Visible = False
                bouleverte.Visible = True
                tour = 2
                ' In solo mode the computer's move is triggered at once: ordi on the hard level,
                ' ordi2 otherwise, and simulemouse is cleared after either call.
                If seul.Checked = True Then
                    If difficile.Checked = True Then
                        ordi()
                        simulemouse = 0
                    Else
                        ordi2()
                        simulemouse = 0
                    End If
                End If
            Else
                ' Otherwise green's time has run out, so the turn and the visible marker go back
                ' to red.
                tour = 1
                bouleverte.Visible = False
                boulerouge.Visible = True
            End If

        End If

    End Sub

    Private Sub chronometre_mouseUpEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles chronometre.MouseUpEvent

        ' ShowDialog blocks until the dialog closes. A modal dialog that closes is only hidden, not
        ' disposed, so selecttime keeps its text for Timer1_Tick.
        fenetretemps.ShowDialog()

    End Sub

    ''' <summary>
    ''' Saves the mode choice under the "choix du mode" section, writing 1 for the chosen key and 0
    ''' for the other, so the file never shows both modes as set by these clicks.
    ''' </summary>
    Private Sub seul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles seul.Click
        ecrireINI("choix du mode", "seul", "1")
        ecrireINI("choix du mode", "a2", "0")

    End Sub

    Private Sub a2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles a2.Click
        ecrireINI("choix du mode", "a2", "1")
        ecrireINI("choix du mode", "seul", "0")

    End Sub
    ''' <summary>
    ''' Same pattern for the level in the "niveaux" section, with difficile and facile kept
    ''' opposite.
    ''' </summary>
    Private Sub difficile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles difficile.Click
        ecrireINI("niveaux", "difficile", "1")
        ecrireINI("niveaux", "facile", "0")

    End Sub

    Private Sub facile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles facile.Click
        ecrireINI("niveaux", "difficile", "0")
        ecrireINI("niveaux", "facile", "1")

    End Sub


    ''' <summary>
    ''' Puts every piece back at its starting place and resets the shared turn state. Columns step
    ''' by 96: pieces 1 to 7 sit at Left 36 to 612 and pieces 8 to 14 at 6 to 582, thirty to the
    ''' left. The Top values must stay equal to the ones the mouse-move handlers test, or the hand
    ''' cursor stops matching.
    ''' </summary>
    Public Function restart()

        boulev1.Left = 36
        boulev1.Top = 12

        boulev2.Top = 12
        boulev2.Left = 132

        boulev3.Top = 12
        boulev3.Left = 228


        boulev4.Top = 12
        boulev4.Left = 324

        boulev5.Top = 12
        boulev5.Left = 420

        boulev6.Top = 12
        boulev6.Left = 516

        boulev7.Top = 12
        boulev7.Left = 612

        boulev8.Top = 12
        boulev8.Left = 6

        boulev9.Top = 12
        boulev9.Left = 102

        boulev10.Top = 12
        boulev10.Left = 198

        boulev11.Top = 12
        boulev11.Left = 294

        boulev12.Top = 12
        boulev12.Left = 390

        boulev13.Top = 12
        boulev13.Left = 486

        boulev14.Top = 12
        boulev14.Left = 582

        bouler1.Top = 528
        bouler1.Left = 36

        bouler2.Top = 528
        bouler2.Left = 132

        bouler3.Top = 528
        bouler3.Left = 228

        bouler4.Top = 528
        bouler4.Left = 324

        bouler5.Top = 528
        bouler5.Left = 420

        bouler6.Top = 528
        bouler6.Left = 516

        bouler7.Top = 528
        bouler7.Left = 612

        bouler8.Top = 528
        bouler8.Left = 6

        bouler9.Top = 528
        bouler9.Left = 102

        bouler10.Top = 528
        bouler10.Left = 198

        bouler11.Top = 528
        bouler11.Left = 294

        bouler12.Top = 528
        bouler12.Left = 390

        bouler13.Top = 528
        bouler13.Left = 486

        bouler14.Top = 528
        bouler14.Left = 582

        ' Red moves first; Timer1_Tick reads which marker is visible to decide whose time has run
        ' out.
        boulerouge.Visible = True
        bouleverte.Visible = False

        ' Clearing debut stops Form1_Activated from calling restart again until debut is set back
        ' to 1.
        debut = 0

        ' passe, tour, suite and the tick counter start over here, while timerminute and passetour
        ' keep their values.
        passe = 0
        tour = 1
        suite = 0
        valtimer1 = 0
        sec = valtimer1

        ' Enabling the clock last means the first tick already sees the reset values.
        Timer1.Enabled = True

    End Function


    Private Sub Form1_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        ' Activated fires whenever the window becomes active, including after a modal dialog
        ' closes, so this flag limits it to one restart each time debut is set.
        If debut = 1 Then
            restart()
        End If
    End Sub

    Private Sub aide_Click(sender As Object, e As EventArgs) Handles aide.Click
        passe = 0
        ' The clock stays stopped while help is open. Only restart turns it back on, so if debut
        ' is not 1 when the dialog closes the timer remains off.
        Timer1.Enabled = False

        fenetreaide.ShowDialog()
        ' Not every host raises Activated once the dialog closes; the debut guard starts the new
        ' game only once.
        Form1_Activated(Me, e)
    End Sub

    Private Sub boutonon_KeyUpEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_KeyUpEvent) Handles boutonon.KeyUpEvent

    End Sub

    Private Sub onoff_KeyUpEvent(ByVal sender As System.Object, ByVal e As AxTransPicture.__TransPictureCtl_KeyUpEvent) Handles onoff.KeyUpEvent

    End Sub


    Private Sub Form1_MouseClick(sender As Object, e As MouseEventArgs) Handles Me.MouseClick


    End Sub
End Class
