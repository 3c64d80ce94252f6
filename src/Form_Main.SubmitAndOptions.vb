' Handles three jobs on the main form: submitting the chosen textures to the simulator folder,
' showing and saving the options panel, and swapping the preview arrow button images.
' submit_to_fs9 empties a Work area under Installation_Path, fills Work\Texture with bitmaps from
' each enabled selection slot, copies that folder into oFS9Folder\Texture, then empties Work
' again. options_act loads the globals oFS9Folder, oDXT3Option and oCloudResolution into the panel
' controls and may clear DXT3 after reading the simulator's configuration file. actual_opt_save
' copies the controls back into those globals, writes them with CurrentThemeName to an ini file,
' and hides the panel through options_hide, which the cancel button also uses.
Partial Public Class Form_Main

    ''' <summary>
    ''' Builds and submits the texture set. When quietflag is True no progress dialog or success box
    ''' is shown, but the error box in the Catch still appears. The Work folders are cleared both
    ''' before and after the copy, so only this run's files reach the target.
    ''' </summary>
    Private Sub submit_to_fs9(ByVal quietflag As Boolean)

        ' Created even in quiet mode so the Catch block always has an object to hide.
        Dim submitinfo As New Information
        If Not quietflag Then
            submitinfo.Show()
            submitinfo.Label1.Text = "Please wait while your textures are being generated and submitted... this may take a minute..."
            submitinfo.Refresh()
        End If

        Try

            Dim di As IO.DirectoryInfo
            Dim diar1() As IO.FileInfo
            Dim dra As IO.FileInfo
            Dim s_TargetOpts As String

            ' Only applies when the theme group is shown and placed further right than X = 40;
            ' makeselection runs before any checkbox or ActualSelections entry below is read.
            If ThemeGroup.Visible = True And ThemeGroup.Location.X > 40 Then
                makeselection()
                If Not quietflag Then
                    submitinfo.Label1.Text = "Submitting Quick Selection: " & lblSelectionName.Text
                    submitinfo.Refresh()
                End If
            End If

            ' A custom selection is saved under a fixed theme name in slot 0, and CurrentThemeName
            ' then points to it; actual_opt_save later writes that name to the ini.
            If InStr(lblSel0.Text, "Custom") > 0 Then
                Save_Theme("Last Custom Submit", 0)
                CurrentThemeName = "Last Custom Submit"
            End If


            ' Command() returns the program's command-line arguments. The test is case-insensitive
            ' because of UCase, so "-auto" or "-Cirrus" also save the "Last Auto Submit" theme.
            s_TargetOpts = Command()
            If Len(s_TargetOpts) > 0 And (InStr(UCase(s_TargetOpts), "-AUTO") > 0 Or InStr(UCase(s_TargetOpts), "-CIRRUS") > 0) Then
                Save_Theme("Last Auto Submit", 0)
            End If
            ' Runs after both possible Save_Theme calls, so it sees any theme saved just above.
            update_currenttheme()

            ' Installation_Path and oFS9Folder are joined without a separator, so each must
            ' already end in a backslash.
            Dim target_RT As String = Installation_Path + "Work\"
            Dim target As String = oFS9Folder + "Texture\"

            ' Dir returns "" when the folder is missing. Work is created before Work\Texture
            ' because MkDir makes only one level.
            If Dir(Installation_Path + "Work", FileAttribute.Directory) = "" Then
                MkDir(Installation_Path + "Work")
            End If

            If Dir(Installation_Path + "Work\Texture", FileAttribute.Directory) = "" Then
                MkDir(Installation_Path + "Work\Texture")
            End If

            'delete contents of work dir
            di = New IO.DirectoryInfo(target_RT)
            ' Removes only files; any subfolder of Work other than Texture is left alone.
            diar1 = di.GetFiles("*.*")
            For Each dra In diar1
                Kill(dra.FullName)
            Next
            di = New IO.DirectoryInfo(target_RT & "Texture\")
            diar1 = di.GetFiles("*.*")
            For Each dra In diar1
                Kill(dra.FullName)
            Next

            ' The cloud file is made only when all four of chk5 to chk8 are checked, and it uses
            ' the saved DXT3 and resolution options.
            If chk5.Checked And chk6.Checked And chk7.Checked And chk8.Checked Then
                create_cloudfile(oDXT3Option, oCloudResolution)
            End If

            ' generate the texture set in the workarea here
            If chk9.Checked Then
                ' For "Random" or "*" the folder comes from SelectionNames(9) instead of
                ' ActualSelections(9). Only top-level .bmp files are copied, and the slot number
                ' is also passed to fetch_folder. Slots 10 to 23 below repeat this pattern in
                ' ascending order.
                If ActualSelections(9) = "Random" Or ActualSelections(9) = "*" Then
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", SelectionNames(9), 9))
                Else
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", ActualSelections(9), 9))
                End If
                ' An empty folder copies nothing and is not an error; a missing folder throws and
                ' goes to the Catch.
                diar1 = di.GetFiles("*.bmp")
                For Each dra In diar1
                    FileCopy(dra.FullName, target_RT & "Texture\" & dra.Name)
                Next
            End If
            If chk10.Checked Then
                If ActualSelections(10) = "Random" Or ActualSelections(10) = "*" Then
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", SelectionNames(10), 10))
                Else
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", ActualSelections(10), 10))
                End If
                diar1 = di.GetFiles("*.bmp")
                For Each dra In diar1
                    FileCopy(dra.FullName, target_RT & "Texture\" & dra.Name)
                Next
            End If
            If chk11.Checked Then
                If ActualSelections(11) = "Random" Or ActualSelections(11) = "*" Then
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", SelectionNames(11), 11))
                Else
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", ActualSelections(11), 11))
                End If
                diar1 = di.GetFiles("*.bmp")
                For Each dra In diar1
                    FileCopy(dra.FullName, target_RT & "Texture\" & dra.Name)
                Next
            End If
            If chk12.Checked Then
                If ActualSelections(12) = "Random" Or ActualSelections(12) = "*" Then
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", SelectionNames(12), 12))
                Else
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", ActualSelections(12), 12))
                End If
                diar1 = di.GetFiles("*.bmp")
                For Each dra In diar1
                    FileCopy(dra.FullName, target_RT & "Texture\" & dra.Name)
                Next
            End If
            If chk13.Checked Then
                If ActualSelections(13) = "Random" Or ActualSelections(13) = "*" Then
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", SelectionNames(13), 13))
                Else
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", ActualSelections(13), 13))
                End If
                diar1 = di.GetFiles("*.bmp")
                For Each dra In diar1
                    FileCopy(dra.FullName, target_RT & "Texture\" & dra.Name)
                Next
            End If
            If chk14.Checked Then
                If ActualSelections(14) = "Random" Or ActualSelections(14) = "*" Then
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", SelectionNames(14), 14))
                Else
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", ActualSelections(14), 14))
                End If
                diar1 = di.GetFiles("*.bmp")
                For Each dra In diar1
                    FileCopy(dra.FullName, target_RT & "Texture\" & dra.Name)
                Next
            End If
            If chk15.Checked Then
                If ActualSelections(15) = "Random" Or ActualSelections(15) = "*" Then
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", SelectionNames(15), 15))
                Else
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", ActualSelections(15), 15))
                End If
                diar1 = di.GetFiles("*.bmp")
                For Each dra In diar1
                    FileCopy(dra.FullName, target_RT & "Texture\" & dra.Name)
                Next
            End If
            If chk16.Checked Then
                If ActualSelections(16) = "Random" Or ActualSelections(16) = "*" Then
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", SelectionNames(16), 16))
                Else
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", ActualSelections(16), 16))
                End If
                diar1 = di.GetFiles("*.bmp")
                For Each dra In diar1
                    FileCopy(dra.FullName, target_RT & "Texture\" & dra.Name)
                Next
            End If
            If chk17.Checked Then
                If ActualSelections(17) = "Random" Or ActualSelections(17) = "*" Then
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", SelectionNames(17), 17))
                Else
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", ActualSelections(17), 17))
                End If
                diar1 = di.GetFiles("*.bmp")
                For Each dra In diar1
                    FileCopy(dra.FullName, target_RT & "Texture\" & dra.Name)
                Next
            End If
            If chk18.Checked Then
                If ActualSelections(18) = "Random" Or ActualSelections(18) = "*" Then
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", SelectionNames(18), 18))
                Else
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", ActualSelections(18), 18))
                End If
                diar1 = di.GetFiles("*.bmp")
                For Each dra In diar1
                    FileCopy(dra.FullName, target_RT & "Texture\" & dra.Name)
                Next
            End If
            ' Needs both chk19 and chk20 checked, yet the folder comes only from slot 20. Slot 19
            ' has no copy block of its own.
            If chk19.Checked And chk20.Checked Then
                If ActualSelections(20) = "Random" Or ActualSelections(20) = "*" Then
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", SelectionNames(20), 20))
                Else
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", ActualSelections(20), 20))
                End If
                diar1 = di.GetFiles("*.bmp")
                For Each dra In diar1
                    FileCopy(dra.FullName, target_RT & "Texture\" & dra.Name)
                Next
            End If
            If chk21.Checked Then
                If ActualSelections(21) = "Random" Or ActualSelections(21) = "*" Then
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", SelectionNames(21), 21))
                Else
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", ActualSelections(21), 21))
                End If
                diar1 = di.GetFiles("*.bmp")
                For Each dra In diar1
                    FileCopy(dra.FullName, target_RT & "Texture\" & dra.Name)
                Next
            End If
            If chk22.Checked Then
                If ActualSelections(22) = "Random" Or ActualSelections(22) = "*" Then
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", SelectionNames(22), 22))
                Else
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", ActualSelections(22), 22))
                End If
                diar1 = di.GetFiles("*.bmp")
                For Each dra In diar1
                    FileCopy(dra.FullName, target_RT & "Texture\" & dra.Name)
                Next
            End If
            If chk23.Checked Then
                If ActualSelections(23) = "Random" Or ActualSelections(23) = "*" Then
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", SelectionNames(23), 23))
                Else
                    di = New IO.DirectoryInfo(fetch_folder("ITEM", ActualSelections(23), 23))
                End If
                diar1 = di.GetFiles("*.bmp")
                For Each dra In diar1
                    FileCopy(dra.FullName, target_RT & "Texture\" & dra.Name)
                Next
            End If


            ' Copies every file in Work\Texture, not only bitmaps, into the simulator's Texture
            ' folder, so any file made there above is included.
            di = New IO.DirectoryInfo(target_RT & "Texture\")
            diar1 = di.GetFiles("*.*")
            For Each dra In diar1
                FileCopy(dra.FullName, target & dra.Name)
            Next

            ' The progress dialog is closed before the message box so the two are not shown
            ' together.
            If Not quietflag Then
                submitinfo.Close()
            End If

            If Not quietflag Then
                MsgBox("Submit Successful!  FS2004 will depict these selections on launch (or re-launch).")
            End If

            'delete contents of work dir
            di = New IO.DirectoryInfo(target_RT)
            ' Second clean-up, so files from this submit are not left over for the next one.
            diar1 = di.GetFiles("*.*")
            For Each dra In diar1
                Kill(dra.FullName)
            Next
            di = New IO.DirectoryInfo(target_RT & "Texture\")
            diar1 = di.GetFiles("*.*")
            For Each dra In diar1
                Kill(dra.FullName)
            Next

        Catch theerro As Exception
            ' Any failure in the steps above ends here. Files already copied into the target stay
            ' there, the Work folders are not emptied, and this box is shown even when quietflag
            ' is True.
            MsgBox("There was an error accessing your FS9 path....  Submit Failed.." & theerro.Message)
            submitinfo.Hide()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the options panel with a growing animation. The saved values are loaded into the
    ''' controls first, so closing the panel at once still leaves them correct. The simulator
    ''' configuration file is then scanned for render-to-texture settings.
    ''' </summary>
    Private Sub options_act()
        Dim ovisible As Size
        Dim omsize As Size
        ' This is never changed from True, so both "Remote installation" branches below always
        ' show their warning.
        Dim oinmainoptions_bool As Boolean = True

        ' The panel takes ThemeGroup's position and starts at 10x10; its real size is kept in
        ' ovisible and restored at the end.
        optionpanel.Location = ThemeGroup.Location
        omsize.Width = 10
        omsize.Height = 10
        ovisible = optionpanel.Size
        optionpanel.Size = omsize
        optionpanel.Visible = True
        optionpanel.BringToFront()
        optionpanel.Refresh()

        'set data textboxes to saved values immediately, in case they open-close dialog
        txto_fs9folder.Text = oFS9Folder
        chkodxt.Checked = oDXT3Option

        ' A value outside 1 to 4 leaves every radio button as it was.
        Select Case oCloudResolution
            Case 1
                RadioButton1.Checked = True
            Case 2
                RadioButton2.Checked = True
            Case 3
                RadioButton3.Checked = True
            Case 4
                RadioButton4.Checked = True
        End Select

        Try
            Dim key As Microsoft.Win32.RegistryKey
            Dim oldconfigfile As String
            ' Reads the per-user AppData path from the Shell Folders key. A missing key or value
            ' leaves oldconfigfile as Nothing.
            key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\\Microsoft\\Windows\CurrentVersion\Explorer\Shell Folders")
            If Not key Is Nothing Then
                oldconfigfile = CType(key.GetValue("AppData"), String)
                key.Close()
                If oldconfigfile IsNot Nothing Then
                    ' Adds the trailing backslash that the relative path appended below depends
                    ' on.
                    If Not oldconfigfile.EndsWith("\") Then
                        oldconfigfile = oldconfigfile & "\"
                    End If
                End If
            End If
            ' Resets the warning and re-enables the checkbox, so a scan that finds nothing leaves
            ' DXT3 selectable.
            lbl_rtt.Visible = False
            chkodxt.Enabled = True
            chkodxt.Checked = oDXT3Option
            ' Len of Nothing is 0, so a missing AppData value falls through to the
            ' remote-installation warning.
            If Len(oldconfigfile) > 1 Then

                oldconfigfile = oldconfigfile & "Microsoft\FS9\fs9.CFG"
                If Dir(oldconfigfile) <> "" Then

                    Dim bytefilenum As Integer = FreeFile()
                    Dim tempstring As String
                    FileOpen(bytefilenum, oldconfigfile, OpenMode.Input)

                    ' Scans line by line for the section that contains DISPLAY.Device; other lines
                    ' are skipped.
                    Do While Not EOF(bytefilenum)
                        tempstring = LineInput(bytefilenum)

                        If InStr(tempstring, "DISPLAY.Device") > 0 Then

                            tempstring = ""
                            ' Reads on until the next line starting with "[", which ends the
                            ' section holding DISPLAY.Device. Each RenderToTexture=0 found there
                            ' disables DXT3 and clears oDXT3Option at once, not only on save.
                            ' The end of the file also ends the section.
                            Do While Not tempstring.StartsWith("[") And Not EOF(bytefilenum)
                                tempstring = LineInput(bytefilenum)

                                If InStr(tempstring, "RenderToTexture=0") > 0 Then
                                    lbl_rtt.Text = "Render to Texture option is OFF in FS9.  Please turn this ON to allow DXT3 mode.  Check FS9.CFG for multiple RenderToTexture entries if this message persists."
                                    lbl_rtt.Visible = True
                                    chkodxt.Checked = False
                                    chkodxt.Enabled = False
                                    oDXT3Option = False
                                End If

                            Loop

                        End If
                    Loop
                    ' Reached only when the read loops finish without an exception.
                    FileClose(bytefilenum)
                Else
                    ' With no configuration file found, the render-to-texture state cannot be
                    ' checked, so a warning is shown instead of changing the DXT3 option.
                    If chkodxt.Checked = True Or oinmainoptions_bool Then
                        lbl_rtt.Text = "Remote installation detected.  Render To Texture mode unknown.  Please make sure to enable this option in FS to avoid crashes when using DXT3 mode!"
                        lbl_rtt.Visible = True
                    End If

                End If
            Else
                If chkodxt.Checked = True Or oinmainoptions_bool Then
                    lbl_rtt.Text = "Remote installation detected.  Render To Texture mode unknown.  Please make sure to enable this option in FS to avoid crashes when using DXT3 mode!"
                    lbl_rtt.Visible = True
                End If
            End If
        Catch e As Exception
        End Try


        ' Both sides grow by a factor of 1.4 per step until either one reaches 60% of its final
        ' size. For a 400x300 panel the sides go 10, 14, 20, 28, 39, 55, 77, 108, 151, 211 and
        ' stop once the height passes 180. A zero-size panel skips the loop.
        While (optionpanel.Size.Height < ovisible.Height * 0.6) And (optionpanel.Size.Width < ovisible.Width * 0.6)
            omsize.Width = CInt(omsize.Width * 1.4)
            omsize.Height = CInt(omsize.Height * 1.4)
            optionpanel.Size = omsize
            optionpanel.Refresh()
        End While
        ' Restores the exact saved size, because rounding during the growth steps never lands on
        ' it.
        optionpanel.Size = ovisible
        optionpanel.Refresh()
    End Sub
    ''' <summary>
    ''' Cancel path: the controls are not copied to the globals and no ini file is written. An
    ''' oDXT3Option already cleared by options_act stays cleared.
    ''' </summary>
    Private Sub Button112_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button112.Click
        options_hide()
    End Sub
    ''' <summary>
    ''' Saves the options. It copies the controls into the globals, rewrites the ini file under
    ''' Installation_Path from scratch (OpenMode.Output replaces the old contents), then hides the
    ''' panel.
    ''' </summary>
    Private Sub actual_opt_save()
        'permanent global variables are set here
        oFS9Folder = txto_fs9folder.Text
        oDXT3Option = chkodxt.Checked

        ' The separate If blocks mean the last checked button wins. If none is checked,
        ' oCloudResolution keeps its old value.
        If RadioButton1.Checked Then
            oCloudResolution = 1
        End If
        If RadioButton2.Checked Then
            oCloudResolution = 2
        End If
        If RadioButton3.Checked Then
            oCloudResolution = 3
        End If
        If RadioButton4.Checked Then
            oCloudResolution = 4
        End If

        Dim bytefilenum As Integer = FreeFile()
        FileOpen(bytefilenum, Installation_Path & "JALVOTRO.ini", OpenMode.Output)
        PrintLine(bytefilenum, "[JALVOTRO_Saved_Configuration_Values]")
        ' Every value is written in double quotes in a fixed key order under one section header.
        ' CurrentTheme may have been changed by submit_to_fs9.
        PrintLine(bytefilenum, "CurrentTheme = " & Chr(34) & CurrentThemeName & Chr(34))
        PrintLine(bytefilenum, "FS9Folder = " & Chr(34) & oFS9Folder & Chr(34))
        ' Stores a pixel size instead of the 1 to 4 index: 2 writes 256, 3 writes 128, 4 writes
        ' 64. Case Else writes 512, so both 1 and any unexpected value give 512.
        Select Case oCloudResolution
            Case 2
                PrintLine(bytefilenum, "CloudResolution = " & Chr(34) & "256" & Chr(34))
            Case 3
                PrintLine(bytefilenum, "CloudResolution = " & Chr(34) & "128" & Chr(34))
            Case 4
                PrintLine(bytefilenum, "CloudResolution = " & Chr(34) & "64" & Chr(34))
            Case Else
                PrintLine(bytefilenum, "CloudResolution = " & Chr(34) & "512" & Chr(34))
        End Select
        If oDXT3Option = True Then
            PrintLine(bytefilenum, "DXT3Option = " & Chr(34) & "True" & Chr(34))
        Else
            PrintLine(bytefilenum, "DXT3Option = " & Chr(34) & "False" & Chr(34))
        End If

        ' The file is closed before options_hide so the ini is complete when the panel goes away.
        FileClose(bytefilenum)
        options_hide()
    End Sub
    Private Sub Button114_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button114.Click
        actual_opt_save()
    End Sub

    ''' <summary>
    ''' Arrow clicks only forward to the stepping routines; the image swaps are handled by the
    ''' MouseDown and MouseUp handlers below.
    ''' </summary>
    Private Sub ib_leftarrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ib_leftarrow.Click
        preview_dec()
    End Sub
    Private Sub ib_rightarrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ib_rightarrow.Click
        preview_inc()
    End Sub
    Private Sub ib_leftarrowsmall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ib_leftarrowsmall.Click
        small_dec()
    End Sub
    Private Sub ib_rightarrowsmall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ib_rightarrowsmall.Click
        small_inc()
    End Sub

    ''' <summary>
    ''' Each press and release loads the image from disk under UI_Resources through drawing_path,
    ''' using down and up versions of each arrow.
    ''' </summary>
    Private Sub ib_leftarrow_down(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ib_leftarrow.MouseDown
        ib_leftarrow.Image = Image.FromFile(drawing_path(Installation_Path & "UI_Resources\leftarrow-big-down.png"))
    End Sub
    Private Sub ib_leftarrow_up(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ib_leftarrow.MouseUp
        ib_leftarrow.Image = Image.FromFile(drawing_path(Installation_Path & "UI_Resources\leftarrow-big-up.png"))
    End Sub
    Private Sub ib_rightarrow_down(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ib_rightarrow.MouseDown
        ib_rightarrow.Image = Image.FromFile(drawing_path(Installation_Path & "UI_Resources\rightarrow-big-down.png"))
    End Sub
    Private Sub ib_rightarrow_up(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ib_rightarrow.MouseUp
        ib_rightarrow.Image = Image.FromFile(drawing_path(Installation_Path & "UI_Resources\rightarrow-big-up.png"))
    End Sub
    Private Sub ib_leftarrowsmall_down(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ib_leftarrowsmall.MouseDown
        ib_leftarrowsmall.Image = Image.FromFile(drawing_path(Installation_Path & "UI_Resources\leftarrow-small-down.png"))
    End Sub
    Private Sub ib_leftarrowsmall_up(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ib_leftarrowsmall.MouseUp
        ib_leftarrowsmall.Image = Image.FromFile(drawing_path(Installation_Path & "UI_Resources\leftarrow-small-up.png"))
    End Sub
    Private Sub ib_rightarrowsmall_down(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ib_rightarrowsmall.MouseDown
        ib_rightarrowsmall.Image = Image.FromFile(drawing_path(Installation_Path & "UI_Resources\rightarrow-small-down.png"))
    End Sub
    Private Sub ib_rightarrowsmall_up(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ib_rightarrowsmall.MouseUp
        ib_rightarrowsmall.Image = Image.FromFile(drawing_path(Installation_Path & "UI_Resources\rightarrow-small-up.png"))
    End Sub
End Class
