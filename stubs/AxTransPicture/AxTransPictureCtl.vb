' Stand-in for the TransPicture ActiveX control and its AxTransPicture wrapper, which are Windows
' COM and cannot be had here. It holds only the members the game uses: a picture painted over the
' control, and the mouse and key events with VB6 argument classes.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace AxTransPicture

    Public Class AxTransPictureCtl
        Inherits Control
        Implements ISupportInitialize

        Private mPicture As Image

        Public Event MouseUpEvent(ByVal sender As Object, ByVal e As __TransPictureCtl_MouseUpEvent)
        Public Event MouseMoveEvent(ByVal sender As Object, ByVal e As __TransPictureCtl_MouseMoveEvent)
        Public Event KeyUpEvent(ByVal sender As Object, ByVal e As __TransPictureCtl_KeyUpEvent)

        ' Under Mono an AxHost.State carries no data, so the designer's pictures never arrive here.
        Public Property OcxState As AxHost.State

        ' The picture, or a blank placeholder of the control's size when none is set.
        Public Property Picture As Image
            Get
                If mPicture Is Nothing Then Return New Bitmap(Math.Max(Width, 1), Math.Max(Height, 1))
                Return mPicture
            End Get
            Set(ByVal value As Image)
                mPicture = value
                Invalidate()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If mPicture IsNot Nothing Then e.Graphics.DrawImage(mPicture, ClientRectangle)
            e.Graphics.DrawRectangle(Pens.Gray, 0, 0, Width - 1, Height - 1)
            MyBase.OnPaint(e)
        End Sub

        ' VB6 codes: button 1 left, 2 right, 4 middle; shift 1 Shift, 2 Ctrl, 4 Alt.
        Private Shared Function Bouton(ByVal b As MouseButtons) As Short
            Select Case b
                Case MouseButtons.Left : Return 1
                Case MouseButtons.Right : Return 2
                Case MouseButtons.Middle : Return 4
            End Select
            Return 0
        End Function

        Private Shared Function Etat() As Short
            Dim k As Keys = ModifierKeys
            Return CShort(If(k.HasFlag(Keys.Shift), 1, 0) Or If(k.HasFlag(Keys.Control), 2, 0) Or If(k.HasFlag(Keys.Alt), 4, 0))
        End Function

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            RaiseEvent MouseUpEvent(Me, New __TransPictureCtl_MouseUpEvent(Bouton(e.Button), Etat(), e.X, e.Y))
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            RaiseEvent MouseMoveEvent(Me, New __TransPictureCtl_MouseMoveEvent(Bouton(e.Button), Etat(), e.X, e.Y))
        End Sub

        Protected Overrides Sub OnKeyUp(ByVal e As KeyEventArgs)
            MyBase.OnKeyUp(e)
            RaiseEvent KeyUpEvent(Me, New __TransPictureCtl_KeyUpEvent(CShort(e.KeyCode), Etat()))
        End Sub
    End Class

    Public Class __TransPictureCtl_MouseUpEvent
        Public button, shift As Short
        Public x, y As Single

        Public Sub New(ByVal button As Short, ByVal shift As Short, ByVal x As Single, ByVal y As Single)
            Me.button = button
            Me.shift = shift
            Me.x = x
            Me.y = y
        End Sub
    End Class

    Public Class __TransPictureCtl_MouseMoveEvent
        Inherits __TransPictureCtl_MouseUpEvent

        Public Sub New(ByVal button As Short, ByVal shift As Short, ByVal x As Single, ByVal y As Single)
            MyBase.New(button, shift, x, y)
        End Sub
    End Class

    Public Class __TransPictureCtl_KeyUpEvent
        Public keyCode, shift As Short

        Public Sub New(ByVal keyCode As Short, ByVal shift As Short)
            Me.keyCode = keyCode
            Me.shift = shift
        End Sub
    End Class

End Namespace
