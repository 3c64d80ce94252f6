''' <summary>
''' These tests drive the main window's quick select, detail, browse, random, weather-influenced and
''' drag behaviour. Each test first lays out a fresh install with NewInstall, then opens the form
''' with ShownForm, which runs its own start. Private handlers are called through Invoke, and
''' private state is read back through Field. The assertions are on label texts, visibility and the
''' chosen names. Messages is opened only where the start or a step may raise a box that would
''' otherwise wait for a click.
''' </summary>
Public Class ChoosingTests
    <Fact>
    Public Sub Quick_select_steps_items_and_groups_and_selecting_loads_the_theme()
        ' The default firstRun of False means the start asks nothing and begins on the current
        ' theme, Fair Weather.
        NewInstall()
        Using f As Form_Main = ShownForm()
            ' Stepping forward once from Fair Weather is expected to preview Stormy Weather.
            Invoke(f, "preview_inc")
            Assert.Equal("Stormy Weather", f.lblSelectionName.Text)
            ' Making the previewed theme the selection fills every slot from it, so both the first
            ' slot and the map slot change.
            Invoke(f, "makeselection")
            Assert.Equal("Stormy Weather", f.lblSel0.Text)
            Assert.Equal("Storm Map", f.lblSel5.Text)
            ' This steps to the next group. Later steps then move within the 3D Clouds items
            ' rather than the themes.
            Invoke(f, "small_inc")
            Assert.Equal("3D Clouds", f.lblThemeGroup.Text)
            Invoke(f, "preview_dec")
            Assert.Equal("Storm Clouds", f.lblSelectionName.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Quick_select_steps_back_from_a_current_theme_that_is_no_longer_there()
        Dim install As String = NewInstall()
        ' The current theme in the ini now names a theme with no .thm file, so the start shows a
        ' name that is not in the list.
        File.WriteAllText(install & "JALVOTRO.ini", File.ReadAllText(install & "JALVOTRO.ini").Replace("Fair Weather", "Old Theme"))
        Using box As New Messages, f As Form_Main = ShownForm()
            Assert.Equal("Old Theme", f.lblSelectionName.Text)
            ' Stepping back from a name that is not in the list must still land on a theme whose
            ' file exists. The assertion message shows the name it reached.
            Invoke(f, "preview_dec")
            Assert.True(File.Exists(install & "Themes/" & f.lblSelectionName.Text & ".thm"), f.lblSelectionName.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Selection_details_open_show_the_picks_and_a_box_switches_its_group()
        NewInstall()
        Using f As Form_Main = ShownForm()
            ' The same call toggles the detail panel. The second call further down hides it again.
            Invoke(f, "sel_action")
            Assert.True(f.DetailBox.Visible)
            Assert.Equal(23, f.ThemeGroup.Location.X)
            Assert.Equal("Fair Weather", f.lblSel0.Text)
            Assert.Equal("Thin Few", f.lblSel9.Text)
            ' Unchecking chk6 is expected to clear chk5 and chk8 and hide bb7, while chk9 keeps
            ' its checked state.
            f.chk6.Checked = False
            Assert.False(f.chk5.Checked)
            Assert.False(f.chk8.Checked)
            Assert.False(f.bb7.Visible)
            Assert.True(f.chk9.Checked)
            Invoke(f, "sel_action")
            Assert.False(f.DetailBox.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Browse_pages_through_a_category_and_a_picked_thumbnail_becomes_the_selection()
        Dim install As String = NewInstall()
        For i As Integer = 1 To 20
            ' The two-digit numbers make the names sort in number order, so Extra Map 01 comes
            ' before Fair Map and Storm Map.
            File.Copy(install & "Textures/Clouds/Map/Storm Map.bmp", install & "Textures/Clouds/Map/Extra Map " & i.ToString("00") & ".bmp")
        Next
        Using f As Form_Main = ShownForm()
            ' Slot 5 is the map slot. Its current pick, Storm Map, sorts last, which is why
            ' browsing opens on the last page.
            Invoke(f, "browse_from_selection", 5)
            Assert.True(f.BrowseBox.Visible)
            ' 22 maps and Random: pages of 9, 9 and 5, opened on the page of the current pick.
            Assert.Equal("Page 3 of 3", f.lblpageinfo.Text)
            ' The last page holds five entries, so bn5 is the last button shown and moving forward
            ' is disabled.
            Assert.True(f.bn5.Visible)
            Assert.False(f.bn6.Visible)
            Assert.False(f.btnBinc.Enabled)
            f.btnBfirst.PerformClick()
            Assert.Equal("Page 1 of 3", f.lblpageinfo.Text)
            Assert.True(f.bn9.Visible)
            Assert.Equal("Random", f.bn1.Text)
            ' The second thumbnail on the first page follows Random, so it is the first map by
            ' name.
            Invoke(f, "bp2_Click", Nothing, EventArgs.Empty)
            Assert.Equal("Extra Map 01", f.lblSelectionName.Text)
            Invoke(f, "makeselection")
            Assert.Equal("Extra Map 01", f.lblSel5.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Random_picks_a_real_item_and_skips_filtered_names()
        Dim install As String = NewInstall()
        ' Each filter line is a slot number and a quoted name. That leaves one name in slot 5 and
        ' one in slot 9 for a random pick.
        File.AppendAllText(install & "filter.lst", "5,""Fair Map""" & vbLf & "9,""Thin Few""" & vbLf)
        Using f As Form_Main = ShownForm()
            ' Twenty rounds give a filtered name many chances to appear if the filter were not
            ' applied.
            For i As Integer = 1 To 20
                f.Load_Theme("Random Sky", 0)
                Dim names() As String = Field(f, "SelectionNames")
                Assert.Equal("Storm Map", names(5))
                Assert.Equal("Bright Few", names(9))
                Assert.DoesNotContain("Random", names(13))
            Next
        End Using
    End Sub

    <Theory>
    <InlineData(15, 10, "Fair Map", "Thin Few")>
    <InlineData(16, 30, "Storm Map", "Bright Few")>
    <InlineData(5, 9, "Storm Map", "Bright Few")>
    Public Sub Weather_influenced_pick_follows_the_igs_conditions(ByVal wind As Integer, ByVal visibility As Integer, ByVal map As String, ByVal few As String)
        Dim install As String = NewInstall()
        ' The igs_wx.dat file sits in the weather folder beside the install. Wind 15 with
        ' visibility 10 gives the fair pair. Wind 16, or visibility 9, switches to the stormy
        ' pair.
        File.WriteAllText(install & "../weather/igs_wx.dat", String.Format("[CurrentWx]{0}WindSpeed = {1}{0}Visibility = {2}{0}AirStability = NORMAL{0}AloftSpeed = 40{0}", vbLf, wind, visibility))
        Using f As Form_Main = ShownForm()
            f.Load_Theme("Wx-Influenced Sky", 0)
            Dim names() As String = Field(f, "SelectionNames")
            Assert.Equal(map, names(5))
            Assert.Equal(few, names(9))
        End Using
    End Sub

    <Fact>
    Public Sub Dragging_by_the_top_moves_the_window_and_lower_down_does_not()
        NewInstall()
        Using f As Form_Main = ShownForm()
            Dim start As Point = f.Location
            ' A press at y 100 lies below the drag area, so the move that follows leaves the
            ' window where it was.
            Invoke(f, "Form_Main_MouseDown", f, New MouseEventArgs(MouseButtons.Left, 1, 30, 100, 0))
            Invoke(f, "Form_Main_MouseMove", f, New MouseEventArgs(MouseButtons.Left, 0, 40, 110, 0))
            Assert.Equal(start, f.Location)
            Invoke(f, "Form_Main_MouseDown", f, New MouseEventArgs(MouseButtons.Left, 1, 30, 40, 0))
            Invoke(f, "Form_Main_MouseMove", f, New MouseEventArgs(MouseButtons.Left, 0, 40, 50, 0))
            ' The pointer position is read after the move, because the window places itself from
            ' the real pointer. It keeps the grab point (30, 40) under it.
            Dim pointer As Point = Control.MousePosition
            Assert.Equal(New Point(pointer.X - 30, pointer.Y - 40), f.Location)
        End Using
    End Sub
End Class
