Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents boulev10 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents boulev11 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents boulev12 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents boulev13 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents boulev14 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents bouler8 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents bouler9 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents bouler10 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents bouler11 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents bouler12 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents bouler13 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents bouler14 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents onoff As AxTransPicture.AxTransPictureCtl
    Friend WithEvents boutonon As AxTransPicture.AxTransPictureCtl
    Friend WithEvents boulerouge As AxTransPicture.AxTransPictureCtl
    Friend WithEvents bouleverte As AxTransPicture.AxTransPictureCtl
    Friend WithEvents seul As System.Windows.Forms.RadioButton
    Friend WithEvents a2 As System.Windows.Forms.RadioButton
    Friend WithEvents smiley1 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents smiley2 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents smiley3 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chronometre As AxTransPicture.AxTransPictureCtl
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents difficulte1 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents difficulte2 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents difficile As System.Windows.Forms.RadioButton
    Friend WithEvents facile As System.Windows.Forms.RadioButton
    Friend WithEvents diffic As System.Windows.Forms.GroupBox
    Friend WithEvents aide As System.Windows.Forms.PictureBox
End Class
