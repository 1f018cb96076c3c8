Module SettingsMod

    ' The marker and where it lies on pbMain, in pbMain client coordinates.
    Public Marker As Bitmap = My.Resources.BlueMarker
    Public MarkerLocation As New Rectangle(0, 0, Marker.Width, Marker.Height)
    Public Dragging As Boolean = False
    Public OffsetX As Integer
    Public OffsetY As Integer

    ' originalImage is what zoom scales from, orgImgRotation the picture as opened.
    Public originalImage As Image
    Public orgImgRotation As Image
    Public currentImage As Image
    Public ImgLoadComplete As Boolean = False
    Public screenImageWidth As Integer
    Public screenImageHeight As Integer

    ' The zoom factor, 1.00 being full size.
    Public Zoomer As New NumericUpDown With {.DecimalPlaces = 2, .Value = 1}

    ' Titles of the open and save dialogs in the current language.
    Public openMsg As String
    Public saveMsg As String

    Public Sub LoadLanguage(ByVal lang As String)
        Dim texts As String
        Select Case lang
            Case "Spanish"
                texts = "Abrir Foto|Guardar Foto|Acercar|Alejar|Color del Marcador|Azul|Rojo|Amarillo|Negro|Rotar|Izquierda|Derecha|Original|Color de Fondo|Izquierda|Abajo|Arriba|Derecha|Idioma|Inglés|Español|Rumano|Vista Previa|Abrir una imagen|Guardar el fondo de pantalla"
            Case "Romanian"
                texts = "Deschide Poza|Salveaza Poza|Micsoreaza|Mareste|Culoare Marker|Albastru|Rosu|Galben|Negru|Roteste|Stanga|Dreapta|Original|Culoare Spate|Stanga|Jos|Sus|Dreapta|Limba|Engleza|Spaniola|Romana|Previzualizare Imagine|Deschide o imagine|Salveaza imaginea de fundal"
            Case Else
                texts = "Open Photo|Save Photo|Zoom In|Zoom Out|Marker Color|Blue|Red|Yellow|Black|Rotate|Left|Right|Original|Back Color|Left|Down|Up|Right|Language|English|Spanish|Romanian|Image Preview|Open a picture|Save the wallpaper"
        End Select
        Dim words() As String = texts.Split("|"c)
        With MainForm
            Dim items() As ToolStripItem = {.btnOpenFile, .btnSavePhoto, .btnZoomIn, .btnZoomOut, .MarkerMode, .btnBlue, .btnRed, .btnYellow, .btnBlack, .mRotate, .LeftToolStripMenuItem, .RightToolStripMenuItem, .OriginalToolStripMenuItem, .btnBackColor, .btnLeft, .btnDown, .btnUp, .btnRight, .mLanguage, .EnglishToolStripMenuItem, .SpanishToolStripMenuItem, .RomanianToolStripMenuItem}
            For i As Integer = 0 To items.Length - 1
                items(i).Text = words(i)
            Next
            .groupPreview.Text = words(22)
        End With
        openMsg = words(23)
        saveMsg = words(24)
        ' MainForm.New reads the language back at the next start.
        My.Settings.Language = lang
    End Sub

    Public Sub SavePics(ByVal path As String, ByVal image As Image, ByVal quality As Long)
        Dim jpegCodec As Imaging.ImageCodecInfo = Array.Find(Imaging.ImageCodecInfo.GetImageEncoders(), Function(c) c.FormatID = Imaging.ImageFormat.Jpeg.Guid)
        Dim encoderParams As New Imaging.EncoderParameters(1)
        encoderParams.Param(0) = New Imaging.EncoderParameter(Imaging.Encoder.Quality, quality)
        image.Save(path, jpegCodec, encoderParams)
    End Sub

    Public Sub ControlScreenshot(ByVal control As Control)
        ' The control is drawn as it shows, over its back colour, and only the marker's size is
        ' kept. The shot becomes the image that SaveFile writes.
        Dim shot As New Bitmap(Marker.Width, Marker.Height)
        control.DrawToBitmap(shot, New Rectangle(0, 0, control.Width, control.Height))
        MainForm.pbPreview.Image = shot
        MainForm.CreateSaveWallpaper()
    End Sub
End Module
