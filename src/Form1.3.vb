Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "iNITITAE"
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.bouler14 = New AxTransPicture.AxTransPictureCtl
        Me.bouler13 = New AxTransPicture.AxTransPictureCtl
        Me.bouler12 = New AxTransPicture.AxTransPictureCtl
        Me.bouler11 = New AxTransPicture.AxTransPictureCtl
        Me.bouler10 = New AxTransPicture.AxTransPictureCtl
        Me.bouler9 = New AxTransPicture.AxTransPictureCtl
        Me.bouler8 = New AxTransPicture.AxTransPictureCtl
        Me.boulev14 = New AxTransPicture.AxTransPictureCtl
        Me.boulev13 = New AxTransPicture.AxTransPictureCtl
        Me.boulev12 = New AxTransPicture.AxTransPictureCtl
        Me.boulev11 = New AxTransPicture.AxTransPictureCtl
        Me.boulev10 = New AxTransPicture.AxTransPictureCtl
        Me.boulev9 = New AxTransPicture.AxTransPictureCtl
        Me.boulev8 = New AxTransPicture.AxTransPictureCtl
        Me.boulev7 = New AxTransPicture.AxTransPictureCtl
        Me.boulev6 = New AxTransPicture.AxTransPictureCtl
        Me.boulev5 = New AxTransPicture.AxTransPictureCtl
        Me.boulev4 = New AxTransPicture.AxTransPictureCtl
        Me.boulev3 = New AxTransPicture.AxTransPictureCtl
        Me.boulev2 = New AxTransPicture.AxTransPictureCtl
        Me.boulev1 = New AxTransPicture.AxTransPictureCtl
        Me.bouler7 = New AxTransPicture.AxTransPictureCtl
        Me.bouler6 = New AxTransPicture.AxTransPictureCtl
        Me.bouler5 = New AxTransPicture.AxTransPictureCtl
        Me.bouler4 = New AxTransPicture.AxTransPictureCtl
        Me.bouler3 = New AxTransPicture.AxTransPictureCtl
        Me.bouler1 = New AxTransPicture.AxTransPictureCtl
        Me.bouler2 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet1 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet35 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet34 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet33 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet32 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet31 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet30 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet29 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet28 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet27 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet26 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet25 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet24 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet23 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet22 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet21 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet20 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet19 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet18 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet17 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet16 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet15 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet14 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet13 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet12 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet11 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet10 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet9 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet8 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet7 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet6 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet5 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet4 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet3 = New AxTransPicture.AxTransPictureCtl
        Me.tourniquet2 = New AxTransPicture.AxTransPictureCtl
        Me.cadre = New AxTransPicture.AxTransPictureCtl
        Me.onoff = New AxTransPicture.AxTransPictureCtl
        Me.boutonon = New AxTransPicture.AxTransPictureCtl
        Me.boulerouge = New AxTransPicture.AxTransPictureCtl
        Me.bouleverte = New AxTransPicture.AxTransPictureCtl
        Me.seul = New System.Windows.Forms.RadioButton
        Me.a2 = New System.Windows.Forms.RadioButton
        Me.smiley1 = New AxTransPicture.AxTransPictureCtl
        Me.smiley2 = New AxTransPicture.AxTransPictureCtl
        Me.smiley3 = New AxTransPicture.AxTransPictureCtl
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.chronometre = New AxTransPicture.AxTransPictureCtl
        Me.Label3 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.difficulte1 = New AxTransPicture.AxTransPictureCtl
        Me.difficulte2 = New AxTransPicture.AxTransPictureCtl
        Me.difficile = New System.Windows.Forms.RadioButton
        Me.facile = New System.Windows.Forms.RadioButton
        Me.diffic = New System.Windows.Forms.GroupBox
        Me.aide = New System.Windows.Forms.PictureBox
        Me.Panel1.SuspendLayout()
        CType(Me.bouler14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bouler13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bouler12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bouler11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bouler10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bouler9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bouler8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.boulev14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.boulev13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.boulev12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.boulev11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.boulev10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.boulev9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.boulev8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.boulev7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.boulev6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.boulev5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.boulev4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.boulev3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.boulev2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.boulev1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bouler7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bouler6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bouler5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bouler4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bouler3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bouler1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bouler2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tourniquet2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cadre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.onoff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.boutonon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.boulerouge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bouleverte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.smiley1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.smiley2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.smiley3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chronometre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.difficulte1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.difficulte2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.diffic.SuspendLayout()
        CType(Me.aide, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.bouler14)
        Me.Panel1.Controls.Add(Me.bouler13)
        Me.Panel1.Controls.Add(Me.bouler12)
        Me.Panel1.Controls.Add(Me.bouler11)
        Me.Panel1.Controls.Add(Me.bouler10)
        Me.Panel1.Controls.Add(Me.bouler9)
        Me.Panel1.Controls.Add(Me.bouler8)
        Me.Panel1.Controls.Add(Me.boulev14)
        Me.Panel1.Controls.Add(Me.boulev13)
        Me.Panel1.Controls.Add(Me.boulev12)
        Me.Panel1.Controls.Add(Me.boulev11)
        Me.Panel1.Controls.Add(Me.boulev10)
        Me.Panel1.Controls.Add(Me.boulev9)
        Me.Panel1.Controls.Add(Me.boulev8)
        Me.Panel1.Controls.Add(Me.boulev7)
        Me.Panel1.Controls.Add(Me.boulev6)
        Me.Panel1.Controls.Add(Me.boulev5)
        Me.Panel1.Controls.Add(Me.boulev4)
        Me.Panel1.Controls.Add(Me.boulev3)
        Me.Panel1.Controls.Add(Me.boulev2)
        Me.Panel1.Controls.Add(Me.boulev1)
        Me.Panel1.Controls.Add(Me.bouler7)
        Me.Panel1.Controls.Add(Me.bouler6)
        Me.Panel1.Controls.Add(Me.bouler5)
        Me.Panel1.Controls.Add(Me.bouler4)
        Me.Panel1.Controls.Add(Me.bouler3)
        Me.Panel1.Controls.Add(Me.bouler1)
        Me.Panel1.Controls.Add(Me.bouler2)
        Me.Panel1.Controls.Add(Me.tourniquet1)
        Me.Panel1.Controls.Add(Me.tourniquet35)
        Me.Panel1.Controls.Add(Me.tourniquet34)
        Me.Panel1.Controls.Add(Me.tourniquet33)
        Me.Panel1.Controls.Add(Me.tourniquet32)
        Me.Panel1.Controls.Add(Me.tourniquet31)
        Me.Panel1.Controls.Add(Me.tourniquet30)
        Me.Panel1.Controls.Add(Me.tourniquet29)
        Me.Panel1.Controls.Add(Me.tourniquet28)
        Me.Panel1.Controls.Add(Me.tourniquet27)
        Me.Panel1.Controls.Add(Me.tourniquet26)
        Me.Panel1.Controls.Add(Me.tourniquet25)
        Me.Panel1.Controls.Add(Me.tourniquet24)
        Me.Panel1.Controls.Add(Me.tourniquet23)
        Me.Panel1.Controls.Add(Me.tourniquet22)
        Me.Panel1.Controls.Add(Me.tourniquet21)
        Me.Panel1.Controls.Add(Me.tourniquet20)
        Me.Panel1.Controls.Add(Me.tourniquet19)
        Me.Panel1.Controls.Add(Me.tourniquet18)
        Me.Panel1.Controls.Add(Me.tourniquet17)
        Me.Panel1.Controls.Add(Me.tourniquet16)
        Me.Panel1.Controls.Add(Me.tourniquet15)
        Me.Panel1.Controls.Add(Me.tourniquet14)
        Me.Panel1.Controls.Add(Me.tourniquet13)
        Me.Panel1.Controls.Add(Me.tourniquet12)
        Me.Panel1.Controls.Add(Me.tourniquet11)
        Me.Panel1.Controls.Add(Me.tourniquet10)
        Me.Panel1.Controls.Add(Me.tourniquet9)
        Me.Panel1.Controls.Add(Me.tourniquet8)
        Me.Panel1.Controls.Add(Me.tourniquet7)
        Me.Panel1.Controls.Add(Me.tourniquet6)
        Me.Panel1.Controls.Add(Me.tourniquet5)
        Me.Panel1.Controls.Add(Me.tourniquet4)
        Me.Panel1.Controls.Add(Me.tourniquet3)
        Me.Panel1.Controls.Add(Me.tourniquet2)
        Me.Panel1.Location = New System.Drawing.Point(64, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(688, 568)
        Me.Panel1.TabIndex = 2
        '
        'bouler14
        '
        Me.bouler14.Location = New System.Drawing.Point(582, 528)
        Me.bouler14.Name = "bouler14"
        Me.bouler14.OcxState = CType(resources.GetObject("bouler14.OcxState"), System.Windows.Forms.AxHost.State)
        Me.bouler14.Size = New System.Drawing.Size(40, 39)
        Me.bouler14.TabIndex = 77
        '
        'bouler13
        '
        Me.bouler13.Location = New System.Drawing.Point(486, 528)
        Me.bouler13.Name = "bouler13"
        Me.bouler13.OcxState = CType(resources.GetObject("bouler13.OcxState"), System.Windows.Forms.AxHost.State)
        Me.bouler13.Size = New System.Drawing.Size(40, 39)
        Me.bouler13.TabIndex = 76
        '
        'bouler12
        '
        Me.bouler12.Location = New System.Drawing.Point(390, 528)
        Me.bouler12.Name = "bouler12"
        Me.bouler12.OcxState = CType(resources.GetObject("bouler12.OcxState"), System.Windows.Forms.AxHost.State)
        Me.bouler12.Size = New System.Drawing.Size(40, 39)
        Me.bouler12.TabIndex = 75
        '
        'bouler11
        '
        Me.bouler11.Location = New System.Drawing.Point(294, 528)
        Me.bouler11.Name = "bouler11"
        Me.bouler11.OcxState = CType(resources.GetObject("bouler11.OcxState"), System.Windows.Forms.AxHost.State)
        Me.bouler11.Size = New System.Drawing.Size(40, 39)
        Me.bouler11.TabIndex = 74
        '
        'bouler10
        '
        Me.bouler10.Location = New System.Drawing.Point(198, 528)
        Me.bouler10.Name = "bouler10"
        Me.bouler10.OcxState = CType(resources.GetObject("bouler10.OcxState"), System.Windows.Forms.AxHost.State)
        Me.bouler10.Size = New System.Drawing.Size(40, 39)
        Me.bouler10.TabIndex = 73
        '
        'bouler9
        '
        Me.bouler9.Location = New System.Drawing.Point(102, 528)
        Me.bouler9.Name = "bouler9"
        Me.bouler9.OcxState = CType(resources.GetObject("bouler9.OcxState"), System.Windows.Forms.AxHost.State)
        Me.bouler9.Size = New System.Drawing.Size(40, 39)
        Me.bouler9.TabIndex = 72
        '
        'bouler8
        '
        Me.bouler8.Location = New System.Drawing.Point(6, 528)
        Me.bouler8.Name = "bouler8"
        Me.bouler8.OcxState = CType(resources.GetObject("bouler8.OcxState"), System.Windows.Forms.AxHost.State)
        Me.bouler8.Size = New System.Drawing.Size(40, 39)
        Me.bouler8.TabIndex = 71
        '
        'boulev14
        '
        Me.boulev14.Location = New System.Drawing.Point(582, 12)
        Me.boulev14.Name = "boulev14"
        Me.boulev14.OcxState = CType(resources.GetObject("boulev14.OcxState"), System.Windows.Forms.AxHost.State)
        Me.boulev14.Size = New System.Drawing.Size(40, 40)
        Me.boulev14.TabIndex = 70
        '
        'boulev13
        '
        Me.boulev13.Location = New System.Drawing.Point(486, 12)
        Me.boulev13.Name = "boulev13"
        Me.boulev13.OcxState = CType(resources.GetObject("boulev13.OcxState"), System.Windows.Forms.AxHost.State)
        Me.boulev13.Size = New System.Drawing.Size(40, 40)
        Me.boulev13.TabIndex = 69
        '
        'boulev12
        '
        Me.boulev12.Location = New System.Drawing.Point(390, 12)
        Me.boulev12.Name = "boulev12"
        Me.boulev12.OcxState = CType(resources.GetObject("boulev12.OcxState"), System.Windows.Forms.AxHost.State)
        Me.boulev12.Size = New System.Drawing.Size(40, 40)
        Me.boulev12.TabIndex = 68
        '
        'boulev11
        '
        Me.boulev11.Location = New System.Drawing.Point(294, 12)
        Me.boulev11.Name = "boulev11"
        Me.boulev11.OcxState = CType(resources.GetObject("boulev11.OcxState"), System.Windows.Forms.AxHost.State)
        Me.boulev11.Size = New System.Drawing.Size(40, 40)
        Me.boulev11.TabIndex = 67
        '
        'boulev10
        '
        Me.boulev10.Location = New System.Drawing.Point(198, 12)
        Me.boulev10.Name = "boulev10"
        Me.boulev10.OcxState = CType(resources.GetObject("boulev10.OcxState"), System.Windows.Forms.AxHost.State)
        Me.boulev10.Size = New System.Drawing.Size(40, 40)
        Me.boulev10.TabIndex = 66
        '
        'boulev9
        '
        Me.boulev9.Location = New System.Drawing.Point(102, 12)
        Me.boulev9.Name = "boulev9"
        Me.boulev9.OcxState = CType(resources.GetObject("boulev9.OcxState"), System.Windows.Forms.AxHost.State)
        Me.boulev9.Size = New System.Drawing.Size(40, 40)
        Me.boulev9.TabIndex = 65
        '
        'boulev8
        '
        Me.boulev8.Location = New System.Drawing.Point(6, 12)
        Me.boulev8.Name = "boulev8"
        Me.boulev8.OcxState = CType(resources.GetObject("boulev8.OcxState"), System.Windows.Forms.AxHost.State)
        Me.boulev8.Size = New System.Drawing.Size(40, 40)
        Me.boulev8.TabIndex = 64
        '
        'boulev7
        '
        Me.boulev7.Location = New System.Drawing.Point(612, 12)
        Me.boulev7.Name = "boulev7"
        Me.boulev7.OcxState = CType(resources.GetObject("boulev7.OcxState"), System.Windows.Forms.AxHost.State)
        Me.boulev7.Size = New System.Drawing.Size(40, 40)
        Me.boulev7.TabIndex = 63
        '
        'boulev6
        '
        Me.boulev6.Location = New System.Drawing.Point(516, 12)
        Me.boulev6.Name = "boulev6"
        Me.boulev6.OcxState = CType(resources.GetObject("boulev6.OcxState"), System.Windows.Forms.AxHost.State)
        Me.boulev6.Size = New System.Drawing.Size(40, 40)
        Me.boulev6.TabIndex = 62
        '
        'boulev5
        '
        Me.boulev5.Location = New System.Drawing.Point(420, 12)
        Me.boulev5.Name = "boulev5"
        Me.boulev5.OcxState = CType(resources.GetObject("boulev5.OcxState"), System.Windows.Forms.AxHost.State)
        Me.boulev5.Size = New System.Drawing.Size(40, 40)
        Me.boulev5.TabIndex = 61
        '
        'boulev4
        '
        Me.boulev4.Location = New System.Drawing.Point(324, 12)
        Me.boulev4.Name = "boulev4"
        Me.boulev4.OcxState = CType(resources.GetObject("boulev4.OcxState"), System.Windows.Forms.AxHost.State)
        Me.boulev4.Size = New System.Drawing.Size(40, 40)
        Me.boulev4.TabIndex = 60
        '
        'boulev3
        '
        Me.boulev3.Location = New System.Drawing.Point(228, 12)
        Me.boulev3.Name = "boulev3"
        Me.boulev3.OcxState = CType(resources.GetObject("boulev3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.boulev3.Size = New System.Drawing.Size(40, 40)
        Me.boulev3.TabIndex = 59
        '
        'boulev2
        '
        Me.boulev2.Location = New System.Drawing.Point(132, 12)
        Me.boulev2.Name = "boulev2"
        Me.boulev2.OcxState = CType(resources.GetObject("boulev2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.boulev2.Size = New System.Drawing.Size(40, 40)
        Me.boulev2.TabIndex = 58
        '
        'boulev1
        '
        Me.boulev1.Location = New System.Drawing.Point(36, 12)
        Me.boulev1.Name = "boulev1"
        Me.boulev1.OcxState = CType(resources.GetObject("boulev1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.boulev1.Size = New System.Drawing.Size(40, 40)
        Me.boulev1.TabIndex = 57
        '
        'bouler7
        '
        Me.bouler7.Location = New System.Drawing.Point(612, 528)
        Me.bouler7.Name = "bouler7"
        Me.bouler7.OcxState = CType(resources.GetObject("bouler7.OcxState"), System.Windows.Forms.AxHost.State)
        Me.bouler7.Size = New System.Drawing.Size(40, 39)
        Me.bouler7.TabIndex = 56
        '
        'bouler6
        '
        Me.bouler6.Location = New System.Drawing.Point(516, 528)
        Me.bouler6.Name = "bouler6"
        Me.bouler6.OcxState = CType(resources.GetObject("bouler6.OcxState"), System.Windows.Forms.AxHost.State)
        Me.bouler6.Size = New System.Drawing.Size(40, 39)
        Me.bouler6.TabIndex = 55
        '
        'bouler5
        '
        Me.bouler5.Location = New System.Drawing.Point(420, 528)
        Me.bouler5.Name = "bouler5"
        Me.bouler5.OcxState = CType(resources.GetObject("bouler5.OcxState"), System.Windows.Forms.AxHost.State)
        Me.bouler5.Size = New System.Drawing.Size(40, 39)
        Me.bouler5.TabIndex = 54
        '
        'bouler4
        '
        Me.bouler4.Location = New System.Drawing.Point(324, 528)
        Me.bouler4.Name = "bouler4"
        Me.bouler4.OcxState = CType(resources.GetObject("bouler4.OcxState"), System.Windows.Forms.AxHost.State)
        Me.bouler4.Size = New System.Drawing.Size(40, 39)
        Me.bouler4.TabIndex = 53
        '
        'bouler3
        '
        Me.bouler3.Location = New System.Drawing.Point(228, 528)
        Me.bouler3.Name = "bouler3"
        Me.bouler3.OcxState = CType(resources.GetObject("bouler3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.bouler3.Size = New System.Drawing.Size(40, 39)
        Me.bouler3.TabIndex = 52
        '
        'bouler1
        '
        Me.bouler1.Location = New System.Drawing.Point(36, 528)
        Me.bouler1.Name = "bouler1"
        Me.bouler1.OcxState = CType(resources.GetObject("bouler1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.bouler1.Size = New System.Drawing.Size(40, 39)
        Me.bouler1.TabIndex = 51
        '
        'bouler2
        '
        Me.bouler2.Location = New System.Drawing.Point(132, 528)
        Me.bouler2.Name = "bouler2"
        Me.bouler2.OcxState = CType(resources.GetObject("bouler2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.bouler2.Size = New System.Drawing.Size(40, 39)
        Me.bouler2.TabIndex = 50
        '
        'tourniquet1
        '
        Me.tourniquet1.Location = New System.Drawing.Point(8, 48)
        Me.tourniquet1.Name = "tourniquet1"
        Me.tourniquet1.OcxState = CType(resources.GetObject("tourniquet1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet1.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet1.TabIndex = 43
        '
        'tourniquet35
        '
        Me.tourniquet35.Location = New System.Drawing.Point(584, 432)
        Me.tourniquet35.Name = "tourniquet35"
        Me.tourniquet35.OcxState = CType(resources.GetObject("tourniquet35.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet35.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet35.TabIndex = 34
        '
        'tourniquet34
        '
        Me.tourniquet34.Location = New System.Drawing.Point(488, 432)
        Me.tourniquet34.Name = "tourniquet34"
        Me.tourniquet34.OcxState = CType(resources.GetObject("tourniquet34.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet34.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet34.TabIndex = 33
        '
        'tourniquet33
        '
        Me.tourniquet33.Location = New System.Drawing.Point(392, 432)
        Me.tourniquet33.Name = "tourniquet33"
        Me.tourniquet33.OcxState = CType(resources.GetObject("tourniquet33.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet33.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet33.TabIndex = 32
        '
        'tourniquet32
        '
        Me.tourniquet32.Location = New System.Drawing.Point(296, 432)
        Me.tourniquet32.Name = "tourniquet32"
        Me.tourniquet32.OcxState = CType(resources.GetObject("tourniquet32.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet32.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet32.TabIndex = 31
        '
        'tourniquet31
        '
        Me.tourniquet31.Location = New System.Drawing.Point(200, 432)
        Me.tourniquet31.Name = "tourniquet31"
        Me.tourniquet31.OcxState = CType(resources.GetObject("tourniquet31.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet31.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet31.TabIndex = 30
        '
        'tourniquet30
        '
        Me.tourniquet30.Location = New System.Drawing.Point(104, 432)
        Me.tourniquet30.Name = "tourniquet30"
        Me.tourniquet30.OcxState = CType(resources.GetObject("tourniquet30.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet30.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet30.TabIndex = 29
        '
        'tourniquet29
        '
        Me.tourniquet29.Location = New System.Drawing.Point(8, 432)
        Me.tourniquet29.Name = "tourniquet29"
        Me.tourniquet29.OcxState = CType(resources.GetObject("tourniquet29.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet29.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet29.TabIndex = 28
        '
        'tourniquet28
        '
        Me.tourniquet28.Location = New System.Drawing.Point(584, 336)
        Me.tourniquet28.Name = "tourniquet28"
        Me.tourniquet28.OcxState = CType(resources.GetObject("tourniquet28.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet28.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet28.TabIndex = 27
        '
        'tourniquet27
        '
        Me.tourniquet27.Location = New System.Drawing.Point(488, 336)
        Me.tourniquet27.Name = "tourniquet27"
        Me.tourniquet27.OcxState = CType(resources.GetObject("tourniquet27.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet27.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet27.TabIndex = 26
        '
        'tourniquet26
        '
        Me.tourniquet26.Location = New System.Drawing.Point(392, 336)
        Me.tourniquet26.Name = "tourniquet26"
        Me.tourniquet26.OcxState = CType(resources.GetObject("tourniquet26.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet26.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet26.TabIndex = 25
        '
        'tourniquet25
        '
        Me.tourniquet25.Location = New System.Drawing.Point(296, 336)
        Me.tourniquet25.Name = "tourniquet25"
        Me.tourniquet25.OcxState = CType(resources.GetObject("tourniquet25.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet25.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet25.TabIndex = 24
        '
        'tourniquet24
        '
        Me.tourniquet24.Location = New System.Drawing.Point(200, 336)
        Me.tourniquet24.Name = "tourniquet24"
        Me.tourniquet24.OcxState = CType(resources.GetObject("tourniquet24.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet24.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet24.TabIndex = 23
        '
        'tourniquet23
        '
        Me.tourniquet23.Location = New System.Drawing.Point(104, 336)
        Me.tourniquet23.Name = "tourniquet23"
        Me.tourniquet23.OcxState = CType(resources.GetObject("tourniquet23.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet23.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet23.TabIndex = 22
        '
        'tourniquet22
        '
        Me.tourniquet22.Location = New System.Drawing.Point(8, 336)
        Me.tourniquet22.Name = "tourniquet22"
        Me.tourniquet22.OcxState = CType(resources.GetObject("tourniquet22.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet22.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet22.TabIndex = 21
        '
        'tourniquet21
        '
        Me.tourniquet21.Location = New System.Drawing.Point(584, 240)
        Me.tourniquet21.Name = "tourniquet21"
        Me.tourniquet21.OcxState = CType(resources.GetObject("tourniquet21.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet21.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet21.TabIndex = 20
        '
        'tourniquet20
        '
        Me.tourniquet20.Location = New System.Drawing.Point(488, 240)
        Me.tourniquet20.Name = "tourniquet20"
        Me.tourniquet20.OcxState = CType(resources.GetObject("tourniquet20.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet20.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet20.TabIndex = 19
        '
        'tourniquet19
        '
        Me.tourniquet19.Location = New System.Drawing.Point(392, 240)
        Me.tourniquet19.Name = "tourniquet19"
        Me.tourniquet19.OcxState = CType(resources.GetObject("tourniquet19.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet19.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet19.TabIndex = 18
        '
        'tourniquet18
        '
        Me.tourniquet18.Location = New System.Drawing.Point(296, 240)
        Me.tourniquet18.Name = "tourniquet18"
        Me.tourniquet18.OcxState = CType(resources.GetObject("tourniquet18.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet18.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet18.TabIndex = 17
        '
        'tourniquet17
        '
        Me.tourniquet17.Location = New System.Drawing.Point(200, 240)
        Me.tourniquet17.Name = "tourniquet17"
        Me.tourniquet17.OcxState = CType(resources.GetObject("tourniquet17.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet17.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet17.TabIndex = 16
        '
        'tourniquet16
        '
        Me.tourniquet16.Location = New System.Drawing.Point(104, 240)
        Me.tourniquet16.Name = "tourniquet16"
        Me.tourniquet16.OcxState = CType(resources.GetObject("tourniquet16.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet16.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet16.TabIndex = 15
        '
        'tourniquet15
        '
        Me.tourniquet15.Location = New System.Drawing.Point(8, 240)
        Me.tourniquet15.Name = "tourniquet15"
        Me.tourniquet15.OcxState = CType(resources.GetObject("tourniquet15.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet15.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet15.TabIndex = 14
        '
        'tourniquet14
        '
        Me.tourniquet14.Location = New System.Drawing.Point(584, 144)
        Me.tourniquet14.Name = "tourniquet14"
        Me.tourniquet14.OcxState = CType(resources.GetObject("tourniquet14.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet14.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet14.TabIndex = 13
        '
        'tourniquet13
        '
        Me.tourniquet13.Location = New System.Drawing.Point(488, 144)
        Me.tourniquet13.Name = "tourniquet13"
        Me.tourniquet13.OcxState = CType(resources.GetObject("tourniquet13.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet13.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet13.TabIndex = 12
        '
        'tourniquet12
        '
        Me.tourniquet12.Location = New System.Drawing.Point(392, 144)
        Me.tourniquet12.Name = "tourniquet12"
        Me.tourniquet12.OcxState = CType(resources.GetObject("tourniquet12.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet12.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet12.TabIndex = 11
        '
        'tourniquet11
        '
        Me.tourniquet11.Location = New System.Drawing.Point(296, 144)
        Me.tourniquet11.Name = "tourniquet11"
        Me.tourniquet11.OcxState = CType(resources.GetObject("tourniquet11.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet11.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet11.TabIndex = 10
        '
        'tourniquet10
        '
        Me.tourniquet10.Location = New System.Drawing.Point(200, 144)
        Me.tourniquet10.Name = "tourniquet10"
        Me.tourniquet10.OcxState = CType(resources.GetObject("tourniquet10.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet10.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet10.TabIndex = 9
        '
        'tourniquet9
        '
        Me.tourniquet9.Location = New System.Drawing.Point(104, 144)
        Me.tourniquet9.Name = "tourniquet9"
        Me.tourniquet9.OcxState = CType(resources.GetObject("tourniquet9.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet9.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet9.TabIndex = 8
        '
        'tourniquet8
        '
        Me.tourniquet8.Location = New System.Drawing.Point(8, 144)
        Me.tourniquet8.Name = "tourniquet8"
        Me.tourniquet8.OcxState = CType(resources.GetObject("tourniquet8.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet8.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet8.TabIndex = 7
        '
        'tourniquet7
        '
        Me.tourniquet7.Location = New System.Drawing.Point(584, 48)
        Me.tourniquet7.Name = "tourniquet7"
        Me.tourniquet7.OcxState = CType(resources.GetObject("tourniquet7.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet7.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet7.TabIndex = 6
        '
        'tourniquet6
        '
        Me.tourniquet6.Location = New System.Drawing.Point(488, 48)
        Me.tourniquet6.Name = "tourniquet6"
        Me.tourniquet6.OcxState = CType(resources.GetObject("tourniquet6.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet6.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet6.TabIndex = 5
        '
        'tourniquet5
        '
        Me.tourniquet5.Location = New System.Drawing.Point(392, 48)
        Me.tourniquet5.Name = "tourniquet5"
        Me.tourniquet5.OcxState = CType(resources.GetObject("tourniquet5.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet5.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet5.TabIndex = 4
        '
        'tourniquet4
        '
        Me.tourniquet4.Location = New System.Drawing.Point(296, 48)
        Me.tourniquet4.Name = "tourniquet4"
        Me.tourniquet4.OcxState = CType(resources.GetObject("tourniquet4.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet4.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet4.TabIndex = 3
        '
        'tourniquet3
        '
        Me.tourniquet3.Location = New System.Drawing.Point(200, 48)
        Me.tourniquet3.Name = "tourniquet3"
        Me.tourniquet3.OcxState = CType(resources.GetObject("tourniquet3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet3.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet3.TabIndex = 2
        '
        'tourniquet2
        '
        Me.tourniquet2.Location = New System.Drawing.Point(104, 48)
        Me.tourniquet2.Name = "tourniquet2"
        Me.tourniquet2.OcxState = CType(resources.GetObject("tourniquet2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tourniquet2.Size = New System.Drawing.Size(96, 95)
        Me.tourniquet2.TabIndex = 1
        '
        'cadre
        '
        Me.cadre.Location = New System.Drawing.Point(0, 232)
        Me.cadre.Name = "cadre"
        Me.cadre.OcxState = CType(resources.GetObject("cadre.OcxState"), System.Windows.Forms.AxHost.State)
        Me.cadre.Size = New System.Drawing.Size(96, 95)
        Me.cadre.TabIndex = 64
        '
        'onoff
        '
        Me.onoff.Location = New System.Drawing.Point(8, 120)
        Me.onoff.Name = "onoff"
        Me.onoff.OcxState = CType(resources.GetObject("onoff.OcxState"), System.Windows.Forms.AxHost.State)
        Me.onoff.Size = New System.Drawing.Size(56, 40)
        Me.onoff.TabIndex = 78
        '
        'boutonon
        '
        Me.boutonon.Location = New System.Drawing.Point(8, 72)
        Me.boutonon.Name = "boutonon"
        Me.boutonon.OcxState = CType(resources.GetObject("boutonon.OcxState"), System.Windows.Forms.AxHost.State)
        Me.boutonon.Size = New System.Drawing.Size(56, 40)
        Me.boutonon.TabIndex = 79
        '
        'boulerouge
        '
        Me.boulerouge.Location = New System.Drawing.Point(16, 320)
        Me.boulerouge.Name = "boulerouge"
        Me.boulerouge.OcxState = CType(resources.GetObject("boulerouge.OcxState"), System.Windows.Forms.AxHost.State)
        Me.boulerouge.Size = New System.Drawing.Size(40, 39)
        Me.boulerouge.TabIndex = 78
        '
        'bouleverte
        '
        Me.bouleverte.Location = New System.Drawing.Point(16, 352)
        Me.bouleverte.Name = "bouleverte"
        Me.bouleverte.OcxState = CType(resources.GetObject("bouleverte.OcxState"), System.Windows.Forms.AxHost.State)
        Me.bouleverte.Size = New System.Drawing.Size(40, 40)
        Me.bouleverte.TabIndex = 78
        '
        'seul
        '
        Me.seul.BackColor = System.Drawing.Color.Transparent
        Me.seul.Checked = True
        Me.seul.ForeColor = System.Drawing.Color.Transparent
        Me.seul.Location = New System.Drawing.Point(24, 216)
        Me.seul.Name = "seul"
        Me.seul.Size = New System.Drawing.Size(12, 12)
        Me.seul.TabIndex = 80
        Me.seul.TabStop = True
        Me.seul.UseVisualStyleBackColor = False
        '
        'a2
        '
        Me.a2.BackColor = System.Drawing.Color.Transparent
        Me.a2.ForeColor = System.Drawing.Color.Transparent
        Me.a2.Location = New System.Drawing.Point(48, 216)
        Me.a2.Name = "a2"
        Me.a2.Size = New System.Drawing.Size(12, 12)
        Me.a2.TabIndex = 81
        Me.a2.UseVisualStyleBackColor = False
        '
        'smiley1
        '
        Me.smiley1.Location = New System.Drawing.Point(16, 184)
        Me.smiley1.Name = "smiley1"
        Me.smiley1.OcxState = CType(resources.GetObject("smiley1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.smiley1.Size = New System.Drawing.Size(24, 24)
        Me.smiley1.TabIndex = 78
        '
        'smiley2
        '
        Me.smiley2.Location = New System.Drawing.Point(40, 184)
        Me.smiley2.Name = "smiley2"
        Me.smiley2.OcxState = CType(resources.GetObject("smiley2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.smiley2.Size = New System.Drawing.Size(24, 24)
        Me.smiley2.TabIndex = 82
        '
        'smiley3
        '
        Me.smiley3.Location = New System.Drawing.Point(32, 160)
        Me.smiley3.Name = "smiley3"
        Me.smiley3.OcxState = CType(resources.GetObject("smiley3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.smiley3.Size = New System.Drawing.Size(24, 24)
        Me.smiley3.TabIndex = 83
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 32)
        Me.Label1.TabIndex = 84
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 32)
        Me.Label2.TabIndex = 85
        '
        'chronometre
        '
        Me.chronometre.Location = New System.Drawing.Point(744, 112)
        Me.chronometre.Name = "chronometre"
        Me.chronometre.OcxState = CType(resources.GetObject("chronometre.OcxState"), System.Windows.Forms.AxHost.State)
        Me.chronometre.Size = New System.Drawing.Size(56, 72)
        Me.chronometre.TabIndex = 78
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(752, 200)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 32)
        Me.Label3.TabIndex = 86
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'difficulte1
        '
        Me.difficulte1.Location = New System.Drawing.Point(752, 296)
        Me.difficulte1.Name = "difficulte1"
        Me.difficulte1.OcxState = CType(resources.GetObject("difficulte1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.difficulte1.Size = New System.Drawing.Size(24, 72)
        Me.difficulte1.TabIndex = 89
        '
        'difficulte2
        '
        Me.difficulte2.Location = New System.Drawing.Point(776, 296)
        Me.difficulte2.Name = "difficulte2"
        Me.difficulte2.OcxState = CType(resources.GetObject("difficulte2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.difficulte2.Size = New System.Drawing.Size(24, 72)
        Me.difficulte2.TabIndex = 90
        '
        'difficile
        '
        Me.difficile.Checked = True
        Me.difficile.Location = New System.Drawing.Point(0, 8)
        Me.difficile.Name = "difficile"
        Me.difficile.Size = New System.Drawing.Size(12, 12)
        Me.difficile.TabIndex = 0
        Me.difficile.TabStop = True
        '
        'facile
        '
        Me.facile.Location = New System.Drawing.Point(24, 8)
        Me.facile.Name = "facile"
        Me.facile.Size = New System.Drawing.Size(12, 12)
        Me.facile.TabIndex = 1
        '
        'diffic
        '
        Me.diffic.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.diffic.Controls.Add(Me.difficile)
        Me.diffic.Controls.Add(Me.facile)
        Me.diffic.Location = New System.Drawing.Point(760, 264)
        Me.diffic.Name = "diffic"
        Me.diffic.Size = New System.Drawing.Size(40, 24)
        Me.diffic.TabIndex = 91
        Me.diffic.TabStop = False
        '
        'aide
        '
        Me.aide.BackColor = System.Drawing.Color.Gray
        Me.aide.Image = CType(resources.GetObject("aide.Image"), System.Drawing.Image)
        Me.aide.Location = New System.Drawing.Point(752, 376)
        Me.aide.Name = "aide"
        Me.aide.Size = New System.Drawing.Size(32, 40)
        Me.aide.TabIndex = 92
        Me.aide.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Green
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.ControlBox = False
        Me.Controls.Add(Me.aide)
        Me.Controls.Add(Me.diffic)
        Me.Controls.Add(Me.difficulte2)
        Me.Controls.Add(Me.difficulte1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.smiley3)
        Me.Controls.Add(Me.smiley2)
        Me.Controls.Add(Me.a2)
        Me.Controls.Add(Me.seul)
        Me.Controls.Add(Me.boutonon)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cadre)
        Me.Controls.Add(Me.onoff)
        Me.Controls.Add(Me.boulerouge)
        Me.Controls.Add(Me.bouleverte)
        Me.Controls.Add(Me.smiley1)
        Me.Controls.Add(Me.chronometre)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        CType(Me.bouler14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bouler13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bouler12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bouler11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bouler10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bouler9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bouler8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.boulev14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.boulev13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.boulev12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.boulev11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.boulev10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.boulev9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.boulev8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.boulev7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.boulev6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.boulev5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.boulev4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.boulev3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.boulev2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.boulev1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bouler7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bouler6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bouler5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bouler4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bouler3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bouler1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bouler2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tourniquet2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cadre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.onoff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.boutonon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.boulerouge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bouleverte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.smiley1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.smiley2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.smiley3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chronometre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.difficulte1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.difficulte2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.diffic.ResumeLayout(False)
        CType(Me.aide, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
