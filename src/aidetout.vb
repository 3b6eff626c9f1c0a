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
        ' Hiding keeps the form undisposed, so it can be shown again.
        Me.Hide()
    End Sub
End Class
