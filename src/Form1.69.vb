Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The computer plays green the way a player's click would: each green ball in turn is released
    ''' through its own handler, until one has dropped and handed the turn back to red (tour = 1).
    ''' When none can drop, nothing moves and tour stays 2.
    ''' </summary>
    Private Function lachersverts() As Action()
        Return New Action() {Sub() boulev1_mouseUpEvent(boulev1, lachersimule), _
            Sub() boulev2_mouseUpEvent(boulev2, lachersimule), _
            Sub() boulev3_mouseUpEvent(boulev3, lachersimule), _
            Sub() boulev4_mouseUpEvent(boulev4, lachersimule), _
            Sub() boulev5_mouseUpEvent(boulev5, lachersimule), _
            Sub() boulev6_mouseUpEvent(boulev6, lachersimule), _
            Sub() boulev7_mouseUpEvent(boulev7, lachersimule), _
            Sub() boulev8_mouseUpEvent(boulev8, lachersimule), _
            Sub() boulev9_mouseUpEvent(boulev9, lachersimule), _
            Sub() boulev10_mouseUpEvent(boulev10, lachersimule), _
            Sub() boulev11_mouseUpEvent(boulev11, lachersimule), _
            Sub() boulev12_mouseUpEvent(boulev12, lachersimule), _
            Sub() boulev13_mouseUpEvent(boulev13, lachersimule), _
            Sub() boulev14_mouseUpEvent(boulev14, lachersimule)}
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
