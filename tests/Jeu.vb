Imports System.Reflection

''' <summary>
''' Opens the real Form1 and drives its controls the way the mouse does: a release or a move goes
''' through the control's own protected handler, so the form's Handles wiring runs.
''' </summary>
Friend Module Jeu

    Function Ouvre(Optional ByVal unjoueur As Boolean = False) As Form1
        Dim fenetre As New Form1()
        fenetre.Show()
        Application.DoEvents()
        ' The clock is driven by the tests' own ticks.
        fenetre.Timer1.Enabled = False
        fenetre.seul.Checked = unjoueur
        fenetre.a2.Checked = Not unjoueur
        Return fenetre
    End Function

    Sub Lache(ByVal controle As Control, Optional ByVal bouton As MouseButtons = MouseButtons.Left)
        Appelle(controle, "OnMouseUp", New MouseEventArgs(bouton, 1, 5, 5, 0))
    End Sub

    Sub Survole(ByVal controle As Control)
        Appelle(controle, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0))
    End Sub

    Sub Appelle(ByVal cible As Object, ByVal methode As String, ByVal e As EventArgs)
        cible.GetType().GetMethod(methode, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(cible, {e})
    End Sub

    ' Runs the action from the message loop a moment later: inside the modal dialog the next call opens.
    Sub Ensuite(ByVal action As Action)
        Dim minuterie As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler minuterie.Tick, Sub()
                                       minuterie.Stop()
                                       action()
                                   End Sub
        minuterie.Start()
    End Sub

    Function Boules(ByVal fenetre As Form1, ByVal couleur As String) As List(Of Control)
        Return fenetre.Panel1.Controls.Cast(Of Control)().Where(Function(boule) boule.Name.StartsWith(couleur)).ToList()
    End Function

End Module
