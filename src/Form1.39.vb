' Sets up the game window when Form1 loads. It resets the game counters, centres Panel1 on the
' form, and starts looping background music. It then places every control at a fixed offset from
' the frame, which is itself placed relative to Panel1, so moving Panel1 moves the whole layout.
' Finally it restores the last mode, difficulty and time from the INI settings.
Option Strict Off
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus

    End Sub

    Public Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Resets the game counters on each load, before anything reads them.
        debut = 0
        passe = 0
        ' Option Strict Off lets the Double result go into an Integer property; for example,
        ' Height 800 and Panel1.Height 578 give 400 - 289 = 111.
        Panel1.Top = Me.Height / 2 - Panel1.Height / 2
        Panel1.Left = Me.Width / 2 - Panel1.Width / 2
        tour = 1
        suite = 0

        'Musique ci-dessous lancée en boucle dès le chargement de la forme Form1.

        PlaySound("./Alchemy_4.wav", 0, SND_ASYNC Or SND_LOOP)
        'Cadre
        cadre.Top = Panel1.Top - 51
        ' The frame starts 51 pixels above and 125 pixels left of Panel1, so every later offset
        ' from cadre follows Panel1's position.
        cadre.Left = Panel1.Left - 125
        cadre.Width = 935
        cadre.Height = 680

        'bouton On
        boutonon.Left = cadre.Left + 55
        boutonon.Top = cadre.Top + 150
        boutonon.BringToFront()

        'onoff
        onoff.Left = cadre.Left + 55
        ' Puts onoff directly below boutonon, one onoff height down.
        onoff.Top = boutonon.Top + onoff.Height
        onoff.BringToFront()
        'boule verte
        bouleverte.Left = cadre.Left + 60
        bouleverte.Top = cadre.Top + 250
        bouleverte.Visible = False
        bouleverte.BringToFront()

        'boule rouge
        boulerouge.Left = cadre.Left + 60
        boulerouge.Top = cadre.Top + 250
        ' The green and red balls share the same spot, and only the red one is shown at start.
        boulerouge.Visible = True
        boulerouge.BringToFront()

        'Texte seul
        seul.Top = boulerouge.Top + 140
        seul.Left = cadre.Left + 75
        seul.BringToFront()
        'Texte a2
        a2.Top = boulerouge.Top + 100
        a2.Left = cadre.Left + 75
        a2.BringToFront()

        'smiley1
        smiley1.Top = a2.Top - 25
        smiley1.Left = a2.Left - 15
        smiley1.BringToFront()

        'smiley2
        smiley2.Top = a2.Top - 25
        smiley2.Left = a2.Left + 5
        smiley2.BringToFront()

        'smiley3
        smiley3.Top = seul.Top - 25
        smiley3.Left = a2.Left - 5
        smiley3.BringToFront()


        chronometre.Top = cadre.Top + 150
        chronometre.Left = cadre.Left + 830
        chronometre.BringToFront()
        Label3.Top = cadre.Top + 250
        Label3.Left = cadre.Left + 835
        Label3.BringToFront()

        'texte chrono
        Me.Timer1.Enabled = True

        'difficulté 1
        difficulte1.Top = cadre.Top + 330
        difficulte1.Left = cadre.Left + 835
        difficulte1.BringToFront()
        'difficulte2
        difficulte2.Top = cadre.Top + 330
        difficulte2.Left = cadre.Left + 855
        difficulte2.BringToFront()
        'difficilecheck
        diffic.Top = cadre.Top + 307
        diffic.Left = cadre.Left + 838
        diffic.BringToFront()
        'aide
        aide.Top = cadre.Top + 420
        aide.Left = cadre.Left + 840
        aide.BringToFront()
        'dernieres parties
        modes = lireINI("choix du mode", "seul")
        ' Any value other than "1", including an empty one, selects the a2 option.
        If modes = "1" Then
            seul.Checked = True
        Else
            a2.Checked = True
        End If
        niveaux = lireINI("niveaux", "difficile")
        ' Any value other than "1" selects facile.
        If niveaux = "1" Then
            difficile.Checked = True
        Else
            facile.Checked = True
        End If
        temps = lireINI("temps", "temps")
        ' Writes the saved time into the selecttime control of the fenetretemps form.
        fenetretemps.selecttime.Text = temps


    End Sub

End Class
