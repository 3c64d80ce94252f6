''' <summary>
''' These tests exercise the cloud map design window. LoadedForm writes four flat 512x512 layers and
''' queues each path in Messages before clicking that layer's load button, so the file dialog the
''' click opens takes that path. The combined preview is then checked pixel by pixel: colour from
''' the map layer, alpha from each band's layer. Saving, clearing, and opening the main window are
''' checked from the same starting point.
''' </summary>
Public Class CloudMapTests
    ''' <summary>Writes a flat 512x512 layer; the design utility takes its blue as the alpha.</summary>
    Private Shared Function Layer(ByVal dir As String, ByVal name As String, ByVal c As Color) As String
        Dim path As String = IO.Path.Combine(dir, name & ".bmp")
        ' The layers are 24-bit with no alpha of their own, so only their colour channels carry
        ' data.
        Using b As New Bitmap(512, 512, Imaging.PixelFormat.Format24bppRgb), g As Graphics = Graphics.FromImage(b)
            g.Clear(c)
            b.Save(path, Imaging.ImageFormat.Bmp)
        End Using
        Return path
    End Function

    Private Shared Function LoadedForm(ByVal box As Messages) As Form1
        ' NewInstall's folder ends in a slash, so GetDirectoryName gives the install folder itself
        ' as the place for the layers.
        Dim dir As String = IO.Path.GetDirectoryName(NewInstall())
        Dim f As New Form1
        f.Show()
        box.Files.Enqueue(Layer(dir, "map", Color.FromArgb(10, 120, 250)))
        f.Button1.PerformClick()
        box.Files.Enqueue(Layer(dir, "stratus", Color.FromArgb(0, 0, 200)))
        f.Button2.PerformClick()
        box.Files.Enqueue(Layer(dir, "whisp", Color.FromArgb(0, 0, 90)))
        f.Button3.PerformClick()
        ' With three of the four layers loaded, saving is still expected to be off.
        Assert.False(f.BtnSave.Enabled)
        box.Files.Enqueue(Layer(dir, "solid", Color.FromArgb(0, 0, 230)))
        f.Button4.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub Four_layers_give_the_map_colour_with_the_layers_blue_as_alpha()
        ' The Messages instance is declared first, so it already answers dialogs while LoadedForm
        ' clicks the load buttons.
        Using box As New Messages, f As Form1 = LoadedForm(box)
            Assert.True(f.BtnSave.Enabled)
            Dim combined As Bitmap = f.Picture512.Image
            Assert.Equal(New Size(512, 512), combined.Size)
            ' Stratus at the top but for its right quarter, then whisp, then whisp on the left half
            ' and solid on the right, then solid.
            For Each probe As Integer() In {New Integer() {60, 60, 200}, New Integer() {450, 60, 230}, New Integer() {300, 190, 90}, New Integer() {100, 320, 90}, New Integer() {400, 320, 230}, New Integer() {300, 450, 230}}
                ' The colour comes back through premultiplied alpha, a few steps off.
                Dim p As Color = combined.GetPixel(probe(0), probe(1))
                ' The alpha equals the blue of whichever layer covers the probe point, while the
                ' colour stays within 4 of the map's (10, 120, 250).
                Assert.Equal(probe(2), CInt(p.A))
                Assert.InRange(CInt(p.R), 6, 14)
                Assert.InRange(CInt(p.G), 116, 124)
                Assert.InRange(CInt(p.B), 246, 254)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Save_writes_the_combined_image_at_the_chosen_size()
        Using box As New Messages, f As Form1 = LoadedForm(box)
            Dim path As String = IO.Path.GetTempFileName() & ".bmp"
            ' Index 3 is expected to give a 64-pixel-wide output, as the width check below shows.
            f.ComboBox1.SelectedIndex = 3
            box.Files.Enqueue(path)
            f.BtnSave.PerformClick()
            Dim d() As Byte = File.ReadAllBytes(path)
            ' A 54-byte header is followed by 4 bytes per pixel: 54 + 64·64·4 = 16438 bytes.
            Assert.Equal(54 + 64 * 64 * 4, d.Length)
            Assert.Equal(64, BitConverter.ToInt32(d, 18))
            ' Rows are stored from the bottom; (10, 24) lies in the whisp band, (10, 56) in solid.
            Assert.Equal(90, CInt(d(54 + ((63 - 24) * 64 + 10) * 4 + 3)))
            Assert.Equal(230, CInt(d(54 + ((63 - 56) * 64 + 10) * 4 + 3)))
        End Using
    End Sub

    <Fact>
    Public Sub Clear_empties_the_previews_and_disables_save()
        Using box As New Messages, f As Form1 = LoadedForm(box)
            f.BtnClear.PerformClick()
            Assert.False(f.BtnSave.Enabled)
            ' Clearing leaves the combined preview plain white where a band used to be.
            Assert.Equal(Color.White.ToArgb(), CType(f.Picture512.Image, Bitmap).GetPixel(300, 60).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub Main_interface_opens_with_its_data()
        NewInstall()
        Using f As New Form1
            f.Show()
            f.Button5.PerformClick()
            Assert.True(Form_Main.DefInstance.Visible)
            Assert.Equal("Fair Weather", Form_Main.DefInstance.lblSelectionName.Text)
            ' The main window is reached through DefInstance rather than the Using block, so it is
            ' closed here by hand.
            Form_Main.DefInstance.Close()
        End Using
    End Sub
End Class
