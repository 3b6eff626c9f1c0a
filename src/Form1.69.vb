Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The computer plays green the way a player's click would: each green ball in turn is released
    ''' through its own handler, until one has dropped and handed the turn back to red (tour = 1).
    ''' When none can drop, nothing moves and tour stays 2.
    ''' </summary>
    Private Function lachersverts() As Action()
        Return New Action() {Sub() boulev1_mouseUpEvent(boulev1, toto), _
            Sub() boulev2_mouseUpEvent(boulev2, toto), _
            Sub() boulev3_mouseUpEvent(boulev3, toto), _
            Sub() boulev4_mouseUpEvent(boulev4, toto), _
            Sub() boulev5_mouseUpEvent(boulev5, toto), _
            Sub() boulev6_mouseUpEvent(boulev6, toto), _
            Sub() boulev7_mouseUpEvent(boulev7, toto), _
            Sub() boulev8_mouseUpEvent(boulev8, toto), _
            Sub() boulev9_mouseUpEvent(boulev9, toto), _
            Sub() boulev10_mouseUpEvent(boulev10, toto), _
            Sub() boulev11_mouseUpEvent(boulev11, toto), _
            Sub() boulev12_mouseUpEvent(boulev12, toto), _
            Sub() boulev13_mouseUpEvent(boulev13, toto), _
            Sub() boulev14_mouseUpEvent(boulev14, toto)}
    End Function

    'Niveau difficile : boulev1, boulev2, ... boulev14 dans l'ordre
    Public Sub ordi()
        ordijoue(0)
    End Sub

    'Niveau facile : depart d'une boule tiree au hasard, puis le tour des quatorze
    Public Sub ordi2()
        Randomize()
        ordijoue(Int(Rnd() * 14))
    End Sub

    Private Sub ordijoue(ByVal depart As Integer)
        Dim lachers As Action() = lachersverts()
        simulemouse = 1
        For coup As Integer = 0 To 13
            lachers((depart + coup) Mod 14)()
            If tour = 1 Then Exit For
        Next
    End Sub

End Class
