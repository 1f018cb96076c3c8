''' <summary>
''' Lets the user open a picture, place a marker image over it by dragging or with arrow buttons,
''' zoom and rotate it, and copy the pixels under the marker into a preview. The state these
''' handlers share lives in SettingsMod: the marker image and its location rectangle, the drag
''' offsets, the loaded and unrotated images, the zoom value and the load-complete flag. Opening a
''' file sets pbMain.ImageLocation, and LoadCompleted then enables zoom. Each zoom step rebuilds the
''' shown image from originalImage at the Zoomer scale. Moving, dropping or zooming calls
''' CreatePreview to refresh pbPreview, and SaveFile writes that preview in the format chosen by the
''' file ending.
''' </summary>
Public Class MainForm

    ''' <summary>
    ''' Set by CreateSaveWallpaper from the dialog's file name plus its DefaultExt; SaveFile picks
    ''' the format from how this string ends.
    ''' </summary>
    Private FileNameSave As String
    ''' <summary>
    ''' Starting directory of the open dialog, replaced by the saved folder on load and by the
    ''' folder of each file opened.
    ''' </summary>
    Public OpenFolder As String = My.Computer.FileSystem.SpecialDirectories.MyPictures
    Public SaveFolder As String = My.Computer.FileSystem.SpecialDirectories.Desktop
    ''' <summary>
    ''' Replaced in the constructor by My.Settings.Language before MainForm_Load passes it to
    ''' LoadLanguage; the language menu items change it later.
    ''' </summary>
    Private Lang As String = "English"

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Lang = My.Settings.Language

        ' These handlers are attached here instead of with Handles, so adding Handles to them as
        ' well would run each one twice per event.
        AddHandler Me.Load, AddressOf MainForm_Load
        AddHandler pbMain.LoadCompleted, AddressOf pbMain_LoadCompleted
        AddHandler btnBlue.Click, AddressOf btnBlue_Click
        AddHandler btnRed.Click, AddressOf btnRed_Click
        AddHandler btnYellow.Click, AddressOf btnYellow_Click
        AddHandler btnBlack.Click, AddressOf btnBlack_Click
        AddHandler btnLeft.Click, AddressOf btnLeft_Click
        AddHandler btnDown.Click, AddressOf btnDown_Click
        AddHandler btnUp.Click, AddressOf btnUp_Click
        AddHandler btnRight.Click, AddressOf btnRight_Click
    End Sub
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As EventArgs)
        SettingsMod.LoadLanguage(Lang)
        ' The dialogs open where they were last used, once a folder has been kept.
        If My.Settings.OpenFileDial <> "" Then OpenFolder = My.Settings.OpenFileDial
        If My.Settings.SaveFileDial <> "" Then SaveFolder = My.Settings.SaveFileDial
    End Sub

    Private Sub pbMain_LoadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        ' Zoom waits for the picture that pbMain loads from ImageLocation.
        SettingsMod.ImgLoadComplete = True
        btnZoomIn.Enabled = True
        btnZoomOut.Enabled = True
    End Sub

    Private Sub btnBlue_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Only the marker image changes; its location stays, and the preview is not rebuilt until
        ' the next move, drop or zoom.
        SettingsMod.Marker = My.Resources.BlueMarker
        pbMain.Invalidate()
    End Sub

    Private Sub btnRed_Click(ByVal sender As Object, ByVal e As EventArgs)
        SettingsMod.Marker = My.Resources.RedMarker
        pbMain.Invalidate()
    End Sub

    Private Sub btnYellow_Click(ByVal sender As Object, ByVal e As EventArgs)
        SettingsMod.Marker = My.Resources.YellowMarker
        pbMain.Invalidate()
    End Sub

    Private Sub btnBlack_Click(ByVal sender As Object, ByVal e As EventArgs)
        SettingsMod.Marker = My.Resources.BlackMarker
        pbMain.Invalidate()
    End Sub

    ' The arrow buttons move the marker one pixel, and the preview follows.
    Private Sub btnLeft_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' X can be changed in place because MarkerLocation is a Rectangle field, so each click
        ' shifts the rectangle without changing its size.
        SettingsMod.MarkerLocation.X -= 1
        pbMain.Invalidate()
        Call CreatePreview()
    End Sub

    Private Sub btnDown_Click(ByVal sender As Object, ByVal e As EventArgs)
        SettingsMod.MarkerLocation.Y += 1
        pbMain.Invalidate()
        Call CreatePreview()
    End Sub

    Private Sub btnUp_Click(ByVal sender As Object, ByVal e As EventArgs)
        SettingsMod.MarkerLocation.Y -= 1
        pbMain.Invalidate()
        Call CreatePreview()
    End Sub

    Private Sub btnRight_Click(ByVal sender As Object, ByVal e As EventArgs)
        SettingsMod.MarkerLocation.X += 1
        pbMain.Invalidate()
        Call CreatePreview()
    End Sub

    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Persists the folders stored in OpenFileDial and SaveFileDial during the session.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Every Invalidate in this form ends here, painting the marker on top of pbMain's image with
    ''' its top-left corner at MarkerLocation.
    ''' </summary>
    Private Sub pbMain_Paint(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.PaintEventArgs) _
        Handles pbMain.Paint
        ' Draw the marker at its current position.
        e.Graphics.DrawImage(SettingsMod.Marker, SettingsMod.MarkerLocation)
    End Sub

    Private Sub pbMain_MouseDown(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles pbMain.MouseDown
        ' See if we are clicking over the marker.
        If PointIsOverMarker(e.X, e.Y) Then
            SettingsMod.Dragging = True
            ' The offset keeps the grab point under the cursor instead of snapping the marker's
            ' corner to it; a marker at (50,40) clicked at (60,45) gives an offset of (-10,-5).
            SettingsMod.OffsetX = SettingsMod.MarkerLocation.X - e.X
            SettingsMod.OffsetY = SettingsMod.MarkerLocation.Y - e.Y
        End If
    End Sub


    Private Sub pbMain_MouseMove(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles pbMain.MouseMove
        ' Dragging is set only when the button went down over an opaque marker pixel.
        If SettingsMod.Dragging Then
            ' Move the marker.
            SettingsMod.MarkerLocation.X = e.X + SettingsMod.OffsetX
            ' With the offset from the example above, moving the mouse to (100,80) puts the marker
            ' at (90,75).
            SettingsMod.MarkerLocation.Y = e.Y + SettingsMod.OffsetY

            ' Redraw.
            pbMain.Invalidate()
        Else
            ' Set appropriate cursor.
            Dim desired_cursor As Cursor = Cursors.Default
            If PointIsOverMarker(e.X, e.Y) Then
                desired_cursor = Cursors.Hand
            End If
            ' The cursor is assigned only when it has to change, not on every move event.
            If pbMain.Cursor IsNot desired_cursor Then
                pbMain.Cursor = desired_cursor
            End If
        End If
    End Sub

    Private Sub pbMain_MouseUp(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles pbMain.MouseUp
        ' Any button release ends the drag and refreshes the preview, even when no drag was under
        ' way.
        SettingsMod.Dragging = False
        Call CreatePreview()
    End Sub
    ''' <summary>
    ''' Copies the area of pbMain.Image under the marker rectangle, at the marker image's size, into
    ''' a new bitmap and shows it in pbPreview. Any exception, such as no image being loaded yet, is
    ''' swallowed and leaves the old preview in place. Parts of the rectangle outside the picture
    ''' stay transparent in the new bitmap.
    ''' </summary>
    Public Sub CreatePreview()
        Try


            Dim rect As New Rectangle(SettingsMod.MarkerLocation.X, SettingsMod.MarkerLocation.Y, SettingsMod.Marker.Width, SettingsMod.Marker.Height)
            'Actual image height
            Dim fullimg As New Bitmap(pbMain.Image, pbMain.Image.Width, pbMain.Image.Height)
            Dim PreviewImg As New Bitmap(SettingsMod.Marker.Width, SettingsMod.Marker.Height)
            Dim PreviewGraphics As Graphics = Graphics.FromImage(PreviewImg)
            PreviewGraphics.DrawImage(fullimg, 0, 0, rect, GraphicsUnit.Pixel)
            PreviewGraphics.Dispose()
            fullimg.Dispose()
            ' The old preview is disposed only after the PictureBox holds the new one, so it never
            ' paints a disposed image.
            Dim shownPreview As Image = pbPreview.Image
            pbPreview.Image = PreviewImg
            If shownPreview IsNot Nothing Then shownPreview.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    ' See if this point is over the marker.
    Private Function PointIsOverMarker(ByVal x As Integer, _
        ByVal y As Integer) As Boolean
        ' See if the point is outside the marker's bounds.
        If (x < SettingsMod.MarkerLocation.Left) OrElse _
            (y < SettingsMod.MarkerLocation.Top) OrElse _
            (x >= SettingsMod.MarkerLocation.Right) OrElse _
            (y >= SettingsMod.MarkerLocation.Bottom) _
        Then
            ' Right and Bottom are exclusive, so a point at exactly X plus Width is already
            ' outside.
            Return False
        End If

        ' Convert into marker coordinates.
        Dim mx As Integer = x - SettingsMod.MarkerLocation.X
        ' A point at (53,42) over a marker placed at (50,40) reads marker pixel (3,2); a fully
        ' transparent pixel returns False, so drags start only on visible parts of the marker.
        Dim my As Integer = y - SettingsMod.MarkerLocation.Y

        ' Look at the marker pixel.
        Return (SettingsMod.Marker.GetPixel(mx, my).A > 0)
    End Function

    Private Sub btnOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenFile.Click
        OpenPicture.Title = SettingsMod.openMsg
        OpenPicture.InitialDirectory = OpenFolder
        ' Cancelling the dialog leaves the picture, folders and buttons unchanged.
        If OpenPicture.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        If OpenPicture.FileName.Length > 0 Then
            If My.Computer.FileSystem.FileExists(OpenPicture.FileName) Then
                ' The pictures of the last open are released once the new ones have loaded.
                Dim lastImage As Image = SettingsMod.originalImage, lastRotation As Image = SettingsMod.orgImgRotation
                SettingsMod.originalImage = Image.FromFile(OpenPicture.FileName)
                ' Two separate images are loaded: originalImage is rotated and zoomed from, while
                ' orgImgRotation stays as loaded for the Original menu item.
                SettingsMod.orgImgRotation = Image.FromFile(OpenPicture.FileName)
                If lastImage IsNot Nothing Then lastImage.Dispose()
                If lastRotation IsNot Nothing Then lastRotation.Dispose()
                ' Setting ImageLocation starts the load that raises LoadCompleted, which enables
                ' the zoom buttons.
                pbMain.ImageLocation = OpenPicture.FileName
                OpenFolder = System.IO.Path.GetDirectoryName(OpenPicture.FileName)
                My.Settings.OpenFileDial = OpenFolder
                ' The preview is cleared because it shows a region of the previous picture.
                pbPreview.Image = Nothing
                btnLeft.Enabled = True
                btnDown.Enabled = True
                btnUp.Enabled = True
                btnRight.Enabled = True
                ' Zoom starts again from full size, so the next step gives 1.01 or 0.99.
                SettingsMod.Zoomer.Value = 1
                pbMain.Focus()
            End If
        End If
    End Sub

    Private Sub pbMain_MouseHover(sender As Object, e As EventArgs) Handles pbMain.MouseHover
        ' Focusing pbMain on hover lets it receive the mouse wheel events handled below.
        pbMain.Focus()
    End Sub

    Private Sub pbMain_MouseWheel(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pbMain.MouseWheel
        ' PerformClick does nothing while a button is disabled, so the wheel has no effect before
        ' the picture loads or while a zoom step is running.
        Select Case e.Delta
            Case Is < 0
                btnZoomOut.PerformClick()
            Case Is = 0
            Case Is > 0
                btnZoomIn.PerformClick()
        End Select
    End Sub

    Private Sub btnZoomOut_Click(sender As System.Object, e As System.EventArgs) Handles btnZoomOut.Click
        If SettingsMod.ImgLoadComplete = True And SettingsMod.Zoomer.Value > 0 Then
            Try

                ' Both buttons stay disabled while the bitmap is rebuilt so a burst of wheel
                ' events cannot start overlapping steps.
                btnZoomOut.Enabled = False
                btnZoomIn.Enabled = False
                SettingsMod.Zoomer.Value -= 0.01D
                SettingsMod.currentImage = SettingsMod.originalImage
                ' The value may be formatted with a comma as decimal separator, and Val reads only
                ' a dot, so "0,99" becomes "0.99" and parses as 0.99.
                Dim sSize As String = SettingsMod.Zoomer.Value.ToString.Replace(",", ".")
                Dim Size As Double = Val(sSize)
                Dim OrgImage As New Bitmap(SettingsMod.currentImage)
                ' Scaling always starts from originalImage, so steps do not compound; 800x600 at
                ' 0.99 gives 792x594.
                Dim newImg As New Bitmap(CInt(OrgImage.Width * Size), CInt(OrgImage.Height * Size))
                Dim newGraph As Graphics = Graphics.FromImage(newImg)
                newGraph.DrawImage(OrgImage, 0, 0, newImg.Width + 1, newImg.Height + 1)
                newGraph.Dispose()
                OrgImage.Dispose()
                SettingsMod.screenImageWidth = newImg.Width
                SettingsMod.screenImageHeight = newImg.Height
                Dim shownImg As Image = pbMain.Image
                pbMain.Image = newImg
                ' The previously shown image is disposed after pbMain has been given the new one.
                shownImg.Dispose()
                btnZoomOut.Enabled = True
                btnZoomIn.Enabled = True
                Call CreatePreview()

            Catch ex As Exception
                ' On failure only the buttons are restored; the Zoomer value already changed keeps
                ' its new value.
                btnZoomOut.Enabled = True
                btnZoomIn.Enabled = True
            End Try
        End If
    End Sub

    Private Sub btnZoomIn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnZoomIn.Click
        If SettingsMod.ImgLoadComplete = True And SettingsMod.Zoomer.Value > 0 Then
            Try
                btnZoomOut.Enabled = False
                btnZoomIn.Enabled = False
                ' Mirrors zoom out with the opposite step; from 1 this gives 1.01, so an 800x600
                ' picture becomes 808x606.
                SettingsMod.Zoomer.Value += 0.01D
                SettingsMod.currentImage = SettingsMod.originalImage
                Dim sSize As String = SettingsMod.Zoomer.Value.ToString.Replace(",", ".")
                Dim Size As Double = Val(sSize)
                Dim OrgImage As New Bitmap(SettingsMod.currentImage)
                Dim newImg As New Bitmap(CInt(OrgImage.Width * Size), CInt(OrgImage.Height * Size))
                Dim newGraph As Graphics = Graphics.FromImage(newImg)
                newGraph.DrawImage(OrgImage, 0, 0, newImg.Width + 1, newImg.Height + 1)
                newGraph.Dispose()
                OrgImage.Dispose()
                SettingsMod.screenImageWidth = newImg.Width
                SettingsMod.screenImageHeight = newImg.Height
                Dim shownImg As Image = pbMain.Image
                pbMain.Image = newImg
                shownImg.Dispose()
                btnZoomOut.Enabled = True
                btnZoomIn.Enabled = True
                Call CreatePreview()
            Catch ex As Exception
                btnZoomOut.Enabled = True
                btnZoomIn.Enabled = True
            End Try
        End If
    End Sub

    Private Sub btnSavePhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavePhoto.Click
        ' Hands pbPreview to SettingsMod.ControlScreenshot.
        SettingsMod.ControlScreenshot(pbPreview)
    End Sub
    Public Sub CreateSaveWallpaper()
        SavePicsDialog.Title = SettingsMod.saveMsg
        SavePicsDialog.InitialDirectory = SaveFolder
        If SavePicsDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The folder of this combined name is remembered for the next save dialog and in
            ' My.Settings.
            FileNameSave = SavePicsDialog.FileName + SavePicsDialog.DefaultExt
            SaveFolder = System.IO.Path.GetDirectoryName(FileNameSave)
            My.Settings.SaveFileDial = SaveFolder
            SaveFile()
        End If
    End Sub
    Public Sub SaveFile()


        ' The endings are compared case-sensitively and only in lowercase, and a name with any
        ' other ending writes nothing. JPEG goes through SavePics with 100L, and the other formats
        ' through Image.Save. The dialog's FileName is cleared after each save.
        If FileNameSave.EndsWith(".jpg") = True Then
            Call SettingsMod.SavePics(FileNameSave, pbPreview.Image, 100L)
            SavePicsDialog.FileName = ""
        ElseIf FileNameSave.EndsWith(".bmp") = True Then
            pbPreview.Image.Save(FileNameSave, Imaging.ImageFormat.Bmp)
            SavePicsDialog.FileName = ""
        ElseIf FileNameSave.EndsWith(".gif") = True Then
            pbPreview.Image.Save(FileNameSave, Imaging.ImageFormat.Gif)
            SavePicsDialog.FileName = ""
        ElseIf FileNameSave.EndsWith(".png") = True Then
            pbPreview.Image.Save(FileNameSave, Imaging.ImageFormat.Png)
            SavePicsDialog.FileName = ""
        End If
    End Sub

    Private Sub btnBackColor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBackColor.Click
        Dim BackColorDialog As New ColorDialog
        ' The dialog opens on the preview's current colour, and the colour chosen is applied to
        ' both picture boxes.
        BackColorDialog.Color = pbPreview.BackColor
        If BackColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            pbMain.BackColor = BackColorDialog.Color
            pbPreview.BackColor = BackColorDialog.Color
        End If

    End Sub

    Private Sub EnglishToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnglishToolStripMenuItem.Click
        ' Each language item sets Lang and reloads the texts at once; Lang is not written to
        ' My.Settings here.
        Lang = "English"
        SettingsMod.LoadLanguage(Lang)
    End Sub

    Private Sub SpanishToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpanishToolStripMenuItem.Click
        Lang = "Spanish"
        SettingsMod.LoadLanguage(Lang)
    End Sub

    Private Sub RomanianToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RomanianToolStripMenuItem.Click
        Lang = "Romanian"
        SettingsMod.LoadLanguage(Lang)
    End Sub


    Private Sub OriginalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OriginalToolStripMenuItem.Click
        ' originalImage is reset to a copy of the picture as loaded, and pbMain gets its own
        ' clone, so a later zoom that disposes the shown image leaves originalImage intact.
        SettingsMod.originalImage = SettingsMod.orgImgRotation.Clone
        pbMain.Image = SettingsMod.originalImage.Clone
        SettingsMod.Zoomer.Value = 1
    End Sub

    Private Sub LeftToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LeftToolStripMenuItem.Click
        ' RotateFlip changes originalImage in place, so rotations add up and later zoom steps
        ' scale the rotated picture; pbMain again gets a separate clone.
        SettingsMod.originalImage.RotateFlip(RotateFlipType.Rotate90FlipNone)
        pbMain.Image = SettingsMod.originalImage.Clone
        pbMain.Invalidate()

    End Sub

    Private Sub RightToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RightToolStripMenuItem.Click
        SettingsMod.originalImage.RotateFlip(RotateFlipType.Rotate270FlipNone)
        pbMain.Image = SettingsMod.originalImage.Clone
        pbMain.Invalidate()
    End Sub
End Class
