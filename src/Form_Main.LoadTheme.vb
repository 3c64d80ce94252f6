' Two routines on the main form share the selection arrays, where slot 0 to 4 holds a whole-theme
' group and slot 5 to 23 holds one texture category. Load_Theme reads a .thm file of key=value
' lines into ActualSelections and ticks the matching category checkboxes. It then resolves any
' "Random", "*" or "WX" entry into a concrete name, and finally copies concrete entries into
' SelectionNames. Preview_Refresh reads ThemeGroupIndex, SelectionNames and ActualSelections to
' set the captions, tooltips, preview picture and button visibility. When AutoSelect and groupspec
' are both set, it also animates the ThemeGroup panel open.
Option Strict Off
Option Explicit On

Partial Public Class Form_Main

    ''' <summary>
    ''' Called to refresh the Browser and Preview screens whenever a new selection group or item is
    ''' chosen
    ''' </summary>
    Public Sub Preview_Refresh()

        'Set the Texts for each preview
        Select Case ThemeGroupIndex
            ' Group indices 0 to 4 are whole-theme groups and get an explanatory tooltip; 5 to 23
            ' are single categories and get none; the numbering matches the ActualSelections slots
            ' written by Load_Theme. An index outside 0 to 23 leaves the caption and tooltips as
            ' they were.
            Case 0
                lblThemeGroup.Text = "Sky Themes"
                ToolTip1.SetToolTip(lblThemeGroup, "Full Sky Themes contain all possible selection categories")
                ToolTip1.SetToolTip(Label26, "Full Sky Themes contain all possible selection categories")
            Case 1
                lblThemeGroup.Text = "3D Clouds"
                ToolTip1.SetToolTip(lblThemeGroup, "3D Cloud Themes contain only 3D cloud-related texture selections")
                ToolTip1.SetToolTip(Label26, "3D Cloud Themes contain only 3D cloud-related texture selections")
            Case 2
                lblThemeGroup.Text = "Cirrus Clouds"
                ToolTip1.SetToolTip(lblThemeGroup, "Cirrus Themes contain only cirrus cloud-related texture selections")
                ToolTip1.SetToolTip(Label26, "Cirrus Themes contain only cirrus cloud-related texture selections")
            Case 3
                lblThemeGroup.Text = "Sky Color"
                ToolTip1.SetToolTip(lblThemeGroup, "Sky Color Themes contain only sky color-related texture selections")
                ToolTip1.SetToolTip(Label26, "Sky Color Themes contain only sky color-related texture selections")
            Case 4
                lblThemeGroup.Text = "Environment"
                ToolTip1.SetToolTip(lblThemeGroup, "Environment Themes contain only environment-related texture selections")
                ToolTip1.SetToolTip(Label26, "Environment Themes contain only environment-related texture selections")
            Case 5
                lblThemeGroup.Text = "3D Cloud Textures"
                ' Setting an empty tooltip removes any tooltip left over from a whole-theme group
                ' shown earlier, so category groups never keep stale text.
                ToolTip1.SetToolTip(lblThemeGroup, "")
                ToolTip1.SetToolTip(Label26, "")
            Case 6
                lblThemeGroup.Text = "3D Cloud Stratus Shapes"
                ToolTip1.SetToolTip(lblThemeGroup, "")
                ToolTip1.SetToolTip(Label26, "")
            Case 7
                lblThemeGroup.Text = "3D Cloud Wispy Shapes"
                ToolTip1.SetToolTip(lblThemeGroup, "")
                ToolTip1.SetToolTip(Label26, "")
            Case 8
                lblThemeGroup.Text = "3D Cloud Cumulus Shapes"
                ToolTip1.SetToolTip(lblThemeGroup, "")
                ToolTip1.SetToolTip(Label26, "")
            Case 9
                lblThemeGroup.Text = "Cirrus FEW Textures"
                ToolTip1.SetToolTip(lblThemeGroup, "")
                ToolTip1.SetToolTip(Label26, "")
            Case 10
                lblThemeGroup.Text = "Cirrus SCT Textures"
                ToolTip1.SetToolTip(lblThemeGroup, "")
                ToolTip1.SetToolTip(Label26, "")
            Case 11
                lblThemeGroup.Text = "Cirrus BKN Textures"
                ToolTip1.SetToolTip(lblThemeGroup, "")
                ToolTip1.SetToolTip(Label26, "")
            Case 12
                lblThemeGroup.Text = "Cirrus OVC Textures"
                ToolTip1.SetToolTip(lblThemeGroup, "")
                ToolTip1.SetToolTip(Label26, "")
            Case 13
                lblThemeGroup.Text = "Dawn Color Textures"
                ToolTip1.SetToolTip(lblThemeGroup, "")
                ToolTip1.SetToolTip(Label26, "")
            Case 14
                lblThemeGroup.Text = "Day Color Textures"
                ToolTip1.SetToolTip(lblThemeGroup, "")
                ToolTip1.SetToolTip(Label26, "")
            Case 15
                lblThemeGroup.Text = "Dusk Color Textures"
                ToolTip1.SetToolTip(lblThemeGroup, "")
                ToolTip1.SetToolTip(Label26, "")
            Case 16
                lblThemeGroup.Text = "Night Color Textures"
                ToolTip1.SetToolTip(lblThemeGroup, "")
                ToolTip1.SetToolTip(Label26, "")
            Case 17
                lblThemeGroup.Text = "Sun Textures"
                ToolTip1.SetToolTip(lblThemeGroup, "")
                ToolTip1.SetToolTip(Label26, "")
            Case 18
                lblThemeGroup.Text = "Moon Textures"
                ToolTip1.SetToolTip(lblThemeGroup, "")
                ToolTip1.SetToolTip(Label26, "")
            Case 19
                lblThemeGroup.Text = "Haze Colors"
                ToolTip1.SetToolTip(lblThemeGroup, "")
                ToolTip1.SetToolTip(Label26, "")
            Case 20
                lblThemeGroup.Text = "Haze Thicknesses"
                ToolTip1.SetToolTip(lblThemeGroup, "")
                ToolTip1.SetToolTip(Label26, "")
            Case 21
                lblThemeGroup.Text = "Raindrop Textures"
                ToolTip1.SetToolTip(lblThemeGroup, "")
                ToolTip1.SetToolTip(Label26, "")
            Case 22
                lblThemeGroup.Text = "Snow Textures"
                ToolTip1.SetToolTip(lblThemeGroup, "")
                ToolTip1.SetToolTip(Label26, "")
            Case 23
                lblThemeGroup.Text = "Runway Light Textures"
                ToolTip1.SetToolTip(lblThemeGroup, "")
                ToolTip1.SetToolTip(Label26, "")
        End Select

        ' ThemeGroupIndex indexes SelectionNames directly, so it must lie within that array's
        ' bounds or this line throws.
        lblSelectionName.Text = SelectionNames(ThemeGroupIndex)
        fetch_preview_screenshot(0, SelectionNames(ThemeGroupIndex), ThemeGroupIndex)

        ' Image.FromFile keeps the image file open until the image is disposed, so the old picture
        ' is released here before either branch below assigns a new one.
        If preview_picture.Image IsNot Nothing Then preview_picture.Image.Dispose()
        ' The caption and picture depend on whether the detail or browse panel is open: a larger
        ' preview image when one is, the quick-select image otherwise.
        If DetailBox.Visible = True Or BrowseBox.Visible = True Then
            lblPreviewCap.Text = "Preview"
            preview_picture.Image = System.Drawing.Image.FromFile(drawing_path(Installation_Path & "UI_Resources\preview_larger.png"))
        Else
            lblPreviewCap.Text = "Quick Select"
            preview_picture.Image = System.Drawing.Image.FromFile(drawing_path(Installation_Path & "UI_Resources\quicksel-up.png"))
        End If

        'Properties and Select buttons
        If DetailBox.Visible = True Or BrowseBox.Visible = True Then
            ' The properties and select buttons and their labels are shown only while the detail
            ' or browse panel is visible, matching the "Preview" caption set above.
            propertiesbutton.Visible = True
            lbl_properties.Visible = True
            selectthisbutton.Visible = True
            lbl_select.Visible = True
        Else
            propertiesbutton.Visible = False
            lbl_properties.Visible = False
            selectthisbutton.Visible = False
            lbl_select.Visible = False
        End If

        'refresh the preview form
        ThemeGroup.Refresh()

        'refresh quicksel panel
        lbl_backtobrowse.Visible = False
        ' The back-to-browse label is hidden first and shown again only for the detail panel; the
        ' auto-select branch below can force it visible too.
        If DetailBox.Visible = True Then lbl_backtobrowse.Visible = True

        ' groupspec works as a one-shot flag: it is cleared at once, so the grow animation runs
        ' only once each time it is set, and only when AutoSelect is on.
        If AutoSelect = True And groupspec = True Then

            groupspec = False

            lbl_backtobrowse.Visible = True

            ThemeGroup.Location = ThemeGroup.Location
            Dim growsize As System.Drawing.Size
            growsize.Width = 10
            growsize.Height = 10
            Dim realsize As System.Drawing.Size
            ' The final size is taken from proppanel, not from ThemeGroup, so the panel always
            ' ends up the size of proppanel.
            realsize = proppanel.Size
            ThemeGroup.Size = growsize
            ThemeGroup.Visible = True
            ThemeGroup.BringToFront()
            ThemeGroup.Refresh()

            ' Each pass multiplies both sides by 1.4, rounded back to whole pixels, until either
            ' side reaches 60% of the target. For a 500x400 target the thresholds are 300 and 240.
            ' The sides go 10, 14, 20, 28, 39, 55, 77, 108, 151, 211, 295, stopping after ten
            ' steps when 295 passes the 240 height threshold. The test runs before the first pass,
            ' so a tiny target skips the loop.
            Do Until ThemeGroup.Size.Height >= realsize.Height * 0.6 Or ThemeGroup.Size.Width >= realsize.Width * 0.6
                growsize.Width = growsize.Width * 1.4
                growsize.Height = growsize.Height * 1.4
                ThemeGroup.Size = growsize
                ThemeGroup.Refresh()
            Loop
            ' After the partial growth the panel snaps straight to the full target size.
            ThemeGroup.Size = realsize
            ThemeGroup.Refresh()

            ' The browse panel is hidden only after the animation, so ThemeGroup has been brought
            ' to front over it while growing.
            BrowseBox.Visible = False

        End If

        'check if selection is selected and update color
        If SelectionNames(ThemeGroupIndex) = ActualSelections(ThemeGroupIndex) Then
            lbl_selectedinfo.Visible = True
        Else
            lbl_selectedinfo.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Loads a theme file
    ''' </summary>
    ''' <param name="themefilename">Name of the Theme file to load (usually without the ".thm" extension)</param>
    ''' <param name="themetype">This specifies the type of theme to load 0 = Full, 1 = 3D Clouds, etc.  Types 0-4 </param>
    Public Sub Load_Theme(ByVal themefilename As String, ByVal themetype As Integer)

        'Loads a theme file and sets the var ActualSelection() to the contents of the theme
        Dim section As String

        ' sectiontitle is the key left of the first "=", and sectiondata is the value right of it.
        Dim sectiontitle, sectiondata As String
        Dim fulltname As String

        Dim i, j, k, l As Integer

        ' Each theme type reads from its own folder under Themes. It clears only the checkboxes of
        ' the slots it can fill, so other categories keep their ticks. For type 2 and name "Misty"
        ' the path becomes Installation_Path & "Themes\Cirrus Clouds\Misty.thm". Only a full theme
        ' (type 0) records CurrentThemeName.
        Select Case themetype
            Case 0
                fulltname = Installation_Path & "Themes\" & themefilename & ".thm"
                'clear checkboxes
                chk5.Checked = False
                chk6.Checked = False
                chk7.Checked = False
                chk8.Checked = False
                chk9.Checked = False
                chk10.Checked = False
                chk11.Checked = False
                chk12.Checked = False
                chk13.Checked = False
                chk14.Checked = False
                chk15.Checked = False
                chk16.Checked = False
                chk17.Checked = False
                chk18.Checked = False
                chk19.Checked = False
                chk20.Checked = False
                chk21.Checked = False
                chk22.Checked = False
                chk23.Checked = False

                CurrentThemeName = themefilename
            Case 1
                fulltname = Installation_Path & "Themes\3D Clouds\" & themefilename & ".thm"
                'clear checkboxes
                chk5.Checked = False
                chk6.Checked = False
                chk7.Checked = False
                chk8.Checked = False
            Case 2
                fulltname = Installation_Path & "Themes\Cirrus Clouds\" & themefilename & ".thm"
                'clear checkboxes
                chk9.Checked = False
                chk10.Checked = False
                chk11.Checked = False
                chk12.Checked = False
            Case 3
                fulltname = Installation_Path & "Themes\Color\" & themefilename & ".thm"
                'clear checkboxes
                chk13.Checked = False
                chk14.Checked = False
                chk15.Checked = False
                chk16.Checked = False
            Case 4
                fulltname = Installation_Path & "Themes\Environment\" & themefilename & ".thm"
                'clear checkboxes
                chk17.Checked = False
                chk18.Checked = False
                chk19.Checked = False
                chk20.Checked = False
                chk21.Checked = False
                chk22.Checked = False
                chk23.Checked = False
        End Select


        Dim randomindex As Integer
        Dim randomselector As Random
        Dim SelArrayMin, SelArrayMax As Integer

        Try
            ' File number 1 is a global VB file handle. It is closed on the normal path below,
            ' once the whole file has been read.
            FileOpen(1, fulltname, OpenMode.Input)

            While EOF(1) <> True
                ' ActualSelections is not cleared before reading, so any slot whose key is absent
                ' from the file keeps its earlier value.
                section = LineInput(1)

                ' check that the line contains meaningful data
                If Len(section) > 1 And Not section.StartsWith("[") And Not section.StartsWith("\") _
                        And InStr(section, "=") > 0 Then

                    ' Only lines longer than one character reach here, and never those starting
                    ' with "[" or a backslash; a line must contain "=". InStr is 1-based, so InStr
                    ' - 1 is the 0-based position of "=", and the substring is the key. Only one
                    ' trailing space is trimmed from the key.
                    sectiontitle = section.Substring(0, InStr(section, "=") - 1)
                    ' extract filepart
                    If sectiontitle.EndsWith(" ") Then sectiontitle = sectiontitle.Remove(Len(sectiontitle) - 1, 1)


                    ' Because InStr is 1-based, its value is the 0-based index just past "=". For
                    ' the line Sun = "Bright", InStr gives 5 and Substring(5) gives a space
                    ' followed by "Bright" in quotes. One leading space and one quote at each end
                    ' are stripped below, leaving Bright.
                    sectiondata = section.Substring(InStr(section, "="))

                    ' clean up the filepart
                    If sectiondata.StartsWith(" ") Then sectiondata = sectiondata.Substring(1)
                    If sectiondata.StartsWith("""") Then sectiondata = sectiondata.Substring(1)
                    If sectiondata.EndsWith("""") Then sectiondata = sectiondata.Remove(Len(sectiondata) - 1, 1)


                    ' Keys are compared upper-cased, so case in the file does not matter. Unknown
                    ' keys are ignored, and a repeated key keeps the value of its last line. Slots
                    ' 5 to 23 also tick their checkbox; slots 0 to 4 have none.
                    Select Case UCase(sectiontitle)
                        Case "SKYTHEME"
                            ActualSelections(0) = sectiondata
                        Case "3DCLOUDTHEME"
                            ActualSelections(1) = sectiondata
                        Case "CIRRUSCLOUDTHEME"
                            ActualSelections(2) = sectiondata
                        Case "COLORTHEME"
                            ActualSelections(3) = sectiondata
                        Case "ENVIRONMENTTHEME"
                            ActualSelections(4) = sectiondata
                        Case "3DCLOUDMAP"
                            ActualSelections(5) = sectiondata
                            chk5.Checked = True
                        Case "STRATUSALPHA"
                            ActualSelections(6) = sectiondata
                            chk6.Checked = True
                        Case "WHISPALPHA"
                            ActualSelections(7) = sectiondata
                            chk7.Checked = True
                        Case "CUMULUSALPHA"
                            ActualSelections(8) = sectiondata
                            chk8.Checked = True
                        Case "CIRRUSFEW"
                            ActualSelections(9) = sectiondata
                            chk9.Checked = True
                        Case "CIRRUSSCT"
                            ActualSelections(10) = sectiondata
                            chk10.Checked = True
                        Case "CIRRUSBKN"
                            ActualSelections(11) = sectiondata
                            chk11.Checked = True
                        Case "CIRRUSOVC"
                            ActualSelections(12) = sectiondata
                            chk12.Checked = True
                        Case "DAWNCOLOR"
                            ActualSelections(13) = sectiondata
                            chk13.Checked = True
                        Case "DAYCOLOR"
                            ActualSelections(14) = sectiondata
                            chk14.Checked = True
                        Case "DUSKCOLOR"
                            ActualSelections(15) = sectiondata
                            chk15.Checked = True
                        Case "NIGHTCOLOR"
                            ActualSelections(16) = sectiondata
                            chk16.Checked = True
                        Case "SUN"
                            ActualSelections(17) = sectiondata
                            chk17.Checked = True
                        Case "MOON"
                            ActualSelections(18) = sectiondata
                            chk18.Checked = True
                        Case "HAZECOLOR"
                            ActualSelections(19) = sectiondata
                            chk19.Checked = True
                        Case "HAZETHICKNESS"
                            ActualSelections(20) = sectiondata
                            chk20.Checked = True
                        Case "RAINDROP"
                            ActualSelections(21) = sectiondata
                            chk21.Checked = True
                        Case "SNOW"
                            ActualSelections(22) = sectiondata
                            chk22.Checked = True
                        Case "RUNWAYLIGHTS"
                            ActualSelections(23) = sectiondata
                            chk23.Checked = True
                    End Select

                End If

            End While
            FileClose(1)


            ' NOW RANDOMIZE EACH RANDOM SELECTION!
            ' ====================================
            randomselector = New Random
            ' The type picks the slot range to resolve. For types 1 to 4, j records their own
            ' whole-theme slot, which lies outside that range. Type 0 leaves j at its default of
            ' 0, so the extra block further down is skipped, since slots 0 to 4 are already in its
            ' range.
            Select Case themetype
                Case 0
                    'Full
                    SelArrayMin = 0
                    SelArrayMax = 23
                Case 1
                    '3D Clouds
                    SelArrayMin = 5
                    SelArrayMax = 8
                    j = 1
                Case 2
                    'Cirrus
                    SelArrayMin = 9
                    SelArrayMax = 12
                    j = 2
                Case 3
                    'Color
                    SelArrayMin = 13
                    SelArrayMax = 16
                    j = 3
                Case 4
                    'Environment
                    SelArrayMin = 17
                    SelArrayMax = 23
                    j = 4
            End Select
            ' k counts retries for each slot and caps them at 100.
            k = 0
            For i = SelArrayMin To SelArrayMax
                ' 1. GET RANDOM INDEX FROM SELECTION ARRAY
                '---------------------------------------------------------------------------------
                If ActualSelections(i) = "Random" Or ActualSelections(i) = "*" Then
                    randomindex = 1
                    ' The count stops at the first empty entry from index 1 on, so the usable
                    ' entries are 1 to randomindex - 1. Random.Next excludes its upper bound, so
                    ' with entries 1 to 4 and a blank at 5, randomindex is 5 and Next(1, 5)
                    ' returns 1 to 4.
                    Do Until SelectionList(i, randomindex) = "" : randomindex = randomindex + 1 : Loop
                    SelectionNames(i) = SelectionList(i, randomselector.Next(1, randomindex))
                    k = 0

                    'no random or filtered item
                    While (InStr(SelectionNames(i), "Random") > 0 Or filterlist_check(i, SelectionNames(i))) And k < 100
                        ' Redraw while the pick contains "Random" or filterlist_check returns True
                        ' for it, giving up after 100 draws.
                        SelectionNames(i) = SelectionList(i, randomselector.Next(1, randomindex))
                        k = k + 1
                    End While

                    ' After 100 rejected draws the slot takes SelectionList(i, randomindex)
                    ' instead of a random pick.
                    If k >= 100 Then SelectionNames(i) = SelectionList(i, randomindex)

                    ' The resolved name is written back into ActualSelections, so later steps and
                    ' the final match treat the slot as a fixed choice.
                    If themetype >= 0 And themetype <= 4 Then
                        ActualSelections(i) = SelectionNames(i)
                    Else
                        ActualSelections(i) = "Random"
                    End If

                End If
                ' "WX" takes its value from get_wx_selection. A "NODATA" result marks the slot
                ' "ERROR" and leaves the sub at once. That skips the remaining slots, the
                ' whole-theme block and the final match; the file is already closed by then.
                If ActualSelections(i) = "WX" Then
                    SelectionNames(i) = get_wx_selection(i)
                    If SelectionNames(i) = "NODATA" Then
                        SelectionNames(i) = "ERROR"
                        Exit Sub
                    End If
                    k = 0
                    randomindex = 1
                    ' randomindex is recounted here only for the fallback used after 100 filtered
                    ' retries.
                    Do Until SelectionList(i, randomindex) = "" : randomindex = randomindex + 1 : Loop
                    ' Filtered results are retried by calling get_wx_selection again, up to 100
                    ' times.
                    While filterlist_check(i, SelectionNames(i)) And k < 100
                        SelectionNames(i) = get_wx_selection(i)
                        k = k + 1
                    End While
                    If k >= 100 Then SelectionNames(i) = SelectionList(i, randomindex)
                    ActualSelections(i) = SelectionNames(i)
                End If
            Next

            'handle for category (use _BACK if main category is set to random to get the value for that to fill in subcategories)
            If j > 0 Then
                ' The loop runs exactly once, for slot j. It resolves the partial theme's own
                ' whole-theme slot (1 to 4) with the same Random, "*" and WX rules as above.
                For i = j To j

                    If ActualSelections(i) = "Random" Or ActualSelections(i) = "*" Then
                        randomindex = 1
                        Do Until SelectionList(i, randomindex) = "" : randomindex = randomindex + 1 : Loop
                        SelectionNames(i) = SelectionList(i, randomselector.Next(1, randomindex))
                        k = 0

                        'no random or filtered item
                        While (InStr(SelectionNames(i), "Random") > 0 Or filterlist_check(i, SelectionNames(i))) And k < 100
                            SelectionNames(i) = SelectionList(i, randomselector.Next(1, randomindex))
                            k = k + 1
                        End While

                        If k >= 100 Then SelectionNames(i) = SelectionList(i, randomindex)

                        If themetype >= 0 And themetype <= 4 Then
                            ActualSelections(i) = SelectionNames(i)
                        Else
                            ActualSelections(i) = "Random"
                        End If
                    End If
                    If ActualSelections(i) = "WX" Then
                        SelectionNames(i) = get_wx_selection(i)
                        If SelectionNames(i) = "NODATA" Then
                            SelectionNames(i) = "ERROR"
                            Exit Sub
                        End If
                        k = 0
                        randomindex = 1
                        Do Until SelectionList(i, randomindex) = "" : randomindex = randomindex + 1 : Loop
                        While filterlist_check(i, SelectionNames(i)) And k < 100
                            SelectionNames(i) = get_wx_selection(i)
                            k = k + 1
                        End While
                        If k >= 100 Then SelectionNames(i) = SelectionList(i, randomindex)
                        ActualSelections(i) = SelectionNames(i)
                    End If

                Next
            End If


            ' ====================================


            ' FINALLY, MATCH SELECTIONNAMES TO ACTUALSELECTIONS:
            ' ==================================================
            For l = SelArrayMin To SelArrayMax
                ' Only concrete names are copied. Blanks and any remaining "Random" or "*" leave
                ' SelectionNames unchanged. Slot j of a partial theme is outside this range but
                ' was already set in the block above.
                If ActualSelections(l) <> "" And ActualSelections(l) <> "Random" And ActualSelections(l) <> "*" Then _
                    SelectionNames(l) = ActualSelections(l)
            Next

        Catch e As Exception
            ' Any exception from opening, reading or resolving ends up here as a message box
            ' naming the theme. Slots processed before the error keep their new values.
            MsgBox("Error reading Theme File: " & themefilename & "..." & e.Message)
        End Try

    End Sub

End Class
