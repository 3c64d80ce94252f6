' Runs the properties panel for the selected theme item. prop_action fills the panel with the
' item's name, its filter-list state and a screenshot preview. Button108 and Button110 replace the
' preview from a file or the clipboard. Button109 commits the change: it renames the item's
' screenshot and texture files, updates filter.lst, saves the preview as a JPEG and then hides the
' panel. Every path comes from fetch_folder, keyed by ThemeGroupIndex and a name. ssupdated is the
' state shared between the two picture handlers and Button109: they set it, and prop_action clears
' it.
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging


Partial Public Class Form_Main

    ''' <summary>
    ''' Loads the panel from the current group. The preview comes from the group's .bmp screenshot.
    ''' If that cannot be opened, it falls back to tb2save when tb2save is set, or to noshot.bmp
    ''' otherwise.
    ''' </summary>
    Private Sub prop_action()
        Dim img As Image
        Dim btx As Bitmap
        Dim bg As Graphics

        TextBox1.Text = SelectionNames(ThemeGroupIndex)
        ' The checkbox is inverted: a name found in filter.lst leaves it unchecked. Button109
        ' relies on this mapping when it adds or removes the entry.
        If filterlist_check(ThemeGroupIndex, TextBox1.Text) Then
            chkuseIGS.Checked = False
        Else
            chkuseIGS.Checked = True
        End If

        ' With "SS", fetch_folder returns the full screenshot path including ".bmp". The stored
        ' name carries no extension.
        Dim sname As String = fetch_folder("SS", SelectionNames(ThemeGroupIndex), ThemeGroupIndex)
        ' Any failure to open the screenshot, such as a missing file or an unreadable image, lands
        ' in the Catch below.
        Try
            img = New Bitmap(drawing_path(sname))
        Catch ex As Exception
            If Not tb2save Is Nothing Then
                img = New Bitmap(300, 216)
                img = tb2save
            Else
                img = New Bitmap(drawing_path(Installation_Path & "UI_Resources\noshot.bmp"))
            End If
        End Try
        ' Whatever the source size, the image is stretched onto a fresh 300x216 bitmap, so the
        ' PictureBox always holds an image of that size.
        btx = New Bitmap(300, 216)
        bg = Graphics.FromImage(btx)
        bg.DrawImage(img, 0, 0, 300, 216)
        bg.Dispose()
        Me.PictureBox2.Image = btx
        ' The preview now shows the stored screenshot, so Button109 will not rewrite it unless a
        ' new picture is chosen first.
        ssupdated = False
    End Sub

    ''' <summary>
    ''' Lets the user pick a .bmp or .jpg file and scales it to 300x216 into tb2, which Button109
    ''' later saves. Any exception, whether from loading or scaling, is swallowed by the empty
    ''' Catch, leaving the preview and ssupdated as they were.
    ''' </summary>
    Private Sub Button108_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button108.Click
        Dim openFile1 As OpenFileDialog
        openFile1 = New OpenFileDialog
        openFile1.Filter = "Bitmap Image|*.bmp|Jpeg Image|*.jpg"
        openFile1.Title = "Select Screenshot Image"
        openFile1.ShowDialog()
        Dim sname As String
        If Not openFile1.FileName = "" Then
            sname = openFile1.FileName
        End If
        Try
            tb1 = New Bitmap(drawing_path(sname))
            Dim gfxOblique As Graphics = Graphics.FromImage(tb1)
            tb2 = New Bitmap(300, 216)
            Dim gfxRaised As Graphics = Graphics.FromImage(tb2)
            gfxRaised.InterpolationMode = InterpolationMode.HighQualityBilinear
            gfxRaised.DrawImage(tb1, 0, 0, 300, 216)
            gfxOblique.Dispose()
            gfxRaised.Dispose()
            ' tb1 is released once it has been scaled. tb2 stays alive because it is now the
            ' PictureBox image.
            tb1.Dispose()
            Me.PictureBox2.Image = tb2
            ssupdated = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Pastes a bitmap from the clipboard into tb2 at 300x225, unlike the 216-pixel height used by
    ''' the file and load paths.
    ''' </summary>
    Private Sub Button110_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button110.Click
        Try
            Dim iData As IDataObject
            iData = Clipboard.GetDataObject()
            Dim irec As Rectangle
            Dim irec2 As Rectangle
            ' Determines whether the data is in a format you can use.
            If iData.GetDataPresent(DataFormats.Bitmap) Then
                tb1 = CType(iData.GetData(DataFormats.Bitmap), Bitmap)
                Dim gfxOblique As Graphics = Graphics.FromImage(tb1)
                tb2 = New Bitmap(300, 225)
                Dim gfxRaised As Graphics = Graphics.FromImage(tb2)
                gfxRaised.InterpolationMode = InterpolationMode.HighQualityBilinear
                gfxRaised.DrawImage(tb1, 0, 0, 300, 225)
                irec = New Rectangle(0, 0, 300, 225)
                ' The source rectangle trims the left 2% and top 5% and runs to the right and
                ' bottom edges. For a 1000x800 paste it is (20,40,980,760), since 20+980=1000 and
                ' 40+760=800. That region is stretched into the 300x225 target.
                irec2 = New Rectangle(CInt(tb1.Size.Width * 0.02), CInt(tb1.Size.Height * 0.05), CInt(tb1.Size.Width * 0.98), CInt(tb1.Size.Height * 0.95))
                gfxRaised.DrawImage(tb1, irec, irec2, GraphicsUnit.Pixel)
                gfxOblique.Dispose()
                gfxRaised.Dispose()
                tb1.Dispose()
                Me.PictureBox2.Image = tb2
                ' Marks the preview as new so Button109 saves it as the item's JPEG.
                ssupdated = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub proppanel_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles proppanel.Paint
    End Sub


    'animates closure of properties panel
    Private Sub prop_hide()
        ' Docks the panel at ThemeGroup, reloads it through prop_action, and then shrinks it to
        ' 60% per step until either side is 10 or less. A 400x300 panel goes 240x180, 144x108,
        ' 86x65, 52x39, 31x23, 19x14, 11x8 and then stops. Refresh forces a repaint on each step
        ' because the loop never yields to the message loop.
        proppanel.Location = ThemeGroup.Location
        Dim ptarg As Size
        Dim psav As Size
        ptarg = proppanel.Size
        psav = proppanel.Size
        prop_action()
        Do While proppanel.Size.Height > 10 And proppanel.Size.Width > 10
            ptarg.Width = CInt(ptarg.Width * 0.6)
            ptarg.Height = CInt(ptarg.Height * 0.6)
            proppanel.Size = ptarg
            proppanel.Refresh()
            If ThemeGroup.Visible = True Then
                ' Repaints the area the shrinking panel uncovers, so stale pixels do not remain
                ' behind it.
                ThemeGroup.Refresh()
            End If
        Loop
        proppanel.Visible = False
        ' Restores the saved size after hiding, so the next show opens the panel at full size.
        proppanel.Size = psav
    End Sub

    ''' <summary>
    ''' Uses the same shrink animation for optionpanel. It also calls prop_action, which reloads the
    ''' properties panel and clears ssupdated.
    ''' </summary>
    Private Sub options_hide()
        optionpanel.Location = ThemeGroup.Location
        Dim ptarg As Size
        Dim psav As Size
        ptarg = optionpanel.Size
        psav = optionpanel.Size
        prop_action()
        Do While optionpanel.Size.Height > 10 And optionpanel.Size.Width > 10
            ptarg.Width = CInt(ptarg.Width * 0.6)
            ptarg.Height = CInt(ptarg.Height * 0.6)
            optionpanel.Size = ptarg
            optionpanel.Refresh()
            If ThemeGroup.Visible = True Then
                ThemeGroup.Refresh()
            End If
        Loop
        optionpanel.Visible = False
        optionpanel.Size = psav
    End Sub


    ''' <summary>
    ''' Uses the same shrink animation for savepanel, without reloading anything.
    ''' </summary>
    Private Sub save_hide()
        savepanel.Location = ThemeGroup.Location
        Dim ptarg As Size
        Dim psav As Size
        ptarg = savepanel.Size
        psav = savepanel.Size
        Do While savepanel.Size.Height > 10 And savepanel.Size.Width > 10
            ptarg.Width = CInt(ptarg.Width * 0.6)
            ptarg.Height = CInt(ptarg.Height * 0.6)
            savepanel.Size = ptarg
            savepanel.Refresh()
            If ThemeGroup.Visible = True Then
                ThemeGroup.Refresh()
            End If
        Loop
        savepanel.Visible = False
        savepanel.Size = psav
    End Sub

    ''' <summary>
    ''' Closes without committing. prop_hide calls prop_action, which puts back the stored
    ''' screenshot and discards any unsaved picture.
    ''' </summary>
    Private Sub Button111_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button111.Click
        prop_hide()
    End Sub

    ''' <summary>
    ''' Commits the panel. Because forcecheck is True, the outer test always passes, so the
    ''' filter-list update and the refreshes always run. The rename block runs only when the text
    ''' differs from the current name. Once everything else is done, the panel is hidden.
    ''' </summary>
    Private Sub Button109_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button109.Click
        Dim fname As String
        Dim tname As String
        Dim targpath3 As String
        Dim srcpath As String
        Dim srcpathoff As String
        Dim targpath As String
        Dim targpath1 As String
        Dim targpath2 As String

        Dim forcecheck As Boolean = True 'FSX VERSION ALWAYS FORCES FILTER CHECK

        If Not SelectionNames(ThemeGroupIndex) = TextBox1.Text Or ssupdated = True Or Not forcecheck = False Then 'FSX VERSION ALWAYS FORCES FILTER CHECK
            If Not SelectionNames(ThemeGroupIndex) = TextBox1.Text Then
                'name has a component for sky colors so check it before building paths
                If ThemeGroupIndex >= 13 And ThemeGroupIndex <= 15 Then
                    ' The name must contain " - " and be at least five characters long.
                    ' fetch_folder splits on " - " for groups 13-15, and an InStr result of 0
                    ' would make its Substring call throw.
                    If InStr(TextBox1.Text, " - ") <= 0 Or Len(TextBox1.Text) < 5 Then
                        MsgBox("Invalid Name for Sky Color textures... must be in format: [Subcategory] - [Name] i.e. Fixed - MyName")
                        Exit Sub
                    End If
                End If

                srcpath = fetch_folder("SS", SelectionNames(ThemeGroupIndex), ThemeGroupIndex)
                srcpathoff = fetch_folder("ITEM", SelectionNames(ThemeGroupIndex), ThemeGroupIndex)
                targpath = fetch_folder("SS", TextBox1.Text, ThemeGroupIndex)

                ' Replaces the last three characters of the .bmp path to get the companion JPEG,
                ' so "...\Old.bmp" becomes "...\Old.jpg".
                fname = srcpath.Substring(0, Len(srcpath) - 3) & "jpg"
                tname = targpath.Substring(0, Len(targpath) - 3) & "jpg"
                'make the targpath name
                targpath1 = fetch_folder("ITEM", TextBox1.Text, ThemeGroupIndex)
                targpath2 = fetch_folder("ITEMPART1", TextBox1.Text, ThemeGroupIndex)
                targpath3 = fetch_folder("ITEMPART2", TextBox1.Text, ThemeGroupIndex)
                Select Case ThemeGroupIndex
                    Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12

                        ' The collision test uses the new screenshot path and runs before any file
                        ' is touched, so a refusal leaves everything unchanged.
                        If Not Dir(targpath) = "" Then
                            MsgBox("Cannot rename... a target with the same new name already exists")
                            Exit Sub
                        End If

                        If Not Dir(srcpath) = "" Then
                            Rename(srcpath, targpath)
                        End If
                        If Not Dir(fname) = "" Then
                            Rename(fname, tname)
                        End If
                        ' srcpathoff is a .thm file for groups 0-4, a .bmp texture for 5-8, and a
                        ' path with no extension for 9-12. Rename accepts either a file or a
                        ' directory.
                        Rename(srcpathoff, targpath1)
                        'make sure the name turns out right
                        SelectionNames(ThemeGroupIndex) = TextBox1.Text
                        ActualSelections(ThemeGroupIndex) = TextBox1.Text
                        build_selection_list()

                    ' A new name may point into a subfolder that does not exist yet. For example,
                    ' renaming "Fixed - Old" to "Custom - New" in Dawn creates
                    ' Textures\Color\Dawn\Custom and then moves ...\Fixed\Old to ...\Custom\New.
                    Case 13, 14, 15 'name has a component so check path too

                        If Not Dir(targpath) = "" Then
                            MsgBox("Cannot rename... a target with the same new name already exists")
                            Exit Sub
                        End If

                        If Not Dir(srcpath) = "" Then
                            Rename(srcpath, targpath)
                        End If
                        If Not Dir(fname) = "" Then
                            Rename(fname, tname)
                        End If
                        If Dir(targpath2, FileAttribute.Directory) = "" Then
                            MkDir(targpath2)
                        End If
                        If Not Dir(targpath3, FileAttribute.Directory) = "" Then
                            MsgBox("Cannot rename... a target with the same new name already exists")
                            Exit Sub
                        End If
                        Directory.Move(srcpathoff, targpath3)
                        SelectionNames(ThemeGroupIndex) = TextBox1.Text
                        ActualSelections(ThemeGroupIndex) = TextBox1.Text
                        build_selection_list()

                    ' For these groups the texture item is addressed without an extension and
                    ' moved with Directory.Move.
                    Case 16, 17, 18, 19, 20, 21, 22, 23

                        If Not Dir(targpath) = "" Then
                            MsgBox("Cannot rename... a target with the same new name already exists")
                            Exit Sub
                        End If

                        If Not Dir(srcpath) = "" Then
                            Rename(srcpath, targpath)
                        End If
                        If Not Dir(fname) = "" Then
                            Rename(fname, tname)
                        End If
                        Directory.Move(srcpathoff, targpath1)
                        'make sure the name turns out right
                        SelectionNames(ThemeGroupIndex) = TextBox1.Text
                        ActualSelections(ThemeGroupIndex) = TextBox1.Text
                        build_selection_list()
                End Select

            End If

            ' An unchecked box adds the name to filter.lst and a checked box removes it, which
            ' matches how prop_action sets the box. Both helpers return early when the entry is
            ' already in the requested state.
            If Not chkuseIGS.Checked = True Then 'check box checked means name gets added to filter list
                filterlist_add(ThemeGroupIndex, TextBox1.Text)
            End If
            If chkuseIGS.Checked = True Then
                filterlist_del(ThemeGroupIndex, TextBox1.Text)
            End If

            ' The path uses TextBox1.Text, which is the new name if a rename just happened. Any
            ' old JPEG is deleted before the preview-sized image is written.
            If ssupdated = True Then
                tname = fetch_folder("SS", TextBox1.Text, ThemeGroupIndex)
                tname = tname.Substring(0, Len(tname) - 3) & "jpg"
                If Not Dir(tname) = "" Then
                    Kill(tname)
                End If
                Dim ImgEncod() As ImageCodecInfo
                ImgEncod = ImageCodecInfo.GetImageEncoders()
                Dim encodeinfo As ImageCodecInfo
                Dim Counter As Integer
                ' Takes the first installed GDI+ encoder whose MIME type is image/jpeg.
                For Counter = 0 To ImgEncod.Length - 1
                    If (ImgEncod(Counter).MimeType = "image/jpeg") Then
                        encodeinfo = ImgEncod(Counter)
                        Exit For
                    End If
                Next Counter
                Dim EncoderParams As New EncoderParameters(1)
                ' Sets quality 95 on the encoder's 0-100 scale. The 95L literal selects the Long
                ' overload of EncoderParameter.
                Dim QualityParam As New EncoderParameter(Encoder.Quality, 95L)
                EncoderParams.Param(0) = QualityParam
                Me.PictureBox2.Image.Save(drawing_path(tname), encodeinfo, EncoderParams)
            End If
            Preview_Refresh()
            Selection_Refresh()
            Browser_Refresh()
        End If
        prop_hide()
    End Sub

    ''' <summary>
    ''' Appends a line of the form index,"name" to filter.lst, so index 3 with name Blue is written
    ''' as 3,"Blue". The early exit on an existing entry keeps duplicates out.
    ''' </summary>
    Private Sub filterlist_add(ByVal index As Integer, ByVal name As String)
        Dim filterline As String
        Dim fnum As Integer
        Dim tnum As Integer

        'see if entry is already in filter list
        fnum = FreeFile()

        If filterlist_check(index, name) Then
            Exit Sub
        End If

        FileOpen(fnum, Installation_Path & "filter.lst", OpenMode.Append)
        filterline = index.ToString("d") & ",""" & name & """"
        PrintLine(fnum, filterline)
        tnum = fnum
        FileClose(tnum)

    End Sub

    ''' <summary>
    ''' Copies filter.lst into memory, drops every line that matches both index and name, then
    ''' deletes the file and writes the kept lines back. Lines of three characters or fewer, and
    ''' lines starting with "/" or "[", are never parsed and are kept unchanged. The buffer holds
    ''' 1001 lines.
    ''' </summary>
    Private Sub filterlist_del(ByVal index As Integer, ByVal name As String)

        Dim tempstr As String
        Dim tmpval As String
        Dim tmplist(1000) As String
        Dim printit As Boolean
        Dim tmpcount As Integer = 0
        Dim i As Integer
        Dim fnum As Integer
        Dim tnum As Integer

        If Not filterlist_check(index, name) Then
            Exit Sub
        End If
        fnum = FreeFile()
        'first load file into temporary array and delete all matches
        FileOpen(fnum, Installation_Path & "filter.lst", OpenMode.Input)
        Do While Not EOF(fnum)
            printit = True
            tempstr = LineInput(fnum)
            If Len(tempstr) > 3 And Not tempstr.StartsWith("/") And Not tempstr.StartsWith("[") Then
                ' InStr is 1-based, so InStr-1 is the length of the text before the first comma,
                ' and Val turns that text into the group index.
                i = CInt(Val(tempstr.Substring(0, InStr(tempstr, ",") - 1)))
                tmpval = tempstr.Substring(InStr(tempstr, ","))
                tmpval = tmpval.Substring(1)
                ' The name is the text after the comma minus its first and last characters, the
                ' quotes. So 3,"Blue" becomes "Blue" and then Blue.
                tmpval = tmpval.Substring(0, Len(tmpval) - 1)
                If tmpval = name And i = index Then
                    printit = False
                End If
            End If
            If printit = True Then
                tmplist(tmpcount) = tempstr
                tmpcount += 1
            End If
        Loop
        tnum = fnum
        FileClose(tnum)
        Kill(Installation_Path & "filter.lst")
        fnum = FreeFile()
        FileOpen(fnum, Installation_Path & "filter.lst", OpenMode.Output)
        For i = 0 To tmpcount - 1
            PrintLine(fnum, tmplist(i))
        Next
        tnum = fnum
        FileClose(tnum)

    End Sub

    'figures out if an entry is in the filter list
    Private Function filterlist_check(ByVal index As Integer, ByVal name As String) As Boolean
        ' Returns True when name is listed under index in filter.lst, and False when the file is
        ' absent. Matching lines are parsed as in filterlist_del, their names are collected into
        ' flist (up to 501 entries), and each is then compared with name.
        Dim fnum As Integer
        Dim tnum As Integer
        Dim i As Integer
        Dim tmpval As String
        Dim tempstr As String
        Dim flist(500) As String
        Dim eflist As Integer = 0
        Dim tres As Boolean = False
        fnum = FreeFile()

        If Not Dir(Installation_Path & "filter.lst") = "" Then
            FileOpen(fnum, Installation_Path & "filter.lst", OpenMode.Input)
            Do While Not EOF(fnum)
                tempstr = LineInput(fnum)
                If Len(tempstr) > 3 And Not tempstr.StartsWith("/") And Not tempstr.StartsWith("[") Then
                    i = CInt(Val(tempstr.Substring(0, InStr(tempstr, ",") - 1)))
                    If i = index Then
                        tmpval = tempstr.Substring(InStr(tempstr, ","))
                        tmpval = tmpval.Substring(1)
                        tmpval = tmpval.Substring(0, Len(tmpval) - 1)
                        flist(eflist) = tmpval
                        eflist += 1
                    End If
                End If
            Loop
            tnum = fnum
            FileClose(tnum)

        End If
        For i = 0 To eflist
            If flist(i) = name Then
                tres = True
            End If
        Next
        filterlist_check = tres
    End Function

    'build and return a path name to whatever item is selected from the list
    Private Function fetch_folder(ByVal type As String, ByVal name As String, ByVal index As Integer) As String
        'index has to be set even though it can be found by searching selectionnames
        'as the ThemeGroupIndex may have been copied to a new variable because the 
        'theme gui is closing etc.
        Dim ss_path As String
        ' Builds both the screenshot path (.bmp under Screenshots) and the texture path for the
        ' group index, then returns the one type selects, compared without regard to case. The
        ' texture path ends in .thm for groups 0-4, .bmp for 5-8, and has no extension for 9-23.
        ' ITEMPART1 and ITEMPART2 are set only for groups 13-15. An unmatched type returns
        ' Nothing.
        Dim tx_path As String
        Dim tx_part1 As String
        Dim tx_part2 As String
        Dim fol As String
        Dim fol2 As String
        Dim fname As String
        Dim fname2 As String

        Select Case index

            Case 0 'fixed major themes
                ss_path = Installation_Path & "Screenshots\Full Sky Themes\" & name & ".bmp"
                tx_path = Installation_Path & "Themes\" & name & ".thm"
            Case 1 '3d cloud themes
                ss_path = Installation_Path & "Screenshots\3D Cloud Themes\" & name & ".bmp"
                tx_path = Installation_Path & "Themes\3D Clouds\" & name & ".thm"
            Case 2 'cirrus cloud themes
                ss_path = Installation_Path & "Screenshots\Cirrus Cloud Themes\" & name & ".bmp"
                tx_path = Installation_Path & "Themes\Cirrus Clouds\" & name & ".thm"
            Case 3 'color themes
                ss_path = Installation_Path & "Screenshots\Color Themes\" & name & ".bmp"
                tx_path = Installation_Path & "Themes\Color\" & name & ".thm"
            Case 4 'environment variation themes
                ss_path = Installation_Path & "Screenshots\Environment Themes\" & name & ".bmp"
                tx_path = Installation_Path & "Themes\Environment\" & name & ".thm"
            Case 5 'map clouds
                ss_path = Installation_Path & "Screenshots\Clouds\Map\" & name & ".bmp"
                tx_path = Installation_Path & "Textures\Clouds\Map\" & name & ".bmp"
            Case 6 ' stratus
                ss_path = Installation_Path & "Screenshots\Clouds\Stratus\" & name & ".bmp"
                tx_path = Installation_Path & "Textures\Clouds\Stratus\" & name & ".bmp"

            Case 7 'wispy
                ss_path = Installation_Path & "Screenshots\Clouds\Wispy\" & name & ".bmp"
                tx_path = Installation_Path & "Textures\Clouds\Wispy\" & name & ".bmp"

            Case 8 'solid cu
                ss_path = Installation_Path & "Screenshots\Clouds\Solid Cumulus\" & name & ".bmp"
                tx_path = Installation_Path & "Textures\Clouds\Solid Cumulus\" & name & ".bmp"

                'WISPY CIRRUS
            Case 9 'wispy few
                ss_path = Installation_Path & "Screenshots\Clouds\Cirrus FEW\" & name & ".bmp"
                tx_path = Installation_Path & "Textures\Clouds\Cirrus Clouds\FEW\" & name
            Case 10 'wispy sct
                ss_path = Installation_Path & "Screenshots\Clouds\Cirrus SCT\" & name & ".bmp"
                tx_path = Installation_Path & "Textures\Clouds\Cirrus Clouds\SCT\" & name
            Case 11 'wispy BKN
                ss_path = Installation_Path & "Screenshots\Clouds\Cirrus BKN\" & name & ".bmp"
                tx_path = Installation_Path & "Textures\Clouds\Cirrus Clouds\BKN\" & name
            Case 12 'wispy OVC
                ss_path = Installation_Path & "Screenshots\Clouds\Cirrus OVC\" & name & ".bmp"
                tx_path = Installation_Path & "Textures\Clouds\Cirrus Clouds\OVC\" & name
                'COLOR DAWN
            Case 13 'dawn
                ' Splits the name at " - ". For "Fixed - MyName", InStr gives 6, so Substring(0,5)
                ' yields "Fixed" and Substring(8) yields "MyName". ITEMPART1 is the subcategory
                ' folder and ITEMPART2 the item folder inside it.
                fol = name.Substring(0, InStr(name, " - ") - 1)
                fol2 = name.Substring(InStr(name, " - ") + 2)
                ss_path = Installation_Path & "Screenshots\Color\Dawn\" & name & ".bmp"
                tx_path = Installation_Path & "Textures\Color\Dawn\" & fol & "\" & fol2
                tx_part1 = Installation_Path & "Textures\Color\Dawn\" & fol
                tx_part2 = Installation_Path & "Textures\Color\Dawn\" & fol & "\" & fol2
                'COLOR DAY
            Case 14 'day
                fname = name.Substring(0, InStr(name, " - ") - 1)
                fname2 = name.Substring(InStr(name, " - ") + 2)
                ss_path = Installation_Path & "Screenshots\Color\Day\" & name & ".bmp"
                tx_path = Installation_Path & "Textures\Color\Day\" & fname & "\" & fname2
                tx_part1 = Installation_Path & "Textures\Color\Day\" & fname
                ' As in Dawn and Dusk, the item folder and tx_path are the same path.
                tx_part2 = tx_path
            Case 15 'dusk
                fol = name.Substring(0, InStr(name, " - ") - 1)
                fol2 = name.Substring(InStr(name, " - ") + 2)
                ss_path = Installation_Path & "Screenshots\Color\Dusk\" & name & ".bmp"
                tx_path = Installation_Path & "Textures\Color\Dusk\" & fol & "\" & fol2
                tx_part1 = Installation_Path & "Textures\Color\Dusk\" & fol
                tx_part2 = tx_path
            Case 16 'night
                ss_path = Installation_Path & "Screenshots\Color\Night\" & name & ".bmp"
                tx_path = Installation_Path & "Textures\Color\Night\" & name
                'ENVIRONMENT THEMES
            Case 17 'sun settings
                ss_path = Installation_Path & "Screenshots\Environment\Sun\" & name & ".bmp"
                tx_path = Installation_Path & "Textures\Environment\Sun\" & name

            Case 18 'moon
                ss_path = Installation_Path & "Screenshots\Environment\Moon\" & name & ".bmp"
                tx_path = Installation_Path & "Textures\Environment\Moon\" & name
            Case 19 'haze
                ss_path = Installation_Path & "Screenshots\Environment\Haze\" & name & ".bmp"
                tx_path = Installation_Path & "Textures\Environment\Haze\" & name

            Case 20 'dependent haze thing...
                ss_path = Installation_Path & "Screenshots\Environment\Haze\" & name & ".bmp"
                ' Group 20 textures live inside the folder of the current group 19 haze choice.
                ' When that choice is "Random" or "*", the folder comes from SelectionNames(19)
                ' instead of ActualSelections(19).
                If ActualSelections(19) = "Random" Or ActualSelections(19) = "*" Then
                    tx_path = Installation_Path & "Textures\Environment\Haze\" & SelectionNames(19) & "\" & name
                Else
                    tx_path = Installation_Path & "Textures\Environment\Haze\" & ActualSelections(19) & "\" & name
                End If

            Case 21 'rain
                ss_path = Installation_Path & "Screenshots\Environment\Rain\" & name & ".bmp"
                tx_path = Installation_Path & "Textures\Environment\Rain\" & name
            Case 22 'snow
                ss_path = Installation_Path & "Screenshots\Environment\Snow\" & name & ".bmp"
                tx_path = Installation_Path & "Textures\Environment\Snow\" & name

            Case 23 'runway lights
                ss_path = Installation_Path & "Screenshots\Environment\Runway Lights\" & name & ".bmp"
                tx_path = Installation_Path & "Textures\Environment\Runway Lights\" & name
        End Select
        If UCase(type) = "SS" Then
            fetch_folder = ss_path
        End If
        If UCase(type) = "ITEM" Then
            fetch_folder = tx_path
        End If
        If UCase(type) = "ITEMPART1" Then
            fetch_folder = tx_part1
        End If
        If UCase(type) = "ITEMPART2" Then
            fetch_folder = tx_part2
        End If
    End Function

End Class
