<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.panelImage = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenPicture = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SavePicsDialog = New System.Windows.Forms.SaveFileDialog()
        Me.groupPreview = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pbMain = New System.Windows.Forms.PictureBox()
        Me.pbPreview = New System.Windows.Forms.PictureBox()
        Me.btnOpenFile = New System.Windows.Forms.ToolStripButton()
        Me.btnSavePhoto = New System.Windows.Forms.ToolStripButton()
        Me.btnZoomIn = New System.Windows.Forms.ToolStripButton()
        Me.btnZoomOut = New System.Windows.Forms.ToolStripButton()
        Me.MarkerMode = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnBlue = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnRed = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnYellow = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBlack = New System.Windows.Forms.ToolStripMenuItem()
        Me.mRotate = New System.Windows.Forms.ToolStripDropDownButton()
        Me.LeftToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OriginalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBackColor = New System.Windows.Forms.ToolStripButton()
        Me.btnLeft = New System.Windows.Forms.ToolStripButton()
        Me.btnDown = New System.Windows.Forms.ToolStripButton()
        Me.btnUp = New System.Windows.Forms.ToolStripButton()
        Me.btnRight = New System.Windows.Forms.ToolStripButton()
        Me.mLanguage = New System.Windows.Forms.ToolStripDropDownButton()
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpanishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RomanianToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DonateControl1 = New Nokia_6120_NavWallpaper_Creator.DonateControl()
        Me.panelImage.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.groupPreview.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pbMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelImage
        '
        Me.panelImage.AutoScroll = True
        Me.panelImage.Controls.Add(Me.pbMain)
        Me.panelImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelImage.Location = New System.Drawing.Point(0, 54)
        Me.panelImage.Name = "panelImage"
        Me.panelImage.Size = New System.Drawing.Size(882, 628)
        Me.panelImage.TabIndex = 0
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.Font = New System.Drawing.Font("Consolas", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.btnOpenFile, Me.ToolStripSeparator2, Me.btnSavePhoto, Me.ToolStripSeparator4, Me.btnZoomIn, Me.ToolStripSeparator6, Me.btnZoomOut, Me.ToolStripSeparator3, Me.ToolStripSeparator5, Me.MarkerMode, Me.ToolStripSeparator7, Me.mRotate, Me.ToolStripSeparator14, Me.btnBackColor, Me.ToolStripSeparator12, Me.btnLeft, Me.ToolStripSeparator9, Me.btnDown, Me.ToolStripSeparator10, Me.btnUp, Me.ToolStripSeparator8, Me.btnRight, Me.ToolStripSeparator11, Me.mLanguage, Me.ToolStripSeparator13})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(1254, 54)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 54)
        '
        'OpenPicture
        '
        Me.OpenPicture.Filter = "Image Files (*.jpg;*.jpeg;*.gif;*.bmp;*.png)|*.jpg;*.jpeg;*.gif;*.bmp;*.png|JPEG F" & _
    "ile ( *.jpg)|*.jpg|BMP File ( *.bmp)|*.bmp|PNG File ( *.png)|*.png|GIF File ( *.g" & _
    "if)|*.gif"
        '
        'SavePicsDialog
        '
        Me.SavePicsDialog.Filter = "JPEG File ( *.jpg)|*.jpg|BMP File ( *.bmp)|*.bmp|PNG File ( *.png)|*.png|GIF File " & _
    "( *.gif)|*.gif"
        '
        'groupPreview
        '
        Me.groupPreview.Controls.Add(Me.DonateControl1)
        Me.groupPreview.Controls.Add(Me.Panel1)
        Me.groupPreview.Dock = System.Windows.Forms.DockStyle.Right
        Me.groupPreview.Font = New System.Drawing.Font("Consolas", 9.75!, System.Drawing.FontStyle.Bold)
        Me.groupPreview.Location = New System.Drawing.Point(882, 54)
        Me.groupPreview.Name = "groupPreview"
        Me.groupPreview.Size = New System.Drawing.Size(372, 628)
        Me.groupPreview.TabIndex = 2
        Me.groupPreview.TabStop = False
        Me.groupPreview.Text = "Previzualizare Imagine"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.pbPreview)
        Me.Panel1.Location = New System.Drawing.Point(16, 33)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(344, 458)
        Me.Panel1.TabIndex = 0
        '
        'pbMain
        '
        Me.pbMain.InitialImage = Nothing
        Me.pbMain.Location = New System.Drawing.Point(0, 0)
        Me.pbMain.Name = "pbMain"
        Me.pbMain.Size = New System.Drawing.Size(1, 1)
        Me.pbMain.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbMain.TabIndex = 1
        Me.pbMain.TabStop = False
        '
        'pbPreview
        '
        Me.pbPreview.Location = New System.Drawing.Point(0, 0)
        Me.pbPreview.Name = "pbPreview"
        Me.pbPreview.Size = New System.Drawing.Size(342, 456)
        Me.pbPreview.TabIndex = 0
        Me.pbPreview.TabStop = False
        '
        'btnOpenFile
        '
        Me.btnOpenFile.Image = Global.Nokia_6120_NavWallpaper_Creator.My.Resources.Resources.openPhotoFile
        Me.btnOpenFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpenFile.Name = "btnOpenFile"
        Me.btnOpenFile.Size = New System.Drawing.Size(102, 51)
        Me.btnOpenFile.Text = "Deschide Poza"
        Me.btnOpenFile.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnSavePhoto
        '
        Me.btnSavePhoto.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnSavePhoto.Image = Global.Nokia_6120_NavWallpaper_Creator.My.Resources.Resources.SavePhoto
        Me.btnSavePhoto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSavePhoto.Name = "btnSavePhoto"
        Me.btnSavePhoto.Size = New System.Drawing.Size(102, 51)
        Me.btnSavePhoto.Text = "Salveaza Poza"
        Me.btnSavePhoto.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnZoomIn
        '
        Me.btnZoomIn.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnZoomIn.Enabled = False
        Me.btnZoomIn.Image = Global.Nokia_6120_NavWallpaper_Creator.My.Resources.Resources.ZoomIn
        Me.btnZoomIn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnZoomIn.Name = "btnZoomIn"
        Me.btnZoomIn.Size = New System.Drawing.Size(81, 51)
        Me.btnZoomIn.Text = "Micsoreaza"
        Me.btnZoomIn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnZoomOut
        '
        Me.btnZoomOut.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnZoomOut.Enabled = False
        Me.btnZoomOut.Image = Global.Nokia_6120_NavWallpaper_Creator.My.Resources.Resources.ZoomOut
        Me.btnZoomOut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnZoomOut.Name = "btnZoomOut"
        Me.btnZoomOut.Size = New System.Drawing.Size(60, 51)
        Me.btnZoomOut.Text = "Mareste"
        Me.btnZoomOut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'MarkerMode
        '
        Me.MarkerMode.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnBlue, Me.btnRed, Me.btnYellow, Me.btnBlack})
        Me.MarkerMode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.MarkerMode.Image = Global.Nokia_6120_NavWallpaper_Creator.My.Resources.Resources.colorPiker
        Me.MarkerMode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MarkerMode.Name = "MarkerMode"
        Me.MarkerMode.Size = New System.Drawing.Size(132, 51)
        Me.MarkerMode.Text = "Culoare Marker"
        '
        'btnBlue
        '
        Me.btnBlue.Image = Global.Nokia_6120_NavWallpaper_Creator.My.Resources.Resources.BlueColor
        Me.btnBlue.Name = "btnBlue"
        Me.btnBlue.Size = New System.Drawing.Size(118, 22)
        Me.btnBlue.Text = "Albastru"
        '
        'btnRed
        '
        Me.btnRed.Image = Global.Nokia_6120_NavWallpaper_Creator.My.Resources.Resources.RedColor
        Me.btnRed.Name = "btnRed"
        Me.btnRed.Size = New System.Drawing.Size(118, 22)
        Me.btnRed.Text = "Rosu"
        '
        'btnYellow
        '
        Me.btnYellow.Image = Global.Nokia_6120_NavWallpaper_Creator.My.Resources.Resources.ColorYellow
        Me.btnYellow.Name = "btnYellow"
        Me.btnYellow.Size = New System.Drawing.Size(118, 22)
        Me.btnYellow.Text = "Galben"
        '
        'btnBlack
        '
        Me.btnBlack.Image = Global.Nokia_6120_NavWallpaper_Creator.My.Resources.Resources.BlackColor
        Me.btnBlack.Name = "btnBlack"
        Me.btnBlack.Size = New System.Drawing.Size(118, 22)
        Me.btnBlack.Text = "Negru"
        '
        'mRotate
        '
        Me.mRotate.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LeftToolStripMenuItem, Me.RightToolStripMenuItem, Me.OriginalToolStripMenuItem})
        Me.mRotate.Image = Global.Nokia_6120_NavWallpaper_Creator.My.Resources.Resources.view_refresh
        Me.mRotate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mRotate.Name = "mRotate"
        Me.mRotate.Size = New System.Drawing.Size(62, 51)
        Me.mRotate.Text = "Rotate"
        Me.mRotate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'LeftToolStripMenuItem
        '
        Me.LeftToolStripMenuItem.Image = Global.Nokia_6120_NavWallpaper_Creator.My.Resources.Resources.arrow_rotate_clockwise
        Me.LeftToolStripMenuItem.Name = "LeftToolStripMenuItem"
        Me.LeftToolStripMenuItem.Size = New System.Drawing.Size(146, 38)
        Me.LeftToolStripMenuItem.Text = "Left"
        '
        'RightToolStripMenuItem
        '
        Me.RightToolStripMenuItem.Image = Global.Nokia_6120_NavWallpaper_Creator.My.Resources.Resources.arrow_rotate_anticlockwise
        Me.RightToolStripMenuItem.Name = "RightToolStripMenuItem"
        Me.RightToolStripMenuItem.Size = New System.Drawing.Size(146, 38)
        Me.RightToolStripMenuItem.Text = "Right"
        '
        'OriginalToolStripMenuItem
        '
        Me.OriginalToolStripMenuItem.Image = Global.Nokia_6120_NavWallpaper_Creator.My.Resources.Resources.rightleft2red
        Me.OriginalToolStripMenuItem.Name = "OriginalToolStripMenuItem"
        Me.OriginalToolStripMenuItem.Size = New System.Drawing.Size(146, 38)
        Me.OriginalToolStripMenuItem.Text = "Original"
        '
        'btnBackColor
        '
        Me.btnBackColor.Image = Global.Nokia_6120_NavWallpaper_Creator.My.Resources.Resources.colorPiker
        Me.btnBackColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBackColor.Name = "btnBackColor"
        Me.btnBackColor.Size = New System.Drawing.Size(102, 51)
        Me.btnBackColor.Text = "Culoare Spate"
        Me.btnBackColor.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnLeft
        '
        Me.btnLeft.Enabled = False
        Me.btnLeft.Image = Global.Nokia_6120_NavWallpaper_Creator.My.Resources.Resources.LeftArrow
        Me.btnLeft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.Size = New System.Drawing.Size(53, 51)
        Me.btnLeft.Text = "Stanga"
        Me.btnLeft.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnDown
        '
        Me.btnDown.Enabled = False
        Me.btnDown.Image = Global.Nokia_6120_NavWallpaper_Creator.My.Resources.Resources.DownArrow
        Me.btnDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(36, 51)
        Me.btnDown.Text = "Jos"
        Me.btnDown.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnUp
        '
        Me.btnUp.Enabled = False
        Me.btnUp.Image = Global.Nokia_6120_NavWallpaper_Creator.My.Resources.Resources.UpArrow
        Me.btnUp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(36, 51)
        Me.btnUp.Text = "Sus"
        Me.btnUp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnRight
        '
        Me.btnRight.Enabled = False
        Me.btnRight.Image = Global.Nokia_6120_NavWallpaper_Creator.My.Resources.Resources.RightArrow
        Me.btnRight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRight.Name = "btnRight"
        Me.btnRight.Size = New System.Drawing.Size(60, 51)
        Me.btnRight.Text = "Dreapta"
        Me.btnRight.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'mLanguage
        '
        Me.mLanguage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnglishToolStripMenuItem, Me.SpanishToolStripMenuItem, Me.RomanianToolStripMenuItem})
        Me.mLanguage.Image = Global.Nokia_6120_NavWallpaper_Creator.My.Resources.Resources.flags01
        Me.mLanguage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mLanguage.Name = "mLanguage"
        Me.mLanguage.Size = New System.Drawing.Size(108, 51)
        Me.mLanguage.Text = "Language"
        '
        'EnglishToolStripMenuItem
        '
        Me.EnglishToolStripMenuItem.Image = Global.Nokia_6120_NavWallpaper_Creator.My.Resources.Resources.UsFlag
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        Me.EnglishToolStripMenuItem.Size = New System.Drawing.Size(146, 38)
        Me.EnglishToolStripMenuItem.Text = "English"
        '
        'SpanishToolStripMenuItem
        '
        Me.SpanishToolStripMenuItem.Image = Global.Nokia_6120_NavWallpaper_Creator.My.Resources.Resources.SpFlag
        Me.SpanishToolStripMenuItem.Name = "SpanishToolStripMenuItem"
        Me.SpanishToolStripMenuItem.Size = New System.Drawing.Size(146, 38)
        Me.SpanishToolStripMenuItem.Text = "Spanish"
        '
        'RomanianToolStripMenuItem
        '
        Me.RomanianToolStripMenuItem.Image = Global.Nokia_6120_NavWallpaper_Creator.My.Resources.Resources.RoFlag
        Me.RomanianToolStripMenuItem.Name = "RomanianToolStripMenuItem"
        Me.RomanianToolStripMenuItem.Size = New System.Drawing.Size(146, 38)
        Me.RomanianToolStripMenuItem.Text = "Romanian"
        '
        'DonateControl1
        '
        Me.DonateControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DonateControl1.BackColor = System.Drawing.Color.White
        Me.DonateControl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DonateControl1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DonateControl1.Location = New System.Drawing.Point(121, 504)
        Me.DonateControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.DonateControl1.MaximumSize = New System.Drawing.Size(131, 106)
        Me.DonateControl1.MinimumSize = New System.Drawing.Size(131, 106)
        Me.DonateControl1.Name = "DonateControl1"
        Me.DonateControl1.Size = New System.Drawing.Size(131, 106)
        Me.DonateControl1.TabIndex = 1
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1254, 682)
        Me.Controls.Add(Me.panelImage)
        Me.Controls.Add(Me.groupPreview)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1270, 720)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nokia 6210 NavWallpaper Creator"
        Me.panelImage.ResumeLayout(False)
        Me.panelImage.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.groupPreview.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.pbMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panelImage As System.Windows.Forms.Panel
    Friend WithEvents pbMain As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnOpenFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSavePhoto As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenPicture As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnZoomIn As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnZoomOut As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MarkerMode As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnBlue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnRed As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnYellow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnBlack As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SavePicsDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnLeft As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDown As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnUp As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRight As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnBackColor As System.Windows.Forms.ToolStripButton
    Friend WithEvents groupPreview As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pbPreview As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mLanguage As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpanishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RomanianToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mRotate As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents LeftToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RightToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OriginalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DonateControl1 As Nokia_6120_NavWallpaper_Creator.DonateControl

End Class
