Namespace Viewer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Viewer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Viewer))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.btnBurn = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dspLocation = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dspSnapSize = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dspSnapTime = New System.Windows.Forms.Label()
        Me.dspSnapDate = New System.Windows.Forms.Label()
        Me.dspSnapCaption = New System.Windows.Forms.Label()
        Me.dspSnapImage = New System.Windows.Forms.PictureBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dspLocationAVI = New System.Windows.Forms.Label()
        Me.label25 = New System.Windows.Forms.Label()
        Me.label24 = New System.Windows.Forms.Label()
        Me.label23 = New System.Windows.Forms.Label()
        Me.dspVideoTime = New System.Windows.Forms.Label()
        Me.dspVideoDate = New System.Windows.Forms.Label()
        Me.dspVideoCaption = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.MediaPlayer = New AxWMPLib.AxWindowsMediaPlayer()
        Me.VideoList = New System.Windows.Forms.CheckedListBox()
        Me.SnapList = New System.Windows.Forms.CheckedListBox()
        Me.chkSelectAllAVI = New System.Windows.Forms.CheckBox()
        Me.chkSelectAllJPG = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dspSnapImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.MediaPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.btnBurn)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Location = New System.Drawing.Point(2, 389)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(828, 46)
        Me.Panel1.TabIndex = 798
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button4.BackColor = System.Drawing.Color.Transparent
        Me.Button4.BackgroundImage = CType(resources.GetObject("Button4.BackgroundImage"), System.Drawing.Image)
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(12, 9)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(89, 25)
        Me.Button4.TabIndex = 807
        Me.Button4.Text = "Copy"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.BackgroundImage = CType(resources.GetObject("Button3.BackgroundImage"), System.Drawing.Image)
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(442, 8)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(89, 25)
        Me.Button3.TabIndex = 80
        Me.Button3.Text = "Delete"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'btnBurn
        '
        Me.btnBurn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBurn.BackColor = System.Drawing.Color.Transparent
        Me.btnBurn.BackgroundImage = CType(resources.GetObject("btnBurn.BackgroundImage"), System.Drawing.Image)
        Me.btnBurn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBurn.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnBurn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBurn.ForeColor = System.Drawing.Color.White
        Me.btnBurn.Location = New System.Drawing.Point(107, 9)
        Me.btnBurn.Name = "btnBurn"
        Me.btnBurn.Size = New System.Drawing.Size(89, 25)
        Me.btnBurn.TabIndex = 79
        Me.btnBurn.Text = "Burn"
        Me.btnBurn.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.BackgroundImage = CType(resources.GetObject("btnCancel.BackgroundImage"), System.Drawing.Image)
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(723, 9)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(89, 25)
        Me.btnCancel.TabIndex = 77
        Me.btnCancel.Text = "Close"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(264, 358)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(89, 25)
        Me.Button1.TabIndex = 78
        Me.Button1.Text = "View"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.dspLocation)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.dspSnapSize)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.dspSnapTime)
        Me.GroupBox2.Controls.Add(Me.dspSnapDate)
        Me.GroupBox2.Controls.Add(Me.dspSnapCaption)
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(23, 209)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(182, 143)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Properties"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Location"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dspLocation
        '
        Me.dspLocation.AutoSize = True
        Me.dspLocation.BackColor = System.Drawing.Color.Transparent
        Me.dspLocation.ForeColor = System.Drawing.Color.White
        Me.dspLocation.Location = New System.Drawing.Point(59, 29)
        Me.dspLocation.Name = "dspLocation"
        Me.dspLocation.Size = New System.Drawing.Size(48, 13)
        Me.dspLocation.TabIndex = 8
        Me.dspLocation.Text = "Location"
        Me.dspLocation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(29, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Size"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dspSnapSize
        '
        Me.dspSnapSize.AutoSize = True
        Me.dspSnapSize.BackColor = System.Drawing.Color.Transparent
        Me.dspSnapSize.ForeColor = System.Drawing.Color.White
        Me.dspSnapSize.Location = New System.Drawing.Point(59, 109)
        Me.dspSnapSize.Name = "dspSnapSize"
        Me.dspSnapSize.Size = New System.Drawing.Size(32, 13)
        Me.dspSnapSize.TabIndex = 6
        Me.dspSnapSize.Text = "w x h"
        Me.dspSnapSize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(26, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Time"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(26, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Date"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(13, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Caption"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dspSnapTime
        '
        Me.dspSnapTime.AutoSize = True
        Me.dspSnapTime.BackColor = System.Drawing.Color.Transparent
        Me.dspSnapTime.ForeColor = System.Drawing.Color.White
        Me.dspSnapTime.Location = New System.Drawing.Point(59, 89)
        Me.dspSnapTime.Name = "dspSnapTime"
        Me.dspSnapTime.Size = New System.Drawing.Size(30, 13)
        Me.dspSnapTime.TabIndex = 2
        Me.dspSnapTime.Text = "Time"
        Me.dspSnapTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dspSnapDate
        '
        Me.dspSnapDate.AutoSize = True
        Me.dspSnapDate.BackColor = System.Drawing.Color.Transparent
        Me.dspSnapDate.ForeColor = System.Drawing.Color.White
        Me.dspSnapDate.Location = New System.Drawing.Point(59, 69)
        Me.dspSnapDate.Name = "dspSnapDate"
        Me.dspSnapDate.Size = New System.Drawing.Size(30, 13)
        Me.dspSnapDate.TabIndex = 1
        Me.dspSnapDate.Text = "Date"
        Me.dspSnapDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dspSnapCaption
        '
        Me.dspSnapCaption.AutoSize = True
        Me.dspSnapCaption.BackColor = System.Drawing.Color.Transparent
        Me.dspSnapCaption.ForeColor = System.Drawing.Color.White
        Me.dspSnapCaption.Location = New System.Drawing.Point(59, 49)
        Me.dspSnapCaption.Name = "dspSnapCaption"
        Me.dspSnapCaption.Size = New System.Drawing.Size(60, 13)
        Me.dspSnapCaption.TabIndex = 0
        Me.dspSnapCaption.Text = "Description"
        Me.dspSnapCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dspSnapImage
        '
        Me.dspSnapImage.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dspSnapImage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dspSnapImage.Location = New System.Drawing.Point(224, 226)
        Me.dspSnapImage.Name = "dspSnapImage"
        Me.dspSnapImage.Size = New System.Drawing.Size(172, 126)
        Me.dspSnapImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.dspSnapImage.TabIndex = 19
        Me.dspSnapImage.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.dspLocationAVI)
        Me.GroupBox4.Controls.Add(Me.label25)
        Me.GroupBox4.Controls.Add(Me.label24)
        Me.GroupBox4.Controls.Add(Me.label23)
        Me.GroupBox4.Controls.Add(Me.dspVideoTime)
        Me.GroupBox4.Controls.Add(Me.dspVideoDate)
        Me.GroupBox4.Controls.Add(Me.dspVideoCaption)
        Me.GroupBox4.ForeColor = System.Drawing.Color.White
        Me.GroupBox4.Location = New System.Drawing.Point(433, 210)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(181, 142)
        Me.GroupBox4.TabIndex = 19
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Properties"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(10, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Location"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dspLocationAVI
        '
        Me.dspLocationAVI.AutoSize = True
        Me.dspLocationAVI.BackColor = System.Drawing.Color.Transparent
        Me.dspLocationAVI.ForeColor = System.Drawing.Color.White
        Me.dspLocationAVI.Location = New System.Drawing.Point(61, 29)
        Me.dspLocationAVI.Name = "dspLocationAVI"
        Me.dspLocationAVI.Size = New System.Drawing.Size(48, 13)
        Me.dspLocationAVI.TabIndex = 14
        Me.dspLocationAVI.Text = "Location"
        Me.dspLocationAVI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label25
        '
        Me.label25.AutoSize = True
        Me.label25.ForeColor = System.Drawing.Color.Black
        Me.label25.Location = New System.Drawing.Point(28, 98)
        Me.label25.Name = "label25"
        Me.label25.Size = New System.Drawing.Size(30, 13)
        Me.label25.TabIndex = 13
        Me.label25.Text = "Time"
        Me.label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label24
        '
        Me.label24.AutoSize = True
        Me.label24.ForeColor = System.Drawing.Color.Black
        Me.label24.Location = New System.Drawing.Point(28, 75)
        Me.label24.Name = "label24"
        Me.label24.Size = New System.Drawing.Size(30, 13)
        Me.label24.TabIndex = 12
        Me.label24.Text = "Date"
        Me.label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label23
        '
        Me.label23.AutoSize = True
        Me.label23.ForeColor = System.Drawing.Color.Black
        Me.label23.Location = New System.Drawing.Point(15, 52)
        Me.label23.Name = "label23"
        Me.label23.Size = New System.Drawing.Size(43, 13)
        Me.label23.TabIndex = 11
        Me.label23.Text = "Caption"
        Me.label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dspVideoTime
        '
        Me.dspVideoTime.AutoSize = True
        Me.dspVideoTime.BackColor = System.Drawing.Color.Transparent
        Me.dspVideoTime.ForeColor = System.Drawing.Color.White
        Me.dspVideoTime.Location = New System.Drawing.Point(61, 98)
        Me.dspVideoTime.Name = "dspVideoTime"
        Me.dspVideoTime.Size = New System.Drawing.Size(30, 13)
        Me.dspVideoTime.TabIndex = 10
        Me.dspVideoTime.Text = "Time"
        Me.dspVideoTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dspVideoDate
        '
        Me.dspVideoDate.AutoSize = True
        Me.dspVideoDate.BackColor = System.Drawing.Color.Transparent
        Me.dspVideoDate.ForeColor = System.Drawing.Color.White
        Me.dspVideoDate.Location = New System.Drawing.Point(61, 75)
        Me.dspVideoDate.Name = "dspVideoDate"
        Me.dspVideoDate.Size = New System.Drawing.Size(30, 13)
        Me.dspVideoDate.TabIndex = 9
        Me.dspVideoDate.Text = "Date"
        Me.dspVideoDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dspVideoCaption
        '
        Me.dspVideoCaption.AutoSize = True
        Me.dspVideoCaption.BackColor = System.Drawing.Color.Transparent
        Me.dspVideoCaption.ForeColor = System.Drawing.Color.White
        Me.dspVideoCaption.Location = New System.Drawing.Point(61, 52)
        Me.dspVideoCaption.Name = "dspVideoCaption"
        Me.dspVideoCaption.Size = New System.Drawing.Size(60, 13)
        Me.dspVideoCaption.TabIndex = 8
        Me.dspVideoCaption.Text = "Description"
        Me.dspVideoCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(21, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(57, 13)
        Me.Label13.TabIndex = 802
        Me.Label13.Text = "Snapshots"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(433, 7)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(39, 13)
        Me.Label14.TabIndex = 803
        Me.Label14.Text = "Videos"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(221, 210)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(45, 13)
        Me.Label15.TabIndex = 804
        Me.Label15.Text = "Preview"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(631, 209)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 13)
        Me.Label16.TabIndex = 805
        Me.Label16.Text = "Preview"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(685, 358)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(89, 25)
        Me.Button2.TabIndex = 806
        Me.Button2.Text = "View"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'MediaPlayer
        '
        Me.MediaPlayer.Enabled = True
        Me.MediaPlayer.Location = New System.Drawing.Point(634, 226)
        Me.MediaPlayer.Name = "MediaPlayer"
        Me.MediaPlayer.OcxState = CType(resources.GetObject("MediaPlayer.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MediaPlayer.Size = New System.Drawing.Size(172, 126)
        Me.MediaPlayer.TabIndex = 807
        '
        'VideoList
        '
        Me.VideoList.BackColor = System.Drawing.Color.Black
        Me.VideoList.Font = New System.Drawing.Font("Lucida Console", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VideoList.ForeColor = System.Drawing.Color.White
        Me.VideoList.FormattingEnabled = True
        Me.VideoList.Location = New System.Drawing.Point(434, 24)
        Me.VideoList.Name = "VideoList"
        Me.VideoList.Size = New System.Drawing.Size(372, 154)
        Me.VideoList.Sorted = True
        Me.VideoList.TabIndex = 808
        '
        'SnapList
        '
        Me.SnapList.BackColor = System.Drawing.Color.Black
        Me.SnapList.Font = New System.Drawing.Font("Lucida Console", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SnapList.ForeColor = System.Drawing.Color.White
        Me.SnapList.FormattingEnabled = True
        Me.SnapList.Location = New System.Drawing.Point(24, 24)
        Me.SnapList.Name = "SnapList"
        Me.SnapList.Size = New System.Drawing.Size(372, 154)
        Me.SnapList.Sorted = True
        Me.SnapList.TabIndex = 809
        '
        'chkSelectAllAVI
        '
        Me.chkSelectAllAVI.AutoSize = True
        Me.chkSelectAllAVI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkSelectAllAVI.ForeColor = System.Drawing.Color.DarkGray
        Me.chkSelectAllAVI.Location = New System.Drawing.Point(440, 182)
        Me.chkSelectAllAVI.Name = "chkSelectAllAVI"
        Me.chkSelectAllAVI.Size = New System.Drawing.Size(75, 17)
        Me.chkSelectAllAVI.TabIndex = 810
        Me.chkSelectAllAVI.Text = "Select ALL"
        Me.chkSelectAllAVI.UseVisualStyleBackColor = True
        '
        'chkSelectAllJPG
        '
        Me.chkSelectAllJPG.AutoSize = True
        Me.chkSelectAllJPG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkSelectAllJPG.ForeColor = System.Drawing.Color.DarkGray
        Me.chkSelectAllJPG.Location = New System.Drawing.Point(30, 182)
        Me.chkSelectAllJPG.Name = "chkSelectAllJPG"
        Me.chkSelectAllJPG.Size = New System.Drawing.Size(75, 17)
        Me.chkSelectAllJPG.TabIndex = 811
        Me.chkSelectAllJPG.Text = "Select ALL"
        Me.chkSelectAllJPG.UseVisualStyleBackColor = True
        '
        'Viewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(830, 435)
        Me.Controls.Add(Me.chkSelectAllJPG)
        Me.Controls.Add(Me.chkSelectAllAVI)
        Me.Controls.Add(Me.SnapList)
        Me.Controls.Add(Me.VideoList)
        Me.Controls.Add(Me.MediaPlayer)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.dspSnapImage)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Viewer"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Snapshot / AVI Viewer"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dspSnapImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.MediaPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents btnBurn As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dspSnapTime As System.Windows.Forms.Label
    Friend WithEvents dspSnapDate As System.Windows.Forms.Label
    Friend WithEvents dspSnapCaption As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dspSnapSize As System.Windows.Forms.Label
    Friend WithEvents dspSnapImage As System.Windows.Forms.PictureBox
    Friend WithEvents label25 As System.Windows.Forms.Label
    Friend WithEvents label24 As System.Windows.Forms.Label
    Friend WithEvents label23 As System.Windows.Forms.Label
    Friend WithEvents dspVideoTime As System.Windows.Forms.Label
    Friend WithEvents dspVideoDate As System.Windows.Forms.Label
    Friend WithEvents dspVideoCaption As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents MediaPlayer As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dspLocation As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dspLocationAVI As System.Windows.Forms.Label
    Friend WithEvents VideoList As System.Windows.Forms.CheckedListBox
    Friend WithEvents SnapList As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkSelectAllAVI As System.Windows.Forms.CheckBox
    Friend WithEvents chkSelectAllJPG As System.Windows.Forms.CheckBox

End Class
End Namespace
