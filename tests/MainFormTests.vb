<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Every test drives the window through its own controls. The picture's pixel at (x, y) holds x and y
' in red and green, so a preview tells where it was taken.
Public Class MainFormTests
    Implements IDisposable

    ''' <summary>
    ''' Shared fields are built once for the class, so every test writes into the same random folder
    ''' under the temp path.
    ''' </summary>
    Private Shared ReadOnly Folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
    ''' <summary>
    ''' Shared initializers run in declaration order, so Folder already exists when MakePicture
    ''' saves into it.
    ''' </summary>
    Private Shared ReadOnly Picture As String = MakePicture()
    Private Form As MainForm

    Private Shared Function MakePicture() As String
        Dim bmp As New Bitmap(800, 600)
        For x As Integer = 0 To 799
            For y As Integer = 0 To 599
                ' Red is x Mod 256 and green is y Mod 256, so the values wrap every 256 pixels.
                ' For example, pixel (610, 410) holds red 98 and green 154.
                bmp.SetPixel(x, y, Color.FromArgb(x Mod 256, y Mod 256, 128))
            Next
        Next
        Dim path As String = IO.Path.Combine(Folder, "picture.png")
        bmp.Save(path, Imaging.ImageFormat.Png)
        Return path
    End Function

    ' A fresh start: the module's state as the program begins, and a new window.
    Private Sub Start()
        ' Module fields outlive each window, so a colour or drag left by an earlier test is undone
        ' before the new form reads them.
        SettingsMod.Marker = App.Resources.BlueMarker
        SettingsMod.MarkerLocation.Location = Point.Empty
        SettingsMod.ImgLoadComplete = False
        ' The My default instance builds a new MainForm whenever it is Nothing, and Dispose sets
        ' it to Nothing after each test.
        Form = App.MyProject.Forms.MainForm
        Form.Show()
        ' Lets the form's pending load and show messages run before the test acts on it.
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Assigning Nothing to the default instance disposes the form, so the next Start gets a
        ' fresh one.
        App.MyProject.Forms.MainForm = Nothing
    End Sub

    ' Runs the action while every dialog that it opens is answered with OK, or with Cancel.
    Private Shared Sub Answer(ByVal action As Action, Optional ByVal accept As Boolean = True)
        ' A Forms timer ticks through the message loop, and a modal dialog keeps that loop
        ' running, so the handler can press the dialog's button while the action is still blocked
        ' inside it.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToArray()
                                       ' The dialog's AcceptButton is preferred, then the first
                                       ' button labelled OK; First throws if there is neither. The
                                       ' Cancel branch relies on CancelButton being set.
                                       Dim ok As IButtonControl = If(dialog.AcceptButton, dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK"))
                                       If accept Then ok.PerformClick() Else dialog.CancelButton.PerformClick()
                                   Next
                               End Sub
        timer.Start()
        action()
        timer.Stop()
    End Sub

    Private Sub OpenPicture(ByVal path As String)
        Form.OpenPicture.FileName = path
        Answer(AddressOf Form.btnOpenFile.PerformClick)
        ' Waits up to ten seconds for btnZoomIn to become enabled, which the tests take as the
        ' sign the picture has loaded. On timeout it returns quietly and the following asserts
        ' fail.
        Dim till As Date = Now.AddSeconds(10)
        While Not Form.btnZoomIn.Enabled AndAlso Now < till
            Application.DoEvents()
        End While
    End Sub

    Private Sub Mouse(ByVal name As String, ByVal x As Integer, ByVal y As Integer, Optional ByVal delta As Integer = 0)
        Dim args As New MouseEventArgs(MouseButtons.Left, 1, x, y, delta)
        ' The On methods are protected on Control, so reflection calls them on pbMain itself and
        ' raises its handlers without real mouse input. "MouseWheel" with delta -120 is one notch
        ' down.
        GetType(Control).GetMethod("On" & name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form.pbMain, {args})
    End Sub

    ' The picture's point that the preview's top left shows.
    Private Function PreviewOrigin() As Point
        ' Red and green give the source point only while both coordinates are below 256, because
        ' MakePicture wraps them.
        Dim pixel As Color = CType(Form.pbPreview.Image, Bitmap).GetPixel(0, 0)
        Return New Point(pixel.R, pixel.G)
    End Function

    <Fact>
    Public Sub Program_start_opens_the_window_in_the_saved_language_and_folders()
        ' Settings are written before Run, so the form reads them while it starts.
        App.Settings.Language = "Spanish"
        App.Settings.OpenFileDial = Folder
        Form = App.MyProject.Forms.MainForm
        Dim donateShown As Boolean
        AddHandler Form.Shown, Sub()
                                   donateShown = Form.DonateControl1.Visible AndAlso Form.DonateControl1.Parent Is Form.groupPreview
                                   Form.Close()
                               End Sub
        ' Run returns after the Shown handler has recorded the donate box and closed the form.
        Call New App.MyApplication().Run(New String() {})
        Assert.Equal("Abrir Foto", Form.btnOpenFile.Text)
        Assert.Equal(Folder, Form.OpenFolder)
        Assert.All(Form.ToolStrip1.Items.OfType(Of ToolStripButton)(), Sub(b) Assert.NotNull(b.Image))
        Assert.True(donateShown)
        Assert.False(Form.btnZoomIn.Enabled)
    End Sub
    <Fact>
    Public Sub Opening_a_picture_shows_it_with_the_marker_and_a_cancelled_dialog_changes_nothing()
        Start()
        OpenPicture(Picture)
        Assert.Equal(New Size(800, 600), Form.pbMain.Image.Size)
        Assert.Equal(Point.Empty, SettingsMod.MarkerLocation.Location)
        Assert.True(Form.btnLeft.Enabled AndAlso Form.btnDown.Enabled AndAlso Form.btnUp.Enabled AndAlso Form.btnRight.Enabled)
        Assert.True(Form.btnZoomIn.Enabled AndAlso Form.btnZoomOut.Enabled)
        Form.btnZoomOut.PerformClick()
        Answer(AddressOf Form.btnOpenFile.PerformClick, False)
        ' 800 × 0.99 = 792 and 600 × 0.99 = 594. That is one zoom-out step, and the cancelled open
        ' left it in place.
        Assert.Equal(New Size(792, 594), Form.pbMain.Image.Size)
        Assert.NotNull(Form.pbPreview.Image)
    End Sub

    <Fact>
    Public Sub Dragging_the_marker_moves_it_without_a_jump_and_the_preview_follows()
        Start()
        OpenPicture(Picture)
        ' The marker sits at the origin with size 240 × 320, so (300, 400) is outside it and (10,
        ' 10) is inside.
        Mouse("MouseMove", 300, 400)
        Assert.Same(Cursors.Default, Form.pbMain.Cursor)
        Mouse("MouseMove", 10, 10)
        Assert.Same(Cursors.Hand, Form.pbMain.Cursor)
        Mouse("MouseDown", 10, 10)
        Mouse("MouseMove", 110, 60)
        Mouse("MouseUp", 110, 60)
        ' The pointer moved by (100, 50), so the marker moves by that difference from where it was
        ' grabbed, not to the pointer.
        Assert.Equal(New Point(100, 50), SettingsMod.MarkerLocation.Location)
        Assert.Equal(New Point(100, 50), PreviewOrigin())
        ' The marker now covers x 100 to 339 and y 50 to 369, so a press at (400, 500) misses it
        ' and the drag must not move it.
        Mouse("MouseDown", 400, 500)
        Mouse("MouseMove", 600, 500)
        Assert.Equal(New Point(100, 50), SettingsMod.MarkerLocation.Location)
    End Sub

    <Fact>
    Public Sub Arrow_buttons_move_the_marker_one_pixel_and_the_preview_follows()
        Start()
        OpenPicture(Picture)
        SettingsMod.MarkerLocation.Location = New Point(50, 50)
        Form.btnRight.PerformClick()
        Form.btnDown.PerformClick()
        ' From (50, 50), right then down gives (51, 51); left twice and up once then gives (49,
        ' 50).
        Assert.Equal(New Point(51, 51), PreviewOrigin())
        Form.btnLeft.PerformClick()
        Form.btnLeft.PerformClick()
        Form.btnUp.PerformClick()
        Assert.Equal(New Point(49, 50), PreviewOrigin())
    End Sub

    <Fact>
    Public Sub Marker_colours_draw_the_marker_in_that_colour()
        Start()
        Dim expected As New Dictionary(Of ToolStripItem, Color) From {
            {Form.btnBlue, Color.Blue}, {Form.btnRed, Color.Red}, {Form.btnYellow, Color.Yellow}, {Form.btnBlack, Color.Black}}
        For Each pair As KeyValuePair(Of ToolStripItem, Color) In expected
            pair.Key.PerformClick()
            ' (120, 160) is the centre of the 240 × 320 marker. Alpha is masked off before the
            ' colours are compared, and a separate check requires the pixel to be partly
            ' transparent.
            Dim pixel As Color = SettingsMod.Marker.GetPixel(120, 160)
            Assert.Equal(pair.Value.ToArgb() And &HFFFFFF, pixel.ToArgb() And &HFFFFFF)
            Assert.InRange(pixel.A, 1, 254)
        Next
    End Sub

    <Theory>
    <InlineData("en-US")>
    <InlineData("ro-RO")>
    Public Sub Zoom_steps_rescale_the_original_by_a_hundredth(ByVal culture As String)
        ' ro-RO writes decimals with a comma, so the same zoom steps are checked under both
        ' separators.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(culture)
        Start()
        OpenPicture(Picture)
        Dim shown As Image = Form.pbMain.Image
        Mouse("MouseWheel", 0, 0, -120)
        Assert.Equal(New Size(792, 594), Form.pbMain.Image.Size)
        ' Each step releases the pictures that it replaces.
        Dim preview As Image = Form.pbPreview.Image
        Mouse("MouseWheel", 0, 0, 120)
        ' A disposed GDI+ image throws ArgumentException when Width is read, which shows the
        ' earlier pictures were released.
        Assert.Throws(Of ArgumentException)(Function() shown.Width)
        Assert.Throws(Of ArgumentException)(Function() preview.Width)
        OpenPicture(Picture)
        Form.btnZoomIn.PerformClick()
        ' Reopening is expected to reset zoom to 1, so one step in gives 800 × 1.01 = 808 and 600
        ' × 1.01 = 606.
        Assert.Equal(New Size(808, 606), Form.pbMain.Image.Size)
    End Sub

    <Fact>
    Public Sub Rotating_turns_the_picture_and_original_gives_it_back_at_zoom_one()
        Start()
        OpenPicture(Picture)
        Form.btnZoomIn.PerformClick()
        Form.LeftToolStripMenuItem.PerformClick()
        Assert.Equal(New Size(600, 800), Form.pbMain.Image.Size)
        ' After turning left, the top left shows source pixel (0, 599), which holds red 0 and
        ' green 87. Left once then right twice nets one right turn, which brings source (799, 0),
        ' red 31, to the corner.
        Assert.Equal(Color.FromArgb(0, 599 Mod 256, 128), CType(Form.pbMain.Image, Bitmap).GetPixel(0, 0))
        Form.RightToolStripMenuItem.PerformClick()
        Form.RightToolStripMenuItem.PerformClick()
        Assert.Equal(Color.FromArgb(799 Mod 256, 0, 128), CType(Form.pbMain.Image, Bitmap).GetPixel(0, 0))
        Form.OriginalToolStripMenuItem.PerformClick()
        Assert.Equal(New Size(800, 600), Form.pbMain.Image.Size)
        Assert.Equal(1D, SettingsMod.Zoomer.Value)
    End Sub

    <Fact>
    Public Sub Saving_writes_what_the_preview_shows_at_the_marker_size_by_the_ending()
        Start()
        OpenPicture(Picture)
        Form.pbPreview.BackColor = Color.Lime
        ' Accepting the colour dialog unchanged is expected to carry the preview's Lime over to
        ' pbMain.
        Answer(AddressOf Form.btnBackColor.PerformClick)
        Assert.Equal(Color.Lime, Form.pbMain.BackColor)
        ' Down moves the marker to (600, 400). Saved pixel (10, 10) then maps to source (610,
        ' 410), red 98 and green 154, and the ranges allow ±48 for JPEG and GIF loss. Pixel (220,
        ' 300) maps to x 820, past the 800-pixel width, so it shows Lime.
        SettingsMod.MarkerLocation.Location = New Point(600, 399)
        Form.btnDown.PerformClick()
        For Each ending As String In {".png", ".bmp", ".gif", ".jpg", ".txt"}
            Dim path As String = IO.Path.Combine(Folder, "wallpaper" & ending)
            Form.SavePicsDialog.FileName = path
            Answer(AddressOf Form.btnSavePhoto.PerformClick)
            If ending = ".txt" Then
                ' An ending outside the listed image types is expected to write nothing.
                Assert.False(IO.File.Exists(path))
                Continue For
            End If
            Using saved As New Bitmap(path)
                Assert.Equal(New Size(240, 320), saved.Size)
                Dim inside As Color = saved.GetPixel(10, 10)
                Dim outside As Color = saved.GetPixel(220, 300)
                Assert.InRange(inside.R, 50, 146)
                Assert.InRange(inside.G, 106, 202)
                Assert.InRange(CInt(outside.G) - outside.R - outside.B, 230, 255)
            End Using
        Next
    End Sub

    ' Every text that the language changes: the toolbar, its drop-downs, the preview group, the dialog titles.
    Private Function Texts() As String()
        Dim items As IEnumerable(Of ToolStripItem) = Form.ToolStrip1.Items.Cast(Of ToolStripItem)()
        For Each menu As ToolStripDropDownButton In {Form.MarkerMode, Form.mRotate, Form.mLanguage}
            items = items.Concat(menu.DropDownItems.Cast(Of ToolStripItem)())
        Next
        Return items.Where(Function(item) Not TypeOf item Is ToolStripSeparator).Select(Function(item) item.Text).Concat({Form.groupPreview.Text, SettingsMod.openMsg, SettingsMod.saveMsg}).ToArray()
    End Function

    <Fact>
    Public Sub Choosing_a_language_turns_every_text_into_it()
        Start()
        Form.EnglishToolStripMenuItem.PerformClick()
        Dim english As String() = Texts()
        Form.SpanishToolStripMenuItem.PerformClick()
        Dim spanish As String() = Texts()
        Form.RomanianToolStripMenuItem.PerformClick()
        ' Intersect drops duplicates, so the repeated Left and Right count once, and only
        ' "Original" may match between any two languages.
        Assert.Equal({"Original"}, english.Intersect(spanish))
        Assert.Equal({"Original"}, spanish.Intersect(Texts()))
        Assert.Equal({"Original"}, english.Intersect(Texts()))
        Assert.Equal("Romanian", App.Settings.Language)
    End Sub

    <Fact>
    Public Sub Closing_keeps_the_language_and_folders_for_the_next_start()
        Start()
        Form.SpanishToolStripMenuItem.PerformClick()
        OpenPicture(Picture)
        Form.SavePicsDialog.FileName = IO.Path.Combine(Folder, "kept.png")
        Answer(AddressOf Form.btnSavePhoto.PerformClick)
        Form.Close()
        ' Reload rereads the stored settings, so the next window sees what closing saved rather
        ' than values still held in memory.
        App.Settings.Reload()
        Dispose()
        Start()
        Assert.Equal("Abrir Foto", Form.btnOpenFile.Text)
        Assert.Equal(Folder, Form.OpenFolder)
        Assert.Equal(Folder, Form.SaveFolder)
    End Sub
End Class
