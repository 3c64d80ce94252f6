''' <summary>
''' Builds a 32-bit ARGB image whose colours come from a chosen map bitmap and whose per-pixel alpha
''' comes from the blue channel of a 512x512 mosaic assembled from three other bitmaps (stratus,
''' whisp and solid), then saves it at 512, 256, 128 or 64 pixels square. Each open button stores a
''' path and calls its refresh_*Only method. Until all four paths are set, that method reloads only
''' its own source and preview; once all four are set, any of them runs refresh_Tool, which rebuilds
''' everything and enables saving. BtnSave_Click writes bmp512 as it is for the largest size and
''' rebuilds the smaller sizes from bmpMap and bmplarge. BtnClear_Click puts white bitmaps in every
''' preview, empties the paths and disables saving again.
''' </summary>
Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Paths of the chosen source files. Until a file is picked the field is Nothing, which VB
    ''' string comparison treats as equal to "", so the refresh methods read it as not chosen. All
    ''' four being non-empty is what switches them to a full rebuild.
    ''' </summary>
    Private InputMapFile As String
    Private InputSolidFile As String
    Private InputWhispFile As String
    Private InputStratusFile As String
    Dim flag As Boolean
    Dim myPen As New Pen(Color.Red)
    Dim bmp As Bitmap
    Dim bmpnew As Bitmap
    Dim bmpnewMap As Bitmap
    Dim bmpnewSolid As Bitmap
    Dim bmpnewWhisp As Bitmap
    Dim bmpnewStratus As Bitmap
    Dim bmpnewCombined As Bitmap
    ''' <summary>
    ''' Full-size result: the map colours drawn at 512x512, with each pixel's alpha replaced from
    ''' bmplarge. It is shown in Picture512 and saved unchanged for combo index 0.
    ''' </summary>
    Dim bmp512 As Bitmap
    Dim bmp128 As Bitmap
    Dim bmp256 As Bitmap
    Dim bmp64 As Bitmap
    Dim bmpMap As Bitmap
    ''' <summary>
    ''' 512x512 mosaic of stratus, whisp and solid bands. Only its blue channel is used later, as
    ''' the alpha of the output pixels.
    ''' </summary>
    Dim bmplarge As Bitmap
    Dim bmpSolid As Bitmap
    Dim bmpStratus As Bitmap
    Dim bmpWispy As Bitmap
    Dim x_access As Integer, y_access As Integer, ObjType As Short
    Dim xdummy_access As Integer, ydummy_access As Integer
    ''' <summary>
    ''' Stores the press point in both coordinate pairs and sets flag.
    ''' </summary>
    Private Sub Picture512_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Picture512.MouseDown
        flag = True
        x_access = e.X
        y_access = e.Y
        xdummy_access = e.X
        ydummy_access = e.Y
    End Sub
    ''' <summary>
    ''' Only reachable once refresh_Tool has enabled the button, so bmp512, bmpMap and bmplarge all
    ''' hold a finished build when this runs.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click

        Dim SaveFileD As New System.Windows.Forms.SaveFileDialog
        SaveFileD.Filter = "Bitmap Image|*.Bmp"
        SaveFileD.Title = "Save Full Argb Image File"
        ' The dialog result is not checked. A cancelled dialog leaves FileName empty, and the
        ' empty branch below then does nothing.
        SaveFileD.ShowDialog()
        If SaveFileD.FileName = "" Then

        Else

            ' The combo index picks the output edge: 0 is 512, 1 is 256, 2 is 128 and 3 is 64.
            ' Form1_Load preselects 0.
            If ComboBox1.SelectedIndex = 0 Then
                bmp512.Save(SaveFileD.FileName, Imaging.ImageFormat.Bmp)
            End If
            If ComboBox1.SelectedIndex = 1 Then
                ' The smaller sizes are rebuilt rather than shrunk from bmp512. The map and the
                ' mosaic are each scaled down on their own, so every alpha value is a resampled
                ' blend of bmplarge's blue channel, with one 256-pixel output covering about a 2x2
                ' block of the 512 mosaic.
                Dim RedBlue As New Bitmap(256, 256, Imaging.PixelFormat.Format32bppArgb)
                Dim mulG As Graphics = Graphics.FromImage(RedBlue)
                ' No interpolation mode is set and the bitmap is not cleared to black first,
                ' unlike bmp512, so GDI+ default scaling applies here.
                mulG.DrawImage(bmpMap, 0, 0, 256, 256)
                Dim bmpnew256 As New Bitmap(256, 256)
                Dim g As Graphics = Graphics.FromImage(bmpnew256)
                g.DrawImage(bmplarge, 0, 0, 256, 256)
                Dim Source(256, 256) As Byte
                Dim Final(256, 256) As Byte
                Dim Green(256, 256) As Byte
                Dim B(256, 256) As Byte
                Dim pixel As System.Drawing.Color
                Dim width As Integer
                Dim height As Integer
                height = 0
                ' Pass one keeps only the blue channel of the scaled mosaic, which becomes the
                ' alpha value.
                Do While height <= 255
                    width = 0
                    Do While width <= 255
                        pixel = bmpnew256.GetPixel(width, height)
                        Source(width, height) = pixel.B
                        width = width + 1
                    Loop
                    height = height + 1
                Loop
                height = 0
                ' Pass two collects the scaled map's red, green and blue. All colours are read
                ' before the third pass rewrites RedBlue in place.
                Do While height <= 255
                    width = 0
                    Do While width <= 255
                        pixel = RedBlue.GetPixel(width, height)
                        Final(width, height) = pixel.R
                        Green(width, height) = pixel.G
                        B(width, height) = pixel.B
                        width = width + 1
                    Loop
                    height = height + 1
                Loop
                height = 0
                Do While height <= 255
                    width = 0
                    Do While width <= 255
                        ' Color.FromArgb takes alpha first, so a mosaic blue of 200 with map
                        ' colour (30, 40, 50) gives ARGB (200, 30, 40, 50).
                        pixel = Color.FromArgb(Source(width, height), Final(width, height), Green(width, height), B(width, height))
                        RedBlue.SetPixel(width, height, pixel)
                        width = width + 1
                    Loop
                    height = height + 1
                Loop
                ' Overwrites any file already at the chosen path.
                RedBlue.Save(SaveFileD.FileName, Imaging.ImageFormat.Bmp)
            End If

            ' Same three passes as the 256 case at 128x128, where each output pixel stands for
            ' roughly a 4x4 block of the 512 mosaic.
            If ComboBox1.SelectedIndex = 2 Then
                Dim RedBlue As New Bitmap(128, 128, Imaging.PixelFormat.Format32bppArgb)
                Dim mulG As Graphics = Graphics.FromImage(RedBlue)
                mulG.DrawImage(bmpMap, 0, 0, 128, 128)
                Dim bmpnew128 As New Bitmap(128, 128)
                Dim g As Graphics = Graphics.FromImage(bmpnew128)
                g.DrawImage(bmplarge, 0, 0, 128, 128)
                Dim Source(128, 128) As Byte
                Dim Final(128, 128) As Byte
                Dim Green(128, 128) As Byte
                Dim B(128, 128) As Byte
                Dim pixel As System.Drawing.Color
                Dim width As Integer
                Dim height As Integer
                height = 0
                Do While height <= 127
                    width = 0
                    Do While width <= 127
                        pixel = bmpnew128.GetPixel(width, height)
                        Source(width, height) = pixel.B
                        width = width + 1
                    Loop
                    height = height + 1
                Loop
                height = 0
                Do While height <= 127
                    width = 0
                    Do While width <= 127
                        pixel = RedBlue.GetPixel(width, height)
                        Final(width, height) = pixel.R
                        Green(width, height) = pixel.G
                        B(width, height) = pixel.B
                        width = width + 1
                    Loop
                    height = height + 1
                Loop
                height = 0
                Do While height <= 127
                    width = 0
                    Do While width <= 127
                        pixel = Color.FromArgb(Source(width, height), Final(width, height), Green(width, height), B(width, height))
                        RedBlue.SetPixel(width, height, pixel)
                        width = width + 1
                    Loop
                    height = height + 1
                Loop
                RedBlue.Save(SaveFileD.FileName, Imaging.ImageFormat.Bmp)
            End If

            ' Same three passes at 64x64, where each output pixel stands for roughly an 8x8 block
            ' of the 512 mosaic.
            If ComboBox1.SelectedIndex = 3 Then
                Dim RedBlue As New Bitmap(64, 64, Imaging.PixelFormat.Format32bppArgb)
                Dim mulG As Graphics = Graphics.FromImage(RedBlue)
                mulG.DrawImage(bmpMap, 0, 0, 64, 64)
                Dim bmpnew64 As New Bitmap(64, 64)
                Dim g As Graphics = Graphics.FromImage(bmpnew64)
                g.DrawImage(bmplarge, 0, 0, 64, 64)
                Dim Source(64, 64) As Byte
                Dim Final(64, 64) As Byte
                Dim Green(64, 64) As Byte
                Dim B(64, 64) As Byte
                Dim pixel As System.Drawing.Color
                Dim width As Integer
                Dim height As Integer
                height = 0
                Do While height <= 63
                    width = 0
                    Do While width <= 63
                        pixel = bmpnew64.GetPixel(width, height)
                        Source(width, height) = pixel.B
                        width = width + 1
                    Loop
                    height = height + 1
                Loop
                height = 0
                Do While height <= 63
                    width = 0
                    Do While width <= 63
                        pixel = RedBlue.GetPixel(width, height)
                        Final(width, height) = pixel.R
                        Green(width, height) = pixel.G
                        B(width, height) = pixel.B
                        width = width + 1
                    Loop
                    height = height + 1
                Loop
                height = 0
                Do While height <= 63
                    width = 0
                    Do While width <= 63
                        pixel = Color.FromArgb(Source(width, height), Final(width, height), Green(width, height), B(width, height))
                        RedBlue.SetPixel(width, height, pixel)
                        width = width + 1
                    Loop
                    height = height + 1
                Loop
                RedBlue.Save(SaveFileD.FileName, Imaging.ImageFormat.Bmp)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Saving starts disabled because bmp512 and bmplarge are not built until refresh_Tool runs
    ''' with all four files chosen.
    ''' </summary>
    Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BtnSave.Enabled = False
        ' Index 0 makes the full 512 image the default save size.
        ComboBox1.SelectedIndex = 0

    End Sub
    ''' <summary>
    ''' Runs the whole build from four fixed sample files in a temp folder instead of the chosen
    ''' paths, and also writes bmp512 to a fixed file there. Its steps otherwise match refresh_Tool,
    ''' except that it leaves the save button as it is.
    ''' </summary>
    Private Sub backupformload()
        bmp = New Bitmap(512, 512, Imaging.PixelFormat.Format32bppArgb)
        bmpnew = New Bitmap(PictureMap.Width, PictureMap.Height)
        bmp512 = New Bitmap(512, 512, Imaging.PixelFormat.Format32bppArgb)
        bmp128 = New Bitmap(128, 128)
        bmp256 = New Bitmap(256, 256)
        bmp64 = New Bitmap(64, 64)
        ' Each constructor throws if its file is missing or unreadable, and nothing in this method
        ' catches it.
        bmpMap = New Bitmap("C:\temp\map00001.bmp")
        bmpSolid = New Bitmap("c:\temp\solid00001.bmp")
        bmpStratus = New Bitmap("c:\temp\stratus00001.bmp")
        bmpWispy = New Bitmap("c:\temp\whisp00001.bmp")
        bmpnewMap = New Bitmap(256, 256)
        bmpnewSolid = New Bitmap(256, 256)
        bmpnewWhisp = New Bitmap(256, 256)
        bmpnewStratus = New Bitmap(256, 256)

        bmplarge = New Bitmap(512, 512)
        bmpnewCombined = New Bitmap(256, 256)
        Dim g As Graphics = Graphics.FromImage(bmpnewMap)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.DrawImage(bmpMap, 0, 0, 256, 256)
        PictureMap.Image = bmpnewMap
        Dim gstratus As Graphics = Graphics.FromImage(bmpnewStratus)
        gstratus.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        gstratus.DrawImage(bmpStratus, 0, 0, 256, 256)
        PictureStratus.Image = bmpnewStratus
        Dim gwhisp As Graphics = Graphics.FromImage(bmpnewWhisp)
        gwhisp.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        gwhisp.DrawImage(bmpWispy, 0, 0, 256, 256)
        PictureWhisp.Image = bmpnewWhisp

        Dim gsolid As Graphics = Graphics.FromImage(bmpnewSolid)
        gsolid.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        gsolid.DrawImage(bmpSolid, 0, 0, 256, 256)
        PictureSolid.Image = bmpnewSolid
        ' Same band rectangles as refresh_Tool: each source and destination pair is identical, so
        ' bands are copied 1:1 and clipped to the 512x512 mosaic.
        Dim srcrect2 As New Rectangle(0, 0, 512, 128)
        Dim dstrect2 As New Rectangle(0, 0, 512, 128)
        Dim srcrect1 As New Rectangle(0, 128, 512, 256)
        Dim dstrect1 As New Rectangle(0, 128, 512, 256)
        Dim srcrect3 As New Rectangle(0, 256, 512, 512)
        Dim dstrect3 As New Rectangle(0, 256, 512, 512)
        Dim srcrect4 As New Rectangle(384, 0, 512, 128)
        Dim dstrect4 As New Rectangle(384, 0, 512, 128)
        Dim srcrect5 As New Rectangle(0, 256, 256, 128)
        Dim dstrect5 As New Rectangle(0, 256, 256, 128)

        ' Draw order matters here because later bands overwrite earlier ones; the resulting layout
        ' is described in refresh_Tool.
        Dim gcomb As Graphics = Graphics.FromImage(bmplarge)
        gcomb.DrawImage(bmpStratus, dstrect2, srcrect2, GraphicsUnit.Pixel)
        gcomb.DrawImage(bmpWispy, dstrect1, srcrect1, GraphicsUnit.Pixel)
        gcomb.DrawImage(bmpSolid, dstrect4, srcrect4, GraphicsUnit.Pixel)
        gcomb.DrawImage(bmpSolid, dstrect3, srcrect3, GraphicsUnit.Pixel)
        gcomb.DrawImage(bmpWispy, dstrect5, srcrect5, GraphicsUnit.Pixel)

        Dim gcombremap As Graphics = Graphics.FromImage(bmpnewCombined)
        gcombremap.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        gcombremap.DrawImage(bmplarge, 0, 0, 256, 256)
        PictureCombined.Image = bmpnewCombined


        ' The map is scaled to 512 over black, then its alpha is replaced pixel by pixel from the
        ' mosaic's blue channel, as in refresh_Tool.
        Dim g512 As Graphics = Graphics.FromImage(bmp512)
        g512.Clear(Color.Black)
        g512.DrawImage(bmpMap, 0, 0, 512, 512)

        Dim Source(512, 512) As Byte
        Dim Final(512, 512) As Byte
        Dim Green(512, 512) As Byte
        Dim B(512, 512) As Byte
        Dim pixel As System.Drawing.Color
        Dim width As Integer
        Dim height As Integer
        height = 0
        Do While height <= 511
            width = 0
            Do While width <= 511
                pixel = bmplarge.GetPixel(width, height)
                Source(width, height) = pixel.B
                width = width + 1
            Loop
            height = height + 1
        Loop
        height = 0
        Do While height <= 511
            width = 0
            Do While width <= 511
                pixel = bmp512.GetPixel(width, height)
                Final(width, height) = pixel.R
                Green(width, height) = pixel.G
                B(width, height) = pixel.B
                width = width + 1
            Loop
            height = height + 1
        Loop
        height = 0
        Do While height <= 511
            width = 0
            Do While width <= 511
                pixel = Color.FromArgb(Source(width, height), Final(width, height), Green(width, height), B(width, height))
                bmp512.SetPixel(width, height, pixel)
                width = width + 1
            Loop
            height = height + 1
        Loop

        Picture512.Image = bmp512
        Dim myFormat As Imaging.PixelFormat = bmp512.PixelFormat

        ' Writes the result to the same fixed file every time this runs, replacing the previous
        ' one.
        bmp512.Save("c:\temp\testooog.bmp", Imaging.ImageFormat.Bmp)

        Picture512.BackColor = Color.Transparent
        myPen.Width = 1.0F
        Dim g1 As Graphics = Graphics.FromImage(bmpMap)
        g1.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g1.ScaleTransform(0.5F, 0.5F)
        Dim g256 As Graphics = Graphics.FromImage(bmp256)
        g256.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g256.DrawImage(bmpMap, 0, 0, 256, 256)
        PictureBox256.Image = bmp256
        Dim g128 As Graphics = Graphics.FromImage(bmp128)
        g128.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g128.DrawImage(bmpMap, 0, 0, 128, 128)
        PictureBox128.Image = bmp128
        Dim g64 As Graphics = Graphics.FromImage(bmp64)
        g64.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g64.DrawImage(bmpMap, 0, 0, 64, 64)
        PictureBox64.Image = bmp64

    End Sub
    ''' <summary>
    ''' Returns the form to its start state. Every derived bitmap field gets a fresh bitmap and each
    ''' preview is filled white. The paths are emptied, so the next open goes through the
    ''' single-image branch of the refresh methods until all four are chosen again. bmpMap,
    ''' bmpSolid, bmpStratus and bmpWispy keep whatever they last loaded.
    ''' </summary>
    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        bmp512 = New Bitmap(512, 512, Imaging.PixelFormat.Format32bppArgb)
        bmp128 = New Bitmap(128, 128)
        bmp256 = New Bitmap(256, 256)
        bmp64 = New Bitmap(64, 64)
        bmpnewMap = New Bitmap(256, 256)
        bmpnewSolid = New Bitmap(256, 256)
        bmpnewWhisp = New Bitmap(256, 256)
        bmpnewStratus = New Bitmap(256, 256)
        bmplarge = New Bitmap(512, 512)
        bmpnewCombined = New Bitmap(256, 256)
        Dim g As Graphics = Graphics.FromImage(bmpnewMap)
        g.Clear(Color.White)
        PictureMap.Image = bmpnewMap
        Dim gstratus As Graphics = Graphics.FromImage(bmpnewStratus)
        gstratus.Clear(Color.White)
        PictureStratus.Image = bmpnewStratus
        Dim gwhisp As Graphics = Graphics.FromImage(bmpnewWhisp)
        gwhisp.Clear(Color.White)
        PictureWhisp.Image = bmpnewWhisp
        Dim gsolid As Graphics = Graphics.FromImage(bmpnewSolid)
        gsolid.Clear(Color.White)
        PictureSolid.Image = bmpnewSolid
        Dim gComb As Graphics = Graphics.FromImage(bmpnewCombined)
        gComb.Clear(Color.White)
        PictureCombined.Image = bmpnewCombined
        Dim g512 As Graphics = Graphics.FromImage(bmp512)
        g512.Clear(Color.White)
        Picture512.Image = bmp512
        Dim g256 As Graphics = Graphics.FromImage(bmp256)
        g256.Clear(Color.White)
        PictureBox256.Image = bmp256
        Dim g128 As Graphics = Graphics.FromImage(bmp128)
        g128.Clear(Color.White)
        PictureBox128.Image = bmp128
        Dim g64 As Graphics = Graphics.FromImage(bmp64)
        g64.Clear(Color.White)
        PictureBox64.Image = bmp64
        ' Save goes off because bmp512 is now plain white and bmplarge is a fresh empty bitmap.
        BtnSave.Enabled = False
        InputMapFile = ""
        InputStratusFile = ""
        InputSolidFile = ""
        InputWhispFile = ""

    End Sub
    ''' <summary>
    ''' End stops the whole program at once rather than closing the forms normally.
    ''' </summary>
    Private Sub btnend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnend.Click
        End
    End Sub
    ''' <summary>
    ''' Opening a map either rebuilds everything, when all four paths are set, or reloads only the
    ''' map preview and bmp512.
    ''' </summary>
    Public Sub refresh_MapOnly()
        ' VB's And evaluates both sides. A path still holding Nothing compares equal to "", so the
        ' full rebuild runs only after all four files have been chosen.
        If InputMapFile <> "" And InputStratusFile <> "" And InputWhispFile <> "" And InputSolidFile <> "" Then
            refresh_Tool()
        Else
            ' In the map-only branch, bmp512 gets the map over black with no alpha merge, so
            ' Picture512 shows the plain map until the other three files exist.
            bmp512 = New Bitmap(512, 512, Imaging.PixelFormat.Format32bppArgb)
            ' Throws if the file cannot be read as an image. Button1_Click catches that and shows
            ' a message.
            bmpMap = New Bitmap(InputMapFile)
            bmpnewMap = New Bitmap(256, 256)
            Dim g As Graphics = Graphics.FromImage(bmpnewMap)
            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            g.DrawImage(bmpMap, 0, 0, 256, 256)
            PictureMap.Image = bmpnewMap
            Dim g512 As Graphics = Graphics.FromImage(bmp512)
            g512.Clear(Color.Black)
            g512.DrawImage(bmpMap, 0, 0, 512, 512)
            Picture512.Image = bmp512
            Picture512.BackColor = Color.Transparent
            myPen.Width = 1.0F
            Dim g1 As Graphics = Graphics.FromImage(bmpMap)
            g1.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            g1.ScaleTransform(0.5F, 0.5F)

        End If
    End Sub
    ''' <summary>
    ''' Until all four paths are set, only the whisp source and its preview are replaced; bmplarge
    ''' and bmp512 stay as they were.
    ''' </summary>
    Public Sub refresh_WhispOnly()
        If InputMapFile <> "" And InputStratusFile <> "" And InputWhispFile <> "" And InputSolidFile <> "" Then
            refresh_Tool()
        Else
            ' A load failure here propagates out to the calling click handler.
            bmpWispy = New Bitmap(InputWhispFile)
            bmpnewWhisp = New Bitmap(256, 256)
            Dim gwhisp As Graphics = Graphics.FromImage(bmpnewWhisp)
            gwhisp.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            gwhisp.DrawImage(bmpWispy, 0, 0, 256, 256)
            PictureWhisp.Image = bmpnewWhisp
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as refresh_WhispOnly, applied to the solid source.
    ''' </summary>
    Public Sub refresh_SolidOnly()
        If InputMapFile <> "" And InputStratusFile <> "" And InputWhispFile <> "" And InputSolidFile <> "" Then
            refresh_Tool()
        Else
            bmpSolid = New Bitmap(InputSolidFile)
            bmpnewSolid = New Bitmap(256, 256)
            Dim gsolid As Graphics = Graphics.FromImage(bmpnewSolid)
            gsolid.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            gsolid.DrawImage(bmpSolid, 0, 0, 256, 256)
            PictureSolid.Image = bmpnewSolid
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as refresh_WhispOnly, applied to the stratus source.
    ''' </summary>
    Public Sub refresh_StratusOnly()
        If InputMapFile <> "" And InputStratusFile <> "" And InputWhispFile <> "" And InputSolidFile <> "" Then
            refresh_Tool()
        Else
            bmpStratus = New Bitmap(InputStratusFile)
            bmpnewStratus = New Bitmap(256, 256)
            Dim gstratus As Graphics = Graphics.FromImage(bmpnewStratus)
            gstratus.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            gstratus.DrawImage(bmpStratus, 0, 0, 256, 256)
            PictureStratus.Image = bmpnewStratus
        End If
    End Sub
    ''' <summary>
    ''' Full rebuild in this order: reload all four files from the stored paths, refresh each 256
    ''' preview, assemble the mosaic, merge it into bmp512, draw the smaller map previews, then
    ''' enable saving. If anything throws first, this call never reaches the line that enables
    ''' saving.
    ''' </summary>
    Public Sub refresh_Tool()
        bmp = New Bitmap(512, 512, Imaging.PixelFormat.Format32bppArgb)
        bmpnew = New Bitmap(PictureMap.Width, PictureMap.Height)
        bmp512 = New Bitmap(512, 512, Imaging.PixelFormat.Format32bppArgb)
        bmp128 = New Bitmap(128, 128)
        bmp256 = New Bitmap(256, 256)
        bmp64 = New Bitmap(64, 64)
        ' Each of these throws if its stored path no longer points to a readable image.
        bmpMap = New Bitmap(InputMapFile)
        bmpSolid = New Bitmap(InputSolidFile)
        bmpStratus = New Bitmap(InputStratusFile)
        bmpWispy = New Bitmap(InputWhispFile)
        bmpnewMap = New Bitmap(256, 256)
        bmpnewSolid = New Bitmap(256, 256)
        bmpnewWhisp = New Bitmap(256, 256)
        bmpnewStratus = New Bitmap(256, 256)
        bmplarge = New Bitmap(512, 512)
        bmpnewCombined = New Bitmap(256, 256)
        Dim g As Graphics = Graphics.FromImage(bmpnewMap)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.DrawImage(bmpMap, 0, 0, 256, 256)
        PictureMap.Image = bmpnewMap
        Dim gstratus As Graphics = Graphics.FromImage(bmpnewStratus)
        gstratus.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        gstratus.DrawImage(bmpStratus, 0, 0, 256, 256)
        PictureStratus.Image = bmpnewStratus
        Dim gwhisp As Graphics = Graphics.FromImage(bmpnewWhisp)
        gwhisp.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        gwhisp.DrawImage(bmpWispy, 0, 0, 256, 256)
        PictureWhisp.Image = bmpnewWhisp
        Dim gsolid As Graphics = Graphics.FromImage(bmpnewSolid)
        gsolid.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        gsolid.DrawImage(bmpSolid, 0, 0, 256, 256)
        PictureSolid.Image = bmpnewSolid

        ' Rectangles are (x, y, width, height), and each source and destination pair is identical,
        ' so bands are copied 1:1 and clipped to the 512x512 mosaic. After the five draws in
        ' order, rows 0–127 are stratus in columns 0–383 and solid from 384. Rows 128–255 are
        ' whisp. Rows 256–383 are whisp in columns 0–255 and solid from 256. Rows 384–511 are
        ' solid.
        Dim srcrect2 As New Rectangle(0, 0, 512, 128)
        Dim dstrect2 As New Rectangle(0, 0, 512, 128)
        Dim srcrect1 As New Rectangle(0, 128, 512, 256)
        Dim dstrect1 As New Rectangle(0, 128, 512, 256)
        Dim srcrect3 As New Rectangle(0, 256, 512, 512)
        Dim dstrect3 As New Rectangle(0, 256, 512, 512)
        Dim srcrect4 As New Rectangle(384, 0, 512, 128)
        Dim dstrect4 As New Rectangle(384, 0, 512, 128)
        Dim srcrect5 As New Rectangle(0, 256, 256, 128)
        Dim dstrect5 As New Rectangle(0, 256, 256, 128)

        Dim gcomb As Graphics = Graphics.FromImage(bmplarge)
        ' Order matters: the full-width solid draw covers the lower half of the whisp band, and
        ' the last whisp draw restores that band's left half in rows 256–383.
        gcomb.DrawImage(bmpStratus, dstrect2, srcrect2, GraphicsUnit.Pixel)
        gcomb.DrawImage(bmpWispy, dstrect1, srcrect1, GraphicsUnit.Pixel)
        gcomb.DrawImage(bmpSolid, dstrect4, srcrect4, GraphicsUnit.Pixel)
        gcomb.DrawImage(bmpSolid, dstrect3, srcrect3, GraphicsUnit.Pixel)
        gcomb.DrawImage(bmpWispy, dstrect5, srcrect5, GraphicsUnit.Pixel)
        ' Half-size preview of the mosaic, resampled bicubically.
        Dim gcombremap As Graphics = Graphics.FromImage(bmpnewCombined)
        gcombremap.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        gcombremap.DrawImage(bmplarge, 0, 0, 256, 256)
        PictureCombined.Image = bmpnewCombined

        ' Clearing to black first gives the map an opaque background, so transparent areas of the
        ' map read back as black in the colour pass.
        Dim g512 As Graphics = Graphics.FromImage(bmp512)
        g512.Clear(Color.Black)
        g512.DrawImage(bmpMap, 0, 0, 512, 512)

        Dim Source(512, 512) As Byte
        Dim Final(512, 512) As Byte
        Dim Green(512, 512) As Byte
        Dim B(512, 512) As Byte
        Dim pixel As System.Drawing.Color
        Dim width As Integer
        Dim height As Integer
        height = 0
        ' Pass one keeps the mosaic's blue channel as the future alpha. For example, a mosaic
        ' pixel with blue 255 leaves the map pixel fully opaque, and blue 0 makes it fully
        ' transparent.
        Do While height <= 511
            width = 0
            Do While width <= 511
                pixel = bmplarge.GetPixel(width, height)
                Source(width, height) = pixel.B
                width = width + 1
            Loop
            height = height + 1
        Loop
        height = 0
        ' Pass two reads every map colour from bmp512 before the third pass starts rewriting that
        ' same bitmap.
        Do While height <= 511
            width = 0
            Do While width <= 511
                pixel = bmp512.GetPixel(width, height)
                Final(width, height) = pixel.R
                Green(width, height) = pixel.G
                B(width, height) = pixel.B
                width = width + 1
            Loop
            height = height + 1
        Loop
        height = 0
        Do While height <= 511
            width = 0
            Do While width <= 511
                ' Alpha comes first in Color.FromArgb, so each result is (mosaic blue, map red,
                ' map green, map blue).
                pixel = Color.FromArgb(Source(width, height), Final(width, height), Green(width, height), B(width, height))
                bmp512.SetPixel(width, height, pixel)
                width = width + 1
            Loop
            height = height + 1
        Loop
        ' The preview and the 512x512 save use this bitmap as it is, the same way round as the
        ' 256, 128 and 64 saves that BtnSave_Click rebuilds from bmpMap and bmplarge.
        Picture512.Image = bmp512
        Picture512.BackColor = Color.Transparent
        Dim g1 As Graphics = Graphics.FromImage(bmpMap)
        g1.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g1.ScaleTransform(0.5F, 0.5F)
        ' The small previews are drawn from bmpMap alone, so they show the map without the mosaic
        ' alpha.
        Dim g256 As Graphics = Graphics.FromImage(bmp256)
        g256.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g256.DrawImage(bmpMap, 0, 0, 256, 256)
        PictureBox256.Image = bmp256
        Dim g128 As Graphics = Graphics.FromImage(bmp128)
        g128.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g128.DrawImage(bmpMap, 0, 0, 128, 128)
        PictureBox128.Image = bmp128
        Dim g64 As Graphics = Graphics.FromImage(bmp64)
        g64.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g64.DrawImage(bmpMap, 0, 0, 64, 64)
        PictureBox64.Image = bmp64
        ' This is the only place saving is enabled, after bmp512 and bmplarge both hold a complete
        ' build that BtnSave_Click reads.
        BtnSave.Enabled = True
    End Sub
    ''' <summary>
    ''' A cancelled dialog leaves the previous path in place, so if a map was chosen before, it is
    ''' reloaded anyway.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim OpenFileD As New System.Windows.Forms.OpenFileDialog
        OpenFileD.Filter = "Bitmap Image|*.Bmp"
        OpenFileD.Title = "Select Map Image"
        OpenFileD.ShowDialog()
        If OpenFileD.FileName = "" Then
        Else
            InputMapFile = OpenFileD.FileName
        End If
        If InputMapFile <> "" Then
            ' This is the only open handler with a Try. Any exception in the refresh shows this
            ' message, including one raised by refresh_Tool for another image, and InputMapFile
            ' keeps the path that failed.
            Try
                refresh_MapOnly()
            Catch excep As Exception
                MsgBox("Error, this is not a MAP image")
            End Try

        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim OpenFileD As New System.Windows.Forms.OpenFileDialog
        OpenFileD.Filter = "Bitmap Image|*.Bmp"
        OpenFileD.Title = "Select Stratus Image"
        OpenFileD.ShowDialog()
        If OpenFileD.FileName = "" Then
        Else
            InputStratusFile = OpenFileD.FileName
        End If
        ' No Try surrounds this call, so a failed load propagates out of the click handler.
        If InputStratusFile <> "" Then
            refresh_StratusOnly()

        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim OpenFileD As New System.Windows.Forms.OpenFileDialog
        OpenFileD.Filter = "Bitmap Image|*.Bmp"
        OpenFileD.Title = "Select Whisp Image"
        OpenFileD.ShowDialog()
        If OpenFileD.FileName = "" Then
        Else
            InputWhispFile = OpenFileD.FileName
        End If
        If InputWhispFile <> "" Then
            refresh_WhispOnly()
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim OpenFileD As New System.Windows.Forms.OpenFileDialog
        OpenFileD.Filter = "Bitmap Image|*.Bmp"
        OpenFileD.Title = "Select Solid Image"
        OpenFileD.ShowDialog()
        If OpenFileD.FileName = "" Then
        Else
            InputSolidFile = OpenFileD.FileName
        End If
        If InputSolidFile <> "" Then
            refresh_SolidOnly()

        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged


    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub PictureBox128_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox128.Click

    End Sub

    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click

    End Sub

    ''' <summary>
    ''' Calls JALVOTRO_Load on the Form_Main instance and shows it. Opacity is set to 0.6 and
    ''' straight back to 1 before a repaint, so the form ends fully opaque.
    ''' </summary>
    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Form_Main.DefInstance.JALVOTRO_Load()
        Form_Main.DefInstance.Show()
        Form_Main.DefInstance.Opacity = 0.6
        Form_Main.DefInstance.Opacity = 1
        Form_Main.DefInstance.Refresh()
    End Sub

End Class
