Option Strict Off
Option Explicit On
Partial Public Class aidetout
	Inherits System.Windows.Forms.Form
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        debut = 1
        ' A modal dialog that closes is only hidden, not disposed, so it can be shown again.
        Me.Close()
    End Sub
End Class
