''' <summary>
''' These tests cover saving themes, editing item properties, the options panel and restoring
''' textures. Each test builds a fresh install and opens the main window. Panels are opened through
''' their private handlers, their fields are filled in, and their buttons are clicked. The results
''' are checked on disk: theme files, renamed textures and screenshots, filter.lst, the ini and the
''' texture folder. Messages collects every message box text, so a test can require an exact message
''' or none at all.
''' </summary>
Public Class SavingTests
    <Fact>
    Public Sub Save_theme_writes_the_picks_and_makes_a_full_theme_current()
        Dim install As String = NewInstall()
        Using f As Form_Main = ShownForm(), box As New Messages
            ' This opens the save panel. TextBox2 takes the name and Button4 saves.
            Invoke(f, "save_butact")
            f.TextBox2.Text = "My Theme"
            f.Button4.PerformClick()
            Assert.Equal({"Theme saved!"}, box.Texts)
            Dim lines() As String = File.ReadAllLines(install & "Themes/My Theme.thm")
            ' The saved file is expected to hold 19 lines, among them the cloud map and runway
            ' light picks.
            Assert.Equal(19, lines.Length)
            Assert.Contains("3DCloudMap = ""Fair Map""", lines)
            Assert.Contains("RunwayLights = ""Standard Lights""", lines)
            Assert.Equal("My Theme", f.CurrentThemeName)
            Dim list(,) As String = Field(f, "SelectionList")
            ' The first column of SelectionList lists the theme names. Its 501 entries are scanned
            ' for the new one.
            Assert.Contains("My Theme", Enumerable.Range(0, 501).Select(Function(j) list(0, j)))
        End Using
    End Sub

    <Fact>
    Public Sub Save_theme_refuses_an_empty_name_and_the_reserved_prefixes()
        Dim install As String = NewInstall()
        Using f As Form_Main = ShownForm(), box As New Messages
            Invoke(f, "save_butact")
            ' An empty name is refused first. The other two differ in case from the reserved
            ' prefixes and are still refused.
            For Each name As String In {"", "random day", "WX-Influenced Mine"}
                f.TextBox2.Text = name
                f.Button4.PerformClick()
            Next
            Assert.Equal(3, box.Texts.Count)
            Assert.StartsWith("You must specify a name", box.Texts(0))
            Assert.StartsWith("User theme names cannot start with", box.Texts(1))
            Assert.StartsWith("User theme names cannot start with", box.Texts(2))
            ' The Themes folder still holds only its four files, so none of the three attempts
            ' wrote one.
            Assert.Equal(4, Directory.GetFiles(install & "Themes").Length)
        End Using
    End Sub

    <Fact>
    Public Sub Group_theme_holds_only_its_group_and_full_theme_all_groups()
        Dim install As String = NewInstall()
        Using f As Form_Main = ShownForm()
            ' The second argument picks the scope: 1 writes only the 3D Clouds group under its own
            ' folder, and 0 writes every group.
            Assert.True(f.Save_Theme("Mine", 1))
            Assert.True(f.Save_Theme("Mine", 0))
        End Using
        Assert.Equal({"3DCloudMap = ""Fair Map""", "StratusAlpha = ""Flat Stratus""", "WhispAlpha = ""Light Wisps""", "CumulusAlpha = ""Puffy Cumulus"""}, File.ReadAllLines(install & "Themes/3D Clouds/Mine.thm"))
        ' The picks are unchanged since the start, so the full theme matches Fair Weather line for
        ' line.
        Assert.Equal(File.ReadAllLines(install & "Themes/Fair Weather.thm"), File.ReadAllLines(install & "Themes/Mine.thm"))
    End Sub

    <Fact>
    Public Sub Properties_rename_an_item_with_its_screenshot_and_filter_it_out_then_back_in()
        Dim install As String = NewInstall()
        Using f As Form_Main = ShownForm(), box As New Messages
            Invoke(f, "preview_from_selection", 5)
            Invoke(f, "prop_butact")
            Assert.Equal("Fair Map", f.TextBox1.Text)
            f.TextBox1.Text = "Sunny Map"
            ' Unchecking this box adds the item to filter.lst. Checking it again further down
            ' takes the item out.
            f.chkuseIGS.Checked = False
            Dim shot As String = Path.GetTempFileName() & ".bmp"
            Using b As New Bitmap(600, 400, Imaging.PixelFormat.Format24bppRgb)
                b.Save(shot, Imaging.ImageFormat.Bmp)
            End Using
            ' The screenshot path is queued before Button108, so the file dialog that button opens
            ' takes it.
            box.Files.Enqueue(shot)
            f.Button108.PerformClick()
            f.Button109.PerformClick()
            Assert.True(File.Exists(install & "Textures/Clouds/Map/Sunny Map.bmp"))
            Assert.False(File.Exists(install & "Textures/Clouds/Map/Fair Map.bmp"))
            Assert.True(File.Exists(install & "Screenshots/Clouds/Map/Sunny Map.bmp"))
            Using saved As New Bitmap(install & "Screenshots/Clouds/Map/Sunny Map.jpg")
                ' The 600 by 400 source comes out at 300 by 216.
                Assert.Equal(New Size(300, 216), saved.Size)
            End Using
            Assert.Contains("5,""Sunny Map""", File.ReadAllLines(install & "filter.lst"))
            Assert.True(Invoke(f, "filterlist_check", 5, "Sunny Map"))

            Invoke(f, "prop_butact")
            f.chkuseIGS.Checked = True
            f.Button109.PerformClick()
            Assert.False(Invoke(f, "filterlist_check", 5, "Sunny Map"))
            ' Neither round of the properties panel raised any message box.
            Assert.Empty(box.Texts)
        End Using
    End Sub

    <Theory>
    <InlineData(14, "Day", "Clear - Blue", "Clear/Azure")>
    <InlineData(15, "Dusk", "Warm - Soft", "Gold/Soft")>
    Public Sub Properties_rename_a_colour_item_with_its_set_folder(ByVal group As Integer, ByVal time As String, ByVal name As String, ByVal newSet As String)
        Dim install As String = NewInstall()
        Using f As Form_Main = ShownForm(), box As New Messages
            Invoke(f, "preview_from_selection", group)
            Invoke(f, "prop_butact")
            Assert.Equal(name, f.TextBox1.Text)
            ' A set folder such as Clear/Azure becomes the display name Clear - Azure, which is
            ' the form the properties field takes.
            f.TextBox1.Text = newSet.Replace("/", " - ")
            f.Button109.PerformClick()
            Assert.Empty(box.Texts)
        End Using
        Assert.True(File.Exists(install & "Textures/Color/" & time & "/" & newSet & "/sky_" & time.ToLower() & ".bmp"))
        ' The old set folder is gone after its texture has moved to the new one.
        Assert.False(Directory.Exists(install & "Textures/Color/" & time & "/" & name.Replace(" - ", "/")))
    End Sub

    <Fact>
    Public Sub Properties_refuse_a_colour_name_without_group_and_set()
        Dim install As String = NewInstall()
        Using f As Form_Main = ShownForm(), box As New Messages
            Invoke(f, "preview_from_selection", 13)
            Invoke(f, "prop_butact")
            ' A name with no " - " separator names no group and set, so it is refused and the Dawn
            ' folder stays as it was.
            f.TextBox1.Text = "Softer"
            f.Button109.PerformClick()
            Assert.StartsWith("Invalid Name for Sky Color textures", Assert.Single(box.Texts))
            Assert.True(Directory.Exists(install & "Textures/Color/Dawn/Warm/Soft"))
        End Using
    End Sub

    <Fact>
    Public Sub Options_are_saved_to_the_ini_and_read_back_at_the_next_start()
        Dim install As String = NewInstall()
        Using f As Form_Main = ShownForm()
            Invoke(f, "options_act")
            f.RadioButton3.Checked = True
            f.chkodxt.Checked = True
            f.Button114.PerformClick()
        End Using
        ' RadioButton3 is stored in the ini as resolution 128. Read back at the next start, it
        ' becomes index 3 in oCloudResolution.
        Assert.Contains("CloudResolution = ""128""", File.ReadAllLines(install & "JALVOTRO.ini"))
        Using f As Form_Main = ShownForm()
            Assert.True(f.RadioButton3.Checked)
            Assert.True(f.chkodxt.Checked)
            Assert.Equal(3, Field(f, "oCloudResolution"))
        End Using
    End Sub

    <Fact>
    Public Sub Options_warn_when_fs9_renders_no_textures_and_when_its_config_is_not_found()
        Dim install As String = NewInstall()
        Dim cfg As String = install & "../fs9/AppData/Microsoft/FS9/fs9.CFG"
        ' Turning RenderToTexture off in the config should disable the chkodxt option.
        File.WriteAllText(cfg, File.ReadAllText(cfg).Replace("RenderToTexture=1", "RenderToTexture=0"))
        Using k As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\\Microsoft\\Windows\CurrentVersion\Explorer\Shell Folders")
            ' The AppData shell folder now points at the FS9 AppData folder, so the config file
            ' can be found.
            k.SetValue("AppData", install & "../fs9/AppData\")
        End Using
        Using f As Form_Main = ShownForm()
            Invoke(f, "options_act")
            Assert.StartsWith("Render to Texture option is OFF", f.lbl_rtt.Text)
            Assert.False(f.chkodxt.Enabled)
        End Using
        Using k As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\\Microsoft\\Windows\CurrentVersion\Explorer\Shell Folders")
            ' Without the AppData value the config cannot be found, so the panel reports a remote
            ' installation and leaves the option enabled.
            k.DeleteValue("AppData")
        End Using
        Using f As Form_Main = ShownForm()
            Invoke(f, "options_act")
            Assert.StartsWith("Remote installation detected", f.lbl_rtt.Text)
            Assert.True(f.chkodxt.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Restore_copies_the_backed_up_textures_over_the_fs9_texture_folder()
        Dim install As String = NewInstall()
        Dim texture As String = install & "../fs9/Texture/cumulus01.bmp"
        Dim original() As Byte = File.ReadAllBytes(texture)
        ' NewInstall has already backed up the original file, so the restore has something to copy
        ' back over this change.
        File.WriteAllText(texture, "changed")
        Using f As Form_Main = ShownForm(), box As New Messages
            Invoke(f, "options_act")
            f.Button1.PerformClick()
            Assert.Equal({"Your original pre-JALVOTRO texture folder has been restored!"}, box.Texts)
        End Using
        Assert.Equal(original, File.ReadAllBytes(texture))
    End Sub
End Class
