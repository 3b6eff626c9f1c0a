Imports System.Math
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'rotation function of pictures (bullet were locked in the new layout )
    Function Rotation18(AngleDegre As Integer)
        Dim L As Integer, H As Integer, Angle As Double, maTransparentPic As Object, UnCanevas As Graphics
        Dim ShiftX As Single, ShiftY As Single
        'standard recuperation of picture dimensions
        L = tourniquet18.Picture.Width
        H = tourniquet18.Picture.Height
        maTransparentPic = tourniquet18.Picture
        UnCanevas = tourniquet18.CreateGraphics()
        ' define the constant for conversion in radian
        Angle = AngleDegre / 180 * PI                                    ' angle en radian=angle°/180°*PI
        'draw a rectangular figure around the picture in order to let the position of the pucture unchanged
        ShiftX = +Sqrt(2) * L * Sin(Angle / 2) * Cos(PI / 4 + Angle / 2) ' Shift X of picture during Rotation
        ' The shifts undo RotateTransform turning about the canvas origin and use only L, so the
        ' centre stays fixed only when H equals L. With L = 100 and 90 degrees, ShiftX = 0 and
        ' ShiftY = -100.
        ShiftY = -Sqrt(2) * L * Sin(Angle / 2) * Cos(PI / 4 - Angle / 2) ' Shift Y of picture during Rotation
        'record the rotation of the figure around it's center. The Image is not centered, so we need the shift evaluated before
        UnCanevas.RotateTransform(AngleDegre)                             ' Rotate of AngleDegre around the help square's center
        ' The rotation must be set before DrawImage, because it only affects drawing done after
        ' it.
        UnCanevas.DrawImage(maTransparentPic, ShiftX, ShiftY, L, H)      ' Retaiblish the square shifted like we want
        'exchange of memory designated
        UnCanevas.Dispose()
    End Function
End Class
