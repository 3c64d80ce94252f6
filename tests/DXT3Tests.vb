''' <summary>
''' These tests check the DXT3 writer by decoding its output the way a reader of the file would. An
''' 8x8 image with an alpha ramp and two colours on alternating diagonals is saved through
''' SaveDXT3asXBMP. The file's header fields are then checked, and each of its four 16-byte blocks
''' is decoded back. Each pixel must come back within the error the format's 4-bit alpha and 565
''' colour allow.
''' </summary>
Public Class DXT3Tests
    ' Decodes one DXT3 block back to colours with alpha, the way a reader of the file would.
    Private Shared Function DecodeBlock(ByVal d() As Byte, ByVal o As Integer) As Color()
        ' The two colour endpoints follow the 8 alpha bytes. Each is a little-endian 16-bit value.
        Dim c0 As Integer = d(o + 8) + d(o + 9) * 256
        Dim c1 As Integer = d(o + 10) + d(o + 11) * 256
        Dim pal(3) As Color
        pal(0) = Widen(c0)
        pal(1) = Widen(c1)
        ' DXT3 always uses the four-colour palette: two endpoints plus the points one third and
        ' two thirds between them.
        pal(2) = Color.FromArgb((2 * CInt(pal(0).R) + pal(1).R) \ 3, (2 * CInt(pal(0).G) + pal(1).G) \ 3, (2 * CInt(pal(0).B) + pal(1).B) \ 3)
        pal(3) = Color.FromArgb((CInt(pal(0).R) + 2 * pal(1).R) \ 3, (CInt(pal(0).G) + 2 * pal(1).G) \ 3, (CInt(pal(0).B) + 2 * pal(1).B) \ 3)
        Dim px(15) As Color
        For i As Integer = 0 To 15
            ' Alpha is 4 bits per pixel, two pixels per byte, low nibble first. Multiplying by 17
            ' maps 15 to 255.
            Dim a As Integer = (d(o + i \ 2) >> (4 * (i Mod 2))) And 15
            ' Each byte of indices covers one row of four pixels, 2 bits each, starting from the
            ' low bits.
            Dim k As Integer = (d(o + 12 + i \ 4) >> (2 * (i Mod 4))) And 3
            px(i) = Color.FromArgb(a * 17, pal(k))
        Next
        Return px
    End Function

    Private Shared Function Widen(ByVal c As Integer) As Color
        Dim r As Integer = c >> 11, g As Integer = (c >> 5) And 63, b As Integer = c And 31
        ' The top bits are repeated into the low bits to widen each channel. For example, r = 31
        ' gives 248 + 7 = 255.
        Return Color.FromArgb(r * 8 + r \ 4, g * 4 + g \ 16, b * 8 + b \ 4)
    End Function

    <Fact>
    Public Sub SaveDXT3asXBMP_writes_header_and_blocks_that_decode_back()
        Dim bmp As New Bitmap(8, 8, Imaging.PixelFormat.Format32bppArgb)
        For y As Integer = 0 To 7
            For x As Integer = 0 To 7
                Dim c As Color = If((x + y) Mod 3 = 0, Color.FromArgb(200, 40, 30), Color.FromArgb(20, 90, 240))
                ' The alpha reaches at most 7·32 + 7·3 = 245, so it always fits a byte.
                bmp.SetPixel(x, y, Color.FromArgb(x * 32 + y * 3, c))
            Next
        Next
        Dim path As String = IO.Path.GetTempFileName()
        Using f As New Form_Main
            f.SaveDXT3asXBMP(bmp, bmp, path)
        End Using
        Dim d() As Byte = File.ReadAllBytes(path)
        File.Delete(path)

        ' The header is the 4-byte magic plus the 124-byte header size, 128 in all, followed by
        ' four blocks of 16 bytes.
        Assert.Equal(128 + 64, d.Length)
        Assert.Equal("DDS ", Text.Encoding.ASCII.GetString(d, 0, 4))
        Assert.Equal(124, BitConverter.ToInt32(d, 4))
        ' Height is stored at offset 12 and width at offset 16.
        Assert.Equal(8, BitConverter.ToInt32(d, 12))
        Assert.Equal(8, BitConverter.ToInt32(d, 16))
        Assert.Equal("DXT3", Text.Encoding.ASCII.GetString(d, 84, 4))
        For blk As Integer = 0 To 3
            ' Blocks run row by row, so blocks 2 and 3 cover the lower four rows.
            Dim px() As Color = DecodeBlock(d, 128 + blk * 16)
            For i As Integer = 0 To 15
                Dim want As Color = bmp.GetPixel((blk Mod 2) * 4 + i Mod 4, (blk \ 2) * 4 + i \ 4)
                ' An alpha error up to 15 fits the 4-bit step of 17. Red and blue have 5 bits and
                ' green 6, hence the 8 and 4 margins.
                Assert.InRange(Math.Abs(CInt(want.A) - px(i).A), 0, 15)
                Assert.InRange(Math.Abs(CInt(want.R) - px(i).R), 0, 8)
                Assert.InRange(Math.Abs(CInt(want.G) - px(i).G), 0, 4)
                Assert.InRange(Math.Abs(CInt(want.B) - px(i).B), 0, 8)
            Next
        Next
    End Sub
End Class
