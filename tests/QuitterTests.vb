Public Class QuitterTests

    <Fact>
    Public Sub LeBoutonOffFermeLeJeu()
        Dim fenetre = Ouvre()
        Lache(fenetre.onoff)
        ' Application.Exit also posts a quit message; taking it here keeps it from ending the next
        ' test's dialog at once.
        Application.DoEvents()
        Assert.Empty(Application.OpenForms.Cast(Of Form)())
        Assert.False(fenetre.Visible)
    End Sub

End Class
