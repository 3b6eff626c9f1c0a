' Draws the TOURNIQUET9 picture onto that control, rotated by a given angle and offset so that a
' square image stays in place.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Function Rotation9(ByVal AngleDegre As Integer)

        Dim w As Integer = tourniquet9.Picture.Width
        Dim h As Integer = tourniquet9.Picture.Height
        Dim p
        p = tourniquet9.Picture
        Dim g_rotation As System.Drawing.Graphics = Me.TOURNIQUET9.CreateGraphics
        Dim rotation_angle As Double = AngleDegre / 180 * Math.PI
        ' At 90 degrees, x0 is 0 and y0 is -w, and the rotation about the top-left corner maps
        ' that back onto the original square.
        Dim x0 As Single = Math.Sqrt(2) * w * Math.Sin(rotation_angle / 2) _
                         * Math.Cos(Math.PI / 4 + rotation_angle / 2)
        Dim y0 As Single = -Math.Sqrt(2) * w * Math.Sin(rotation_angle / 2) _
                         * Math.Cos(Math.PI / 4 - rotation_angle / 2)
        g_rotation.RotateTransform(AngleDegre)
        g_rotation.DrawImage(p, x0, y0, w, h)
        g_rotation.Dispose()

    End Function


End Class
