' Lets the user choose the language of the game rules. Each of four picture boxes, when clicked,
' sets the shared debut value to 1, closes the fenetreaide form, writes the rules in one language
' into Label1 of the fenetreregle form, and shows that form modally. The four handlers differ only
' in the text they write, so the same fenetreregle form is reused and its label is overwritten on
' each click.
Option Strict Off
Option Explicit On
Partial Public Class aide
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' The designer-built controls must exist before the Handles clauses below can deliver any
	''' clicks, so InitializeComponent runs right after the base form is constructed.
	''' </summary>
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Shows the rules in Italian.
    ''' </summary>
    Private Sub PictureBox4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        ' Every language handler sets debut to 1 in the same way, so any change to this value must
        ' be made in all four handlers.
        debut = 1
        fenetreaide.Close()

        fenetreregle.Label1.Text = "La regola del gioco: - Il gioco questo gioca solo contro l'elaboratore o a 2 giocatori. - lo scopo del gioco è di fare passare il più rapidamente possibile tutte le vostre palle rosse o blu dell'altro quotato del piatto. - Di conseguenza, cominciare per premere sul bottone sinistro del topo su una delle vostre palle per farla avanzare nelle parti girevoli. - In seguito, per andare più lontano, premere con il bottone sinistro del topo su una parte girevole per farlo girare a doite ed inversément. - Per giocare contro l'elaboratore premere sotto il smiley che è solo e sotto il 2 smiley per giocare a 2. - Ci sono 2 livelli di difficoltà, nella parte diritta del gioco egli là 2 sbarre rosso, la sbarra rossa più grande è il livello più duro. - Un tempo fa limite per giorno, se questo tempo è superato, passarvi il vostro giro. Per cambiare la durata, premere sull'orologio. - Buono gioco. "
        ' ShowDialog is modal, so this handler does not return until the user closes the rules
        ' window.
        fenetreregle.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shows the rules in French, with the same three steps as the other handlers, in the same
    ''' order.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        debut = 1
        fenetreaide.Close()

        ' ChrW(&HA0) is a non-breaking space, which keeps the colon on the same line as the title,
        ' following the French rule of placing a space before a colon.
        fenetreregle.Label1.Text = "La règle du jeu" & ChrW(&HA0) & ": - Le jeu ce joue seul contre l'ordinateur ou à 2 joueurs. - le but du jeu est de faire passer le plus rapidement possible toutes vos boules rouges ou bleues de l'autre coté du plateau. - Pour ce faire, commencer par cliquer sur le bouton gauche de la souris sur une de vos boules pour la faire avancer dans les tourniquets. - Ensuite, pour aller plus loin, cliquer avec le bouton gauche de la souris sur un tourniquet pour le faire tourner à doite et inversément. - Pour jouer contre l'ordinateur cliquer sous le smiley qui est seul et sous les 2 smiley pour jouer à 2. - Il y a 2 niveaux de difficultés, dans la partie droite du jeu il y 2 barres rouge, la barre rouge la plus grande est le niveau le plus dur. - Il y a un temps limite pour jour, si ce temps est dépassé, vous passer votre tour. Pour changer la durée, cliquer sur l'horloge. - Bon jeu."
        fenetreregle.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shows the rules in German.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        debut = 1
        fenetreaide.Close()

        fenetreregle.Label1.Text = "Die Spielregel: - Das Spiel dieses spielt einzig gegen den Rechner oder an 2 Spielern. - das Ziel des Spiels besteht darin, all Ihre roten oder blauen Kugeln des anderen notierten des Tabletts so schnell wie möglich übergehen zu lassen. - Um dies zu machen, mit cliquer auf dem linken Knopf der Maus auf einer von Ihren Kugeln zu beginnen, um es in den Drehkreuzen vorrücken zu lassen. - Danach, um weiter zu gehen cliquer mit dem linken Knopf der Maus auf einem Drehkreuz, um es zu doite und inversément drehen zu lassen. - Um gegen den Rechner zu spielen cliquer unter dem smiley, das einzig ist und unter dem 2 smiley, um an 2 zu spielen. - Es gibt 2 Schwierigkeitsniveaus im geraden Teil des Spiels er 2 dort Stangen roter die größte rote Stange ist das härteste Niveau. - Vor einem Grenzzeit für Tag, wenn diese Zeit überschritten ist, Ihnen Ihre Umdrehung überzugehen. Um die Dauer zu ändern cliquer auf der Uhr. - Gutes Spiel. "
        fenetreregle.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shows the rules in English.
    ''' </summary>
    Private Sub PictureBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        debut = 1
        fenetreaide.Close()

        ' The text is written before ShowDialog so the dialog opens already showing it. A change
        ' made after the call would only run once the dialog had closed.
        fenetreregle.Label1.Text = "The rule of the game: - play this cheek only against the computer or with 2 players. - the goal of the play is to make as soon as possible pass all your red or blue balls of the other with dimensions of the plate. - With this intention, starting by clicking on the left button of the mouse on one of your balls to advance it in the swivels. - Then, to go further, to click with the left button of the mouse on a swivel to make it turn to doite and inversément. - to play against the computer to click under the smiley which is alone and the 2 smiley to play 2. - There are 2 levels of difficulties, in the right part of the red play it y 2 bars, the red bar largest east the hardest level. - time limits ago for day, if this time is exceeded, you to pass your turn. To change the duration, to click on the clock. - Good play. "
        fenetreregle.ShowDialog()
    End Sub
End Class
