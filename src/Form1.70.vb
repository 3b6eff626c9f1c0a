Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A release with the left button (1) turns a turnstile a quarter to the right, with the right
    ''' button (2) a quarter back; RotationN then draws it at its new angle.
    ''' </summary>
    Private Function quartdetour(ByVal angle As Integer, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) As Integer
        ' Button codes follow the control's VB6 mapping (1 left, 2 right, 4 middle, 0 for none),
        ' and the Shift, Ctrl and Alt state in e.shift plays no part here.
        If e.button = 1 Then Return angle + 90
        ' The angle is never brought back into 0 to 359: from 0, four left releases give 360 and
        ' one right release gives -90, so the result is an unbounded count of degrees.
        If e.button = 2 Then Return angle - 90
        ' A middle release or any other code leaves the angle as it was, yet the calling handler
        ' still redraws the turnstile.
        Return angle
    End Function

    ''' <summary>
    ''' Each turnstile owns one angle field, and tourniquet1 reads and writes angle1 only, so a
    ''' click here never turns another turnstile.
    ''' </summary>
    Private Sub tourniquet1_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet1.MouseUpEvent
        ' The field is stored before drawing, so Rotation1 gets the angle after this release: a
        ' left release turns 0 into 90.
        angle1 = quartdetour(angle1, e)
        Rotation1(angle1)
    End Sub

    ''' <summary>
    ''' Same pattern for tourniquet2 and angle2: a right release from 90 stores 0 and redraws at 0.
    ''' </summary>
    Private Sub tourniquet2_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet2.MouseUpEvent
        angle2 = quartdetour(angle2, e)
        Rotation2(angle2)
    End Sub

    ''' <summary>
    ''' tourniquet3 keeps its running total in angle3, so a left release and then a right one bring
    ''' it back to exactly its earlier value.
    ''' </summary>
    Private Sub tourniquet3_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet3.MouseUpEvent
        angle3 = quartdetour(angle3, e)
        Rotation3(angle3)
    End Sub

    ''' <summary>
    ''' For tourniquet4, two left releases from 0 store 180 in angle4.
    ''' </summary>
    Private Sub tourniquet4_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet4.MouseUpEvent
        angle4 = quartdetour(angle4, e)
        Rotation4(angle4)
    End Sub

    ''' <summary>
    ''' tourniquet5 must pair with angle5 and Rotation5; a mismatched number would turn the wrong
    ''' picture.
    ''' </summary>
    Private Sub tourniquet5_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet5.MouseUpEvent
        angle5 = quartdetour(angle5, e)
        Rotation5(angle5)
    End Sub

    ''' <summary>
    ''' For tourniquet6, a right release from 0 stores -90 in angle6, not 270.
    ''' </summary>
    Private Sub tourniquet6_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet6.MouseUpEvent
        angle6 = quartdetour(angle6, e)
        Rotation6(angle6)
    End Sub

    ''' <summary>
    ''' tourniquet7 updates angle7 first, then Rotation7 draws at that stored value.
    ''' </summary>
    Private Sub tourniquet7_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet7.MouseUpEvent
        angle7 = quartdetour(angle7, e)
        Rotation7(angle7)
    End Sub

    ''' <summary>
    ''' For tourniquet8, a middle release keeps angle8 but still calls Rotation8.
    ''' </summary>
    Private Sub tourniquet8_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet8.MouseUpEvent
        angle8 = quartdetour(angle8, e)
        Rotation8(angle8)
    End Sub

    ''' <summary>
    ''' tourniquet9 accumulates in angle9; three right releases from 0 store -270.
    ''' </summary>
    Private Sub tourniquet9_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet9.MouseUpEvent
        angle9 = quartdetour(angle9, e)
        Rotation9(angle9)
    End Sub

    ''' <summary>
    ''' tourniquet10 works through angle10 and Rotation10 only.
    ''' </summary>
    Private Sub tourniquet10_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet10.MouseUpEvent
        angle10 = quartdetour(angle10, e)
        Rotation10(angle10)
    End Sub

    ''' <summary>
    ''' For tourniquet11, a left release from 270 stores 360 in angle11, not 0.
    ''' </summary>
    Private Sub tourniquet11_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet11.MouseUpEvent
        angle11 = quartdetour(angle11, e)
        Rotation11(angle11)
    End Sub

    ''' <summary>
    ''' tourniquet12 keeps its own total in angle12, apart from its neighbours.
    ''' </summary>
    Private Sub tourniquet12_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet12.MouseUpEvent
        angle12 = quartdetour(angle12, e)
        Rotation12(angle12)
    End Sub

    ''' <summary>
    ''' tourniquet13: angle13 is written before Rotation13 reads it.
    ''' </summary>
    Private Sub tourniquet13_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet13.MouseUpEvent
        angle13 = quartdetour(angle13, e)
        Rotation13(angle13)
    End Sub

    ''' <summary>
    ''' For tourniquet14, a right release from 180 stores 90 in angle14.
    ''' </summary>
    Private Sub tourniquet14_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet14.MouseUpEvent
        angle14 = quartdetour(angle14, e)
        Rotation14(angle14)
    End Sub

    ''' <summary>
    ''' tourniquet15 pairs with angle15 and Rotation15.
    ''' </summary>
    Private Sub tourniquet15_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet15.MouseUpEvent
        angle15 = quartdetour(angle15, e)
        Rotation15(angle15)
    End Sub

    ''' <summary>
    ''' For tourniquet16, a left release from -90 stores 0 in angle16.
    ''' </summary>
    Private Sub tourniquet16_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet16.MouseUpEvent
        angle16 = quartdetour(angle16, e)
        Rotation16(angle16)
    End Sub

    ''' <summary>
    ''' tourniquet17 follows the same two steps with angle17.
    ''' </summary>
    Private Sub tourniquet17_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet17.MouseUpEvent
        angle17 = quartdetour(angle17, e)
        Rotation17(angle17)
    End Sub

    ''' <summary>
    ''' tourniquet18: a release with no recognised button leaves angle18 as it was but still
    ''' redraws.
    ''' </summary>
    Private Sub tourniquet18_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet18.MouseUpEvent
        angle18 = quartdetour(angle18, e)
        Rotation18(angle18)
    End Sub

    ''' <summary>
    ''' tourniquet19 keeps its quarter-turns in angle19.
    ''' </summary>
    Private Sub tourniquet19_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet19.MouseUpEvent
        angle19 = quartdetour(angle19, e)
        Rotation19(angle19)
    End Sub

    ''' <summary>
    ''' For tourniquet20, two right releases from 0 store -180 in angle20.
    ''' </summary>
    Private Sub tourniquet20_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet20.MouseUpEvent
        angle20 = quartdetour(angle20, e)
        Rotation20(angle20)
    End Sub

    ''' <summary>
    ''' tourniquet21 pairs with angle21 and Rotation21.
    ''' </summary>
    Private Sub tourniquet21_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet21.MouseUpEvent
        angle21 = quartdetour(angle21, e)
        Rotation21(angle21)
    End Sub

    ''' <summary>
    ''' tourniquet22 updates angle22, then redraws at that value.
    ''' </summary>
    Private Sub tourniquet22_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet22.MouseUpEvent
        angle22 = quartdetour(angle22, e)
        Rotation22(angle22)
    End Sub

    ''' <summary>
    ''' For tourniquet23, left, left, right from 0 ends at 90 in angle23.
    ''' </summary>
    Private Sub tourniquet23_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet23.MouseUpEvent
        angle23 = quartdetour(angle23, e)
        Rotation23(angle23)
    End Sub

    ''' <summary>
    ''' tourniquet24 works through angle24 and Rotation24 only.
    ''' </summary>
    Private Sub tourniquet24_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet24.MouseUpEvent
        angle24 = quartdetour(angle24, e)
        Rotation24(angle24)
    End Sub

    ''' <summary>
    ''' tourniquet25 keeps its running total in angle25.
    ''' </summary>
    Private Sub tourniquet25_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet25.MouseUpEvent
        angle25 = quartdetour(angle25, e)
        Rotation25(angle25)
    End Sub

    ''' <summary>
    ''' For tourniquet26, a left release from 90 stores 180 in angle26.
    ''' </summary>
    Private Sub tourniquet26_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet26.MouseUpEvent
        angle26 = quartdetour(angle26, e)
        Rotation26(angle26)
    End Sub

    ''' <summary>
    ''' tourniquet27 follows the same pattern with angle27.
    ''' </summary>
    Private Sub tourniquet27_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet27.MouseUpEvent
        angle27 = quartdetour(angle27, e)
        Rotation27(angle27)
    End Sub

    ''' <summary>
    ''' tourniquet28: angle28 is stored first, so Rotation28 sees the new value.
    ''' </summary>
    Private Sub tourniquet28_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet28.MouseUpEvent
        angle28 = quartdetour(angle28, e)
        Rotation28(angle28)
    End Sub

    ''' <summary>
    ''' tourniquet29 pairs with angle29 and Rotation29.
    ''' </summary>
    Private Sub tourniquet29_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet29.MouseUpEvent
        angle29 = quartdetour(angle29, e)
        Rotation29(angle29)
    End Sub

    ''' <summary>
    ''' For tourniquet30, a right release from 0 stores -90 in angle30.
    ''' </summary>
    Private Sub tourniquet30_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet30.MouseUpEvent
        angle30 = quartdetour(angle30, e)
        Rotation30(angle30)
    End Sub

    ''' <summary>
    ''' tourniquet31 keeps its own total in angle31.
    ''' </summary>
    Private Sub tourniquet31_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet31.MouseUpEvent
        angle31 = quartdetour(angle31, e)
        Rotation31(angle31)
    End Sub

    ''' <summary>
    ''' tourniquet32 works through angle32 and Rotation32 only.
    ''' </summary>
    Private Sub tourniquet32_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet32.MouseUpEvent
        angle32 = quartdetour(angle32, e)
        Rotation32(angle32)
    End Sub

    ''' <summary>
    ''' For tourniquet33, four left releases from 0 leave 360 in angle33.
    ''' </summary>
    Private Sub tourniquet33_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet33.MouseUpEvent
        angle33 = quartdetour(angle33, e)
        Rotation33(angle33)
    End Sub

    ''' <summary>
    ''' tourniquet34 updates angle34, then redraws at that value.
    ''' </summary>
    Private Sub tourniquet34_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet34.MouseUpEvent
        angle34 = quartdetour(angle34, e)
        Rotation34(angle34)
    End Sub

    ''' <summary>
    ''' tourniquet35, the last turnstile, pairs with angle35 and Rotation35.
    ''' </summary>
    Private Sub tourniquet35_mouseUpEvent(ByVal sender As Object, ByVal e As AxTransPicture.__TransPictureCtl_MouseUpEvent) Handles tourniquet35.MouseUpEvent
        angle35 = quartdetour(angle35, e)
        Rotation35(angle35)
    End Sub

End Class
