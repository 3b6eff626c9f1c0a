''' <summary>
''' Button1 passes selecttime's text to ecrireINI under temps, zeroes valtimer1, copies that zero
''' into sec, then closes fenetretemps.
''' </summary>
Public Class timer


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ecrireINI("temps", "temps", selecttime.Text)
        valtimer1 = 0
        sec = valtimer1
        fenetretemps.Close()
    End Sub

    Private Sub timer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
