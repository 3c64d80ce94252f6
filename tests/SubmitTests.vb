''' <summary>
''' Checks the submit path end to end. An in-process submit copies the checked texture sets into the
''' fs9 Texture folder, writes the cloud file and leaves Work empty. The cloud builder is also
''' called directly for 32-bit and DXT3 output, and its bytes are inspected. Finally the built
''' program runs under mono with -AUTO or -CIRRUS and must exit with code 0 after writing the
''' expected files.
''' </summary>
Public Class SubmitTests
    Private Shared Function Same(ByVal a As String, ByVal b As String) As Boolean
        Return File.ReadAllBytes(a).SequenceEqual(File.ReadAllBytes(b))
    End Function

    <Fact>
    Public Sub Submit_builds_the_cloud_file_and_copies_the_checked_sets_into_fs9()
        Dim install As String = NewInstall()
        Dim fs9 As String = install & "../fs9/Texture/"
        Using f As Form_Main = ShownForm(), box As New Messages
            ' With chk23 cleared, runway_lights.bmp in fs9 is expected to stay byte-identical to
            ' the stub copy, unlike the sets that stay checked.
            f.chk23.Checked = False
            Invoke(f, "submit_to_fs9", False)
            Assert.StartsWith("Submit Successful!", Assert.Single(box.Texts))
        End Using
        Assert.True(Same(fs9 & "cirrus_few.bmp", install & "Textures/Clouds/Cirrus Clouds/FEW/Thin Few/cirrus_few.bmp"))
        Assert.True(Same(fs9 & "sky_dawn.bmp", install & "Textures/Color/Dawn/Warm/Soft/sky_dawn.bmp"))
        Assert.True(Same(fs9 & "haze.bmp", install & "Textures/Environment/Haze/Blueish/Thin/haze.bmp"))
        Assert.True(Same(fs9 & "runway_lights.bmp", RepoPath("stubs/fs9/Texture/runway_lights.bmp")))
        Assert.Equal(74 + 349524, New FileInfo(fs9 & "cumulus01.bmp").Length)
        ' The submit is expected to leave no file anywhere under Work.
        Assert.Empty(Directory.GetFiles(install & "Work", "*", SearchOption.AllDirectories))
    End Sub

    ''' <summary>Builds the cloud file as a submit does, for the current theme, and returns it.</summary>
    Private Shared Function CloudFile(ByVal dxt3 As Boolean, ByVal resolution As Integer) As Byte()
        Dim install As String = NewInstall()
        Using f As Form_Main = ShownForm()
            ' create_cloudfile is called directly and its output is read from Work/Texture, so the
            ' folder is made first; the mip* check afterwards confirms no intermediate files
            ' remain.
            Directory.CreateDirectory(install & "Work/Texture")
            Invoke(f, "create_cloudfile", dxt3, resolution)
        End Using
        Assert.Empty(Directory.GetFiles(install & "Work", "mip*"))
        Return File.ReadAllBytes(install & "Work/Texture/cumulus01.bmp")
    End Function

    <Fact>
    Public Sub Cloud_file_32_bit_holds_the_map_colour_and_the_layers_blue_as_alpha()
        Dim d() As Byte = CloudFile(False, 2)
        Assert.Equal(74 + 349524, d.Length)
        Assert.Equal("BM", Text.Encoding.ASCII.GetString(d, 0, 2))
        Assert.Equal(d.Length, BitConverter.ToInt32(d, 2))
        Assert.Equal(74, BitConverter.ToInt32(d, 10))
        Assert.Equal(256, BitConverter.ToInt32(d, 18))
        Assert.Equal(32, BitConverter.ToInt16(d, 28))
        Assert.Equal("FS70", Text.Encoding.ASCII.GetString(d, 54, 4))
        ' Rows are stored from the bottom; the layers are flat, Fair Map (235, 240, 250) over
        ' stratus blue 200 (top quarter), wispy blue 90 (second quarter) and cumulus blue 230.
        For Each probe As Integer() In {New Integer() {64, 32, 200}, New Integer() {64, 96, 90}, New Integer() {64, 224, 230}}
            ' Offset is header plus (row from bottom times 256 plus column) times 4; probe (64,
            ' 32) gives 74 + (223 * 256 + 64) * 4 = 228682. Bytes are blue, green, red, alpha,
            ' hence 250, 240, 235, then the layer's blue.
            Dim o As Integer = 74 + ((255 - probe(1)) * 256 + probe(0)) * 4
            Assert.InRange(CInt(d(o)), 248, 250)
            Assert.InRange(CInt(d(o + 1)), 238, 240)
            Assert.InRange(CInt(d(o + 2)), 233, 235)
            Assert.InRange(CInt(d(o + 3)), probe(2) - 2, probe(2) + 2)
        Next
    End Sub

    <Fact>
    Public Sub Cloud_file_DXT3_holds_one_byte_a_pixel_of_blocks_after_the_headers()
        Dim d() As Byte = CloudFile(True, 1)
        Assert.Equal(74 + 349520, d.Length)
        Assert.Equal(512, BitConverter.ToInt32(d, 18))
        Assert.Equal(16, BitConverter.ToInt16(d, 28))
        Assert.Equal(861165636, BitConverter.ToInt32(d, 30))
        ' Blocks run from the image's bottom row up; this one lies inside the cumulus layer (blue 230)
        ' and the flat Fair Map (235, 240, 250).
        Dim o As Integer = 74 + (8 * 128 + 64) * 16
        ' The first 4-bit alpha holds 230 \ 16 = 14.
        Assert.Equal(230 \ 16, d(o) And 15)
        ' Colour 0 at offset 8 packs 5-6-5 bits: 235 >> 3 = 29, 240 >> 2 = 60, 250 >> 3 = 31, each
        ' allowed one step either way.
        Dim c0 As Integer = BitConverter.ToUInt16(d, o + 8)
        Assert.InRange(c0 >> 11, 28, 30)
        Assert.InRange((c0 >> 5) And 63, 59, 61)
        Assert.InRange(c0 And 31, 30, 31)
    End Sub

    ''' <summary>
    ''' Starts JALVOTRO.exe from the test output folder under mono, quoting its path for spaces,
    ''' fails if it has not exited within 120 seconds and returns its exit code.
    ''' </summary>
    Private Shared Function RunProgram(ByVal args As String) As Integer
        Using p As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "JALVOTRO.exe") & """ " & args) With {.UseShellExecute = False})
            Assert.True(p.WaitForExit(120000), "the program did not exit by itself")
            Return p.ExitCode
        End Using
    End Function

    <Fact>
    Public Sub Auto_submits_the_named_theme_quietly_and_exits()
        Dim install As String = NewInstall()
        ' The shorter copy name lets the test check that the ini records the theme as Storm,
        ' without extension, and that Last Auto Submit.thm matches the source theme line for line.
        File.Copy(install & "Themes/Stormy Weather.thm", install & "Themes/Storm.thm")
        Assert.Equal(0, RunProgram("-AUTO ""Storm.thm"""))
        Assert.True(Same(install & "../fs9/Texture/cirrus_few.bmp", install & "Textures/Clouds/Cirrus Clouds/FEW/Bright Few/cirrus_few.bmp"))
        Assert.Contains("CurrentTheme = ""Storm""", File.ReadAllLines(install & "JALVOTRO.ini"))
        Assert.Equal(File.ReadAllLines(install & "Themes/Stormy Weather.thm"), File.ReadAllLines(install & "Themes/Last Auto Submit.thm"))
    End Sub

    <Fact>
    Public Sub Cirrus_submits_the_current_theme_with_the_named_cirrus_theme_and_exits()
        Dim install As String = NewInstall()
        Assert.Equal(0, RunProgram("-CIRRUS ""Bright Cirrus.thm"""))
        Assert.True(Same(install & "../fs9/Texture/cirrus_ovc.bmp", install & "Textures/Clouds/Cirrus Clouds/OVC/Bright Overcast/cirrus_ovc.bmp"))
        Assert.True(Same(install & "../fs9/Texture/sky_day.bmp", install & "Textures/Color/Day/Clear/Blue/sky_day.bmp"))
    End Sub
End Class
