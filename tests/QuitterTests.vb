Public Class QuitterTests

    <Fact>
    Public Sub LeBoutonOffFermeLeJeu()
        Dim fenetre = Ouvre()
        Lache(fenetre.onoff)
        Assert.Empty(Application.OpenForms.Cast(Of Form)())
        Assert.False(fenetre.Visible)
    End Sub

End Class
