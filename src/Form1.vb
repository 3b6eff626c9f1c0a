' Declares a Windows Forms window whose content is a panel plus fifty-two ActiveX picture
' controls: nine "boulev", seven "bouler", thirty-five "tourniquet" and one "cadre". The
' constructor builds these controls through InitializeComponent, and Dispose releases the
' components container before handing off to the base form. Three private fields keep a number, a
' text value and a SoundClass instance. A native Sleep import lets code pause the current thread.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' MyBase.New runs first so the base Form exists before InitializeComponent creates child
    ''' controls and attaches them to it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Components are released only when disposing is True, meaning Dispose was called explicitly
    ''' and not from a finalizer. The Nothing check covers a form with no container-owned
    ''' components. MyBase.Dispose runs in every case, so the form's own resources are always
    ''' released.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Holds the components that this form owns and frees in Dispose.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' WithEvents lets any method with a matching Handles clause receive this control's events, and
    ''' each assignment of the field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents boulev7 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents boulev6 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents boulev5 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents boulev4 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents boulev3 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents boulev2 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents boulev1 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents bouler7 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents bouler6 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents bouler5 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents bouler4 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents bouler3 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents bouler1 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents bouler2 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet1 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet35 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet34 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet33 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet32 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet31 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet30 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet29 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet28 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet27 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet26 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet25 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet24 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet23 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet22 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet21 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet20 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet19 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet18 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet17 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet16 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet15 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet14 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet13 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet12 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet11 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet10 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet9 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet8 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet7 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet6 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet5 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet4 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet3 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents tourniquet2 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents cadre As AxTransPicture.AxTransPictureCtl
    Friend WithEvents boulev8 As AxTransPicture.AxTransPictureCtl
    Friend WithEvents boulev9 As AxTransPicture.AxTransPictureCtl
#End Region
#Region "Variables globales"
    ''' <summary>
    ''' In VB.NET a Long is 64 bits wide.
    ''' </summary>
    Private ret As Long
    Private mp3file As String
    ''' <summary>
    ''' VB runs instance field initializers right after MyBase.New, so SoundInst already exists when
    ''' InitializeComponent runs. Each Form1 instance gets its own SoundClass object.
    ''' </summary>
    Private SoundInst As New SoundClass()
#End Region

    ''' <summary>
    ''' Win32 Sleep blocks the calling thread for the given number of milliseconds. When it is
    ''' called on the UI thread, the form stops painting and responding until it returns. The
    ''' Integer parameter matches the 32-bit DWORD size.
    ''' </summary>
    Public Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Integer)
End Class
