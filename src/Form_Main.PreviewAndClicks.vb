Partial Public Class Form_Main

    ''' <summary>
    ''' Builds the preview image for one theme name in group tgi. It sets two candidate paths by
    ''' group and tries them in order: the .jpg screenshot beside the .bmp, the .bmp screenshot, the
    ''' group's fallback (bigname), and finally noshot.bmp. Names containing Random or Wx-Influenced
    ''' swap the first two steps for a fixed image. imagenum 0 fills PictureBox1, keeps an unmasked
    ''' copy in tb2save and then applies the alpha mask. Values 1 to 9 fill one of the thumbnail
    ''' buttons.
    ''' </summary>
    Private Sub fetch_preview_screenshot(ByVal imagenum As Integer, ByVal ActiveName As String, ByVal tgi As Integer)
        ' smallname is the screenshot path. bigname is the fallback, which is either a texture
        ' file or a file found by get_jpgorbmp.
        Dim smallname As String
        Dim bigname As String
        ' Gives "Random" the "left - right" shape that groups 13–15 split on below, so it becomes
        ' left "S" and right "Random".
        If ActiveName = "Random" And tgi >= 13 And tgi <= 15 Then
            ' ActiveName is passed ByVal, so this rewrite only changes the paths built in this
            ' call. The caller's name stays "Random". Only an exact "Random" is rewritten, so a
            ' longer name must still contain " - " on its own.
            ActiveName = "S - Random"
        End If
        ' Groups 0–4 use the same screenshot path for both images. Groups 5–8 fall back to the
        ' texture .bmp of the same name. From group 9 on, the fallback is a folder that
        ' get_jpgorbmp resolves to a file. An index outside 0–23 leaves both paths unset, so every
        ' load below fails and the noshot image is shown.
        Select Case tgi
            Case 0
                ' Installation_Path is joined with no separator, so it must already end with a
                ' backslash, or every path in this Select runs the folder names together.
                smallname = Installation_Path + "Screenshots\Full Sky Themes\" + ActiveName + ".bmp"
                bigname = Installation_Path + "Screenshots\Full Sky Themes\" + ActiveName + ".bmp"
            Case 1
                smallname = Installation_Path + "Screenshots\3D Cloud Themes\" + ActiveName + ".bmp"
                bigname = Installation_Path + "Screenshots\3D Cloud Themes\" + ActiveName + ".bmp"
            Case 2
                smallname = Installation_Path + "Screenshots\Cirrus Cloud Themes\" + ActiveName + ".bmp"
                bigname = Installation_Path + "Screenshots\Cirrus Cloud Themes\" + ActiveName + ".bmp"
            Case 3
                smallname = Installation_Path + "Screenshots\Color Themes\" + ActiveName + ".bmp"
                bigname = Installation_Path + "Screenshots\Color Themes\" + ActiveName + ".bmp"
            Case 4
                smallname = Installation_Path + "Screenshots\Environment Themes\" + ActiveName + ".bmp"
                bigname = Installation_Path + "Screenshots\Environment Themes\" + ActiveName + ".bmp"
            Case 5
                smallname = Installation_Path + "Screenshots\Clouds\Map\" + ActiveName + ".bmp"
                ' In groups 5 to 8 the fallback is a fixed .bmp file path. It does not go through
                ' get_jpgorbmp, so a .jpg texture is never found for these groups.
                bigname = Installation_Path + "Textures\Clouds\Map\" + ActiveName + ".bmp"
            Case 6
                smallname = Installation_Path + "Screenshots\Clouds\Stratus\" + ActiveName + ".bmp"
                bigname = Installation_Path + "Textures\Clouds\Stratus\" + ActiveName + ".bmp"
            Case 7
                smallname = Installation_Path + "Screenshots\Clouds\Wispy\" + ActiveName + ".bmp"
                bigname = Installation_Path + "Textures\Clouds\Wispy\" + ActiveName + ".bmp"
            Case 8
                smallname = Installation_Path + "Screenshots\Clouds\Solid Cumulus\" + ActiveName + ".bmp"
                bigname = Installation_Path + "Textures\Clouds\Solid Cumulus\" + ActiveName + ".bmp"
            Case 9
                smallname = Installation_Path + "Screenshots\Clouds\Cirrus FEW\" + ActiveName + ".bmp"
                ' From here on, the fallback folder is named after the theme. get_jpgorbmp returns
                ' whichever image it finds inside that folder, or "" when there is none.
                bigname = get_jpgorbmp(Installation_Path + "Textures\Clouds\Cirrus Clouds\FEW\" + ActiveName)
            Case 10
                smallname = Installation_Path + "Screenshots\Clouds\Cirrus SCT\" + ActiveName + ".bmp"
                bigname = get_jpgorbmp(Installation_Path + "Textures\Clouds\Cirrus Clouds\SCT\" + ActiveName)
            Case 11
                smallname = Installation_Path + "Screenshots\Clouds\Cirrus BKN\" + ActiveName + ".bmp"
                bigname = get_jpgorbmp(Installation_Path + "Textures\Clouds\Cirrus Clouds\BKN\" + ActiveName)
            Case 12
                smallname = Installation_Path + "Screenshots\Clouds\Cirrus OVC\" + ActiveName + ".bmp"
                bigname = get_jpgorbmp(Installation_Path + "Textures\Clouds\Cirrus Clouds\OVC\" + ActiveName)
            Case 13
                ' Each Case is its own block scope, so the name1 and name2 declarations in cases
                ' 13, 14 and 15 do not clash.
                Dim name1 As String
                Dim name2 As String
                ' Names in groups 13–15 must contain " - ". InStr is 1-based: for "Foo - Bar" it
                ' returns 4, giving name1 "Foo" (Substring(0, 3)) and name2 "Bar" (Substring(6)).
                ' This split runs before the Try, so a name without " - " throws to the caller.
                name1 = ActiveName.Substring(0, InStr(ActiveName, " - ") - 1)
                ' The split happens at the first " - " only. "A - B - C" gives name1 "A" and name2
                ' "B - C", so the texture folder becomes A\B - C.
                name2 = ActiveName.Substring(InStr(ActiveName, " - ") + 2)
                ' The thumbnail keeps the whole "left - right" name as its file name. Only the
                ' texture fallback uses the split parts as folders.
                smallname = Installation_Path + "Screenshots\Color\Dawn\" + ActiveName + ".bmp"
                ' The left part of the name is a folder and the right part a subfolder; the
                ' texture file inside it is picked by get_jpgorbmp.
                bigname = get_jpgorbmp(Installation_Path + "Textures\Color\Dawn\" + name1 + "\" + name2)
            Case 14
                Dim name1 As String
                Dim name2 As String
                name1 = ActiveName.Substring(0, InStr(ActiveName, " - ") - 1)
                name2 = ActiveName.Substring(InStr(ActiveName, " - ") + 2)
                smallname = Installation_Path + "Screenshots\Color\Day\" + ActiveName + ".bmp"
                bigname = get_jpgorbmp(Installation_Path + "Textures\Color\Day\" + name1 + "\" + name2)
            Case 15
                Dim name1 As String
                Dim name2 As String
                name1 = ActiveName.Substring(0, InStr(ActiveName, " - ") - 1)
                name2 = ActiveName.Substring(InStr(ActiveName, " - ") + 2)
                smallname = Installation_Path + "Screenshots\Color\Dusk\" + ActiveName + ".bmp"
                bigname = get_jpgorbmp(Installation_Path + "Textures\Color\Dusk\" + name1 + "\" + name2)
            Case 16
                smallname = Installation_Path + "Screenshots\Color\Night\" + ActiveName + ".bmp"
                bigname = get_jpgorbmp(Installation_Path + "Textures\Color\Night\" + ActiveName)
            Case 17
                smallname = Installation_Path + "Screenshots\Environment\Sun\" + ActiveName + ".bmp"
                bigname = get_jpgorbmp(Installation_Path + "Textures\Environment\Sun\" + ActiveName)
            Case 18
                smallname = Installation_Path + "Screenshots\Environment\Moon\" + ActiveName + ".bmp"
                bigname = get_jpgorbmp(Installation_Path + "Textures\Environment\Moon\" + ActiveName)
            Case 19
                smallname = Installation_Path + "Screenshots\Environment\Haze\" + ActiveName + ".bmp"
                bigname = get_jpgorbmp(Installation_Path + "Textures\Environment\Haze\" + ActiveName)
            Case 20
                smallname = Installation_Path + "Screenshots\Environment\Haze\" + ActiveName + ".bmp"
                ' The thumbnail uses this group's own name, but the texture fallback comes from
                ' the Haze folder chosen for group 19.
                bigname = get_jpgorbmp(Installation_Path + "Textures\Environment\Haze\" + SelectionNames(19))
            Case 21
                smallname = Installation_Path + "Screenshots\Environment\Rain\" + ActiveName + ".bmp"
                bigname = get_jpgorbmp(Installation_Path + "Textures\Environment\Rain\" + ActiveName)
            Case 22
                smallname = Installation_Path + "Screenshots\Environment\Snow\" + ActiveName + ".bmp"
                bigname = get_jpgorbmp(Installation_Path + "Textures\Environment\Snow\" + ActiveName)
            Case 23
                smallname = Installation_Path + "Screenshots\Environment\Runway Lights\" + ActiveName + ".bmp"
                ' Groups 16 to 23 use the name directly as the texture folder, with no split. Only
                ' groups 13 to 15 need the " - " form.
                bigname = get_jpgorbmp(Installation_Path + "Textures\Environment\Runway Lights\" + ActiveName)
        End Select

        ' imagenum 0 is the large 300x216 masked preview; 1 to 9 are the 75x75 thumbnails bp1 to
        ' bp9. Any other value builds a thumbnail and assigns it nowhere.
        If imagenum = 0 Then
            Dim ssbmp As Bitmap
            Try
                ' The preview is always rebuilt at 300x216, whatever the source size, because
                ' DrawImage stretches the image to the target rectangle.
                Dim tb1 As New Bitmap(300, 216)
                Dim ginner As Graphics
                Dim jpgname As String
                ' Swaps the trailing "bmp" for "jpg"; a .jpg screenshot wins over the .bmp
                ' whenever Dir finds it.
                jpgname = smallname.Substring(0, Len(smallname) - 3) + "jpg"
                ' Random and Wx-Influenced entries have no per-theme screenshot, so fixed UI
                ' images stand in for them.
                If InStr(ActiveName, "Random") > 0 Or InStr(ActiveName, "Wx-Influenced") > 0 Then
                    ' For a "Random" in groups 13 to 15, ActiveName is now "S - Random" and still
                    ' contains "Random", so randomshot.bmp is drawn. The Color\...\S\Random folder
                    ' is tried only if that load throws. If a name contains both words, the
                    ' Wx-Influenced image is drawn because its assignment runs second.
                    If InStr(ActiveName, "Random") > 0 Then ssbmp = New Bitmap(drawing_path(Installation_Path + "UI_Resources\randomshot.bmp"))
                    If InStr(ActiveName, "Wx-Influenced") > 0 Then ssbmp = New Bitmap(drawing_path(Installation_Path + "UI_Resources\wxinfluenced.bmp"))
                    ginner = Graphics.FromImage(tb1)
                    ginner.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear
                    ginner.DrawImage(ssbmp, 0, 0, 300, 216)
                    ssbmp.Dispose()
                    PictureBox1.Image = tb1
                    ginner.Dispose()
                Else
                    ' Dir returns "" when no file matches, so the .bmp is loaded only when no .jpg
                    ' of the same name exists.
                    If Dir(jpgname) = "" Then
                        ' Any exception in this Try, including a missing or unreadable screenshot,
                        ' moves control to the Catch below. That Catch tries bigname instead.
                        ssbmp = New Bitmap(drawing_path(smallname))
                    Else
                        ssbmp = New Bitmap(drawing_path(jpgname))
                    End If
                    ginner = Graphics.FromImage(tb1)
                    ginner.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear
                    ginner.DrawImage(ssbmp, 0, 0, 300, 216)
                    ssbmp.Dispose()
                    PictureBox1.Image = tb1
                    ginner.Dispose()
                End If
            Catch eIV As Exception
                Try
                    Dim tbitmap As Bitmap
                    ' This second attempt uses the fallback path. For group 5 that is
                    ' Textures\Clouds\Map\<name>.bmp, and for group 9 onward it is whatever file
                    ' get_jpgorbmp picked.
                    tbitmap = New Bitmap(drawing_path(bigname))
                    Dim tb As New Bitmap(300, 216)
                    Dim g As Graphics
                    g = Graphics.FromImage(tb)
                    g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear
                    g.DrawImage(tbitmap, 0, 0, 300, 216)
                    PictureBox1.Image = tb
                    tbitmap.Dispose()
                    g.Dispose()
                Catch
                    Dim tbitmap As Bitmap
                    ' This last fallback has no Try around it. If noshot.bmp itself cannot be
                    ' loaded, the exception leaves this method before the masking step runs.
                    tbitmap = New Bitmap(drawing_path(Installation_Path + "UI_Resources\noshot.bmp"))
                    Dim tb As New Bitmap(300, 216)
                    Dim g As Graphics
                    g = Graphics.FromImage(tb)
                    g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear
                    g.DrawImage(tbitmap, 0, 0, 300, 216)
                    tbitmap.Dispose()
                    PictureBox1.Image = tb
                    g.Dispose()
                End Try
            End Try

            ' tb2 is the same bitmap object the PictureBox shows, so the pixel loop below edits
            ' the displayed image in place.
            tb2 = PictureBox1.Image

            ' Whichever of the three loads succeeded, PictureBox1.Image is a 300x216 bitmap at
            ' this point. That size is what the copy and the mask loop below depend on.
            Dim ts As Bitmap
            Dim gsave As Graphics
            ' Copies the image before masking, so tb2save keeps the unmasked pixels.
            ts = New Bitmap(300, 216)
            gsave = Graphics.FromImage(ts)
            gsave.DrawImage(tb2, 0, 0, 300, 216)
            gsave.Dispose()
            ' tb2 and tb2save are not declared in this method, so both remain set after the call:
            ' one holds the masked displayed image and the other the unmasked copy.
            tb2save = ts

            ' The mask must be at least 300x216, or GetPixel throws inside the loop.
            Dim maskbmp As New Bitmap(drawing_path(Installation_Path + "UI_Resources\ssmask.bmp"))
            ' Only indices 0–299 by 0–215 are used, matching the 300x216 bitmap.
            Dim z(300, 225) As Byte
            ' w, q and e receive the red, green and blue of the preview pixel. z receives the
            ' mask's blue.
            Dim w(300, 225) As Byte
            Dim q(300, 225) As Byte
            Dim e(300, 225) As Byte
            Dim y As Integer
            Dim x As Integer
            ' The loop covers 300 x 216 = 64,800 pixels. Each pixel is read from the mask and from
            ' the preview, then written back once.
            For y = 0 To 215
                For x = 0 To 299
                    Dim pixel As Color
                    ' The mask pixel at the same (x, y) as the preview pixel decides how much of
                    ' that preview pixel stays visible.
                    pixel = maskbmp.GetPixel(x, y)
                    z(x, y) = pixel.B
                    pixel = tb2.GetPixel(x, y)
                    w(x, y) = pixel.R
                    q(x, y) = pixel.G
                    e(x, y) = pixel.B
                    Dim pixelo As Color
                    ' The mask's blue channel becomes the alpha: blue 255 leaves a pixel opaque
                    ' and 0 makes it fully transparent. The mask's red and green are ignored.
                    pixelo = Color.FromArgb(z(x, y), w(x, y), q(x, y), e(x, y))
                    ' The preview pixel's own alpha is dropped. Only the mask's blue value sets
                    ' the alpha of the written pixel.
                    tb2.SetPixel(x, y, pixelo)
                Next
            Next
            PictureBox1.Image = tb2
            maskbmp.Dispose()
        Else
            ' The thumbnail branch skips the mask and the tb2save copy and only produces a 75x75
            ' image.
            Dim jpgname As String
            Dim tb As Bitmap
            Dim g As Graphics
            Dim previewimg As Image

            Try

                ' Same jpg-over-bmp preference and fallback chain as the large preview, scaled to
                ' 75x75 instead.
                jpgname = smallname.Substring(0, Len(smallname) - 3) + "jpg"
                ' A new 75x75 bitmap is made on every call, and it is later assigned to a button.
                ' Thumbnails do not share one bitmap.
                tb = New Bitmap(75, 75)
                Dim ssbmp As Bitmap
                If InStr(ActiveName, "Random") > 0 Or InStr(ActiveName, "Wx-Influenced") > 0 Then
                    ' The same trace as the large preview applies. A rewritten "S - Random" still
                    ' picks randomshot.bmp, and Wx-Influenced wins if both words appear.
                    If InStr(ActiveName, "Random") > 0 Then ssbmp = New Bitmap(drawing_path(Installation_Path + "UI_Resources\randomshot.bmp"))
                    If InStr(ActiveName, "Wx-Influenced") > 0 Then ssbmp = New Bitmap(drawing_path(Installation_Path + "UI_Resources\wxinfluenced.bmp"))
                    g = Graphics.FromImage(tb)
                    g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear
                    g.DrawImage(ssbmp, 0, 0, 75, 75)
                    previewimg = tb
                    ssbmp.Dispose()
                    g.Dispose()
                Else
                    If Dir(jpgname) = "" Then
                        ' A missing .bmp throws here, and control moves to the Catch below, which
                        ' tries the fallback.
                        ssbmp = New Bitmap(drawing_path(smallname))
                    Else
                        ssbmp = New Bitmap(drawing_path(jpgname))
                    End If
                    g = Graphics.FromImage(tb)
                    g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear
                    g.DrawImage(ssbmp, 0, 0, 75, 75)
                    previewimg = tb
                    ssbmp.Dispose()
                    g.Dispose()
                End If
            Catch eIV As Exception
                Try

                    Dim tbitmap As Bitmap
                    ' The second attempt uses bigname, like the large preview. In groups 9 to 23
                    ' this is the file chosen inside the theme's texture folder.
                    tbitmap = New Bitmap(drawing_path(bigname))
                    Dim tb2 As New Bitmap(75, 75)
                    Dim g2 As Graphics
                    g2 = Graphics.FromImage(tb2)
                    g2.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear
                    g2.DrawImage(tbitmap, 0, 0, 75, 75)
                    previewimg = tb2
                    tbitmap.Dispose()
                    g2.Dispose()

                Catch
                    Dim tbitmap As Bitmap
                    ' If noshot.bmp fails too, the exception propagates and no button image is
                    ' changed.
                    tbitmap = New Bitmap(drawing_path(Installation_Path + "UI_Resources\noshot.bmp"))
                    Dim tb3 As New Bitmap(75, 75)
                    Dim g3 As Graphics
                    g3 = Graphics.FromImage(tb3)
                    g3.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear
                    g3.DrawImage(tbitmap, 0, 0, 75, 75)
                    previewimg = tb3
                    tbitmap.Dispose()
                    g3.Dispose()
                End Try

            End Try

            ' By this point one of the three paths has set previewimg, because a failure in the
            ' final fallback would already have left the method. The button for imagenum shows the
            ' result.
            Select Case imagenum
                Case 1
                    bp1.Image = previewimg
                Case 2
                    bp2.Image = previewimg
                Case 3
                    bp3.Image = previewimg
                Case 4
                    bp4.Image = previewimg
                Case 5
                    bp5.Image = previewimg
                Case 6
                    bp6.Image = previewimg
                Case 7
                    bp7.Image = previewimg
                Case 8
                    bp8.Image = previewimg
                Case 9
                    bp9.Image = previewimg
            End Select
        End If
    End Sub

    ''' <summary>
    ''' filestr is a folder, not a file. Returns the path of the last .jpg the enumeration lists, or
    ''' else the last .bmp. Returns "" if the folder has neither or cannot be read.
    ''' </summary>
    Private Function get_jpgorbmp(ByVal filestr As String) As String
        ' A missing or unreadable folder makes GetFiles throw. The Catch turns that into ""
        ' instead of an exception.
        Try
            Dim di As IO.DirectoryInfo = New IO.DirectoryInfo(filestr)
            ' Only the folder's top level is searched, because GetFiles with a single pattern does
            ' not recurse into subfolders.
            Dim aryFi1 As IO.FileInfo() = di.GetFiles("*.jpg")
            Dim fi1 As IO.FileInfo
            ' filegot starts False. It records whether either loop found anything, which decides
            ' whether .bmp files are searched and whether "" is returned.
            Dim filegot As Boolean
            ' Each match overwrites the result, so when several files exist the last one listed
            ' wins.
            For Each fi1 In aryFi1
                ' The path is built from filestr as passed plus the file name, not from FullName,
                ' so a relative filestr stays relative.
                get_jpgorbmp = filestr + "\" + fi1.Name
                filegot = True
            Next
            If filegot = False Then
                ' This runs only when no .jpg was found, so a folder holding both types always
                ' yields a .jpg.
                di = New IO.DirectoryInfo(filestr)
                aryFi1 = di.GetFiles("*.bmp")
                For Each fi1 In aryFi1
                    get_jpgorbmp = filestr + "\" + fi1.Name
                    filegot = True
                Next
            End If
            ' Without this line the function would return Nothing, because a String function
            ' result starts as Nothing when no match assigns it.
            If filegot = False Then get_jpgorbmp = ""
        Catch
            get_jpgorbmp = ""
        End Try
    End Function

    ''' <summary>
    ''' Handles MouseDown for the 24 selection labels, lblSel0 to lblSel23. It maps the clicked
    ''' label to its group through TabIndex and opens that group's preview.
    ''' </summary>
    Private Sub handle_lblclick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSel13.MouseDown, lblSel11.MouseDown, lblSel10.MouseDown, lblSel9.MouseDown, lblSel8.MouseDown, lblSel7.MouseDown, lblSel6.MouseDown, lblSel5.MouseDown, lblSel4.MouseDown, lblSel3.MouseDown, lblSel2.MouseDown, lblSel12.MouseDown, lblSel0.MouseDown, lblSel1.MouseDown, lblSel23.MouseDown, lblSel21.MouseDown, lblSel22.MouseDown, lblSel20.MouseDown, lblSel19.MouseDown, lblSel18.MouseDown, lblSel17.MouseDown, lblSel16.MouseDown, lblSel15.MouseDown, lblSel14.MouseDown
        Dim preview_index As Integer
        ' The sender's TabIndex is read late-bound. Selection labels must have TabIndex 500 plus
        ' their group index, e.g. 513 for group 13.
        preview_index = sender.TabIndex
        ' The result goes to preview_from_selection unchecked. A label whose TabIndex breaks the
        ' 500-plus-group rule would set ThemeGroupIndex outside 0 to 23.
        preview_index = preview_index - 500
        ' Both mouse buttons act the same.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' A middle or other button matches neither If, so the press is ignored.
            preview_from_selection(preview_index)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            preview_from_selection(preview_index)
        End If
    End Sub

    ''' <summary>
    ''' Handles MouseDown for the 24 category labels, lblCat0 to lblCat23. It opens the Browse view
    ''' for the group given by the label's TabIndex.
    ''' </summary>
    Private Sub handle_catclick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblCat13.MouseDown, lblCat11.MouseDown, lblCat10.MouseDown, lblCat9.MouseDown, lblCat8.MouseDown, lblCat7.MouseDown, lblCat6.MouseDown, lblCat5.MouseDown, lblCat4.MouseDown, lblCat3.MouseDown, lblCat2.MouseDown, lblCat12.MouseDown, lblCat0.MouseDown, lblCat1.MouseDown, lblCat23.MouseDown, lblCat21.MouseDown, lblCat22.MouseDown, lblCat20.MouseDown, lblCat19.MouseDown, lblCat18.MouseDown, lblCat17.MouseDown, lblCat16.MouseDown, lblCat15.MouseDown, lblCat14.MouseDown
        Dim browse_index As Integer
        ' Category labels use TabIndex 600 plus their group index, e.g. 607 for group 7.
        browse_index = sender.TabIndex
        ' browse_from_selection sets ComboBox1.SelectedIndex to this value, so an index outside
        ' the combo box's range throws there.
        browse_index = browse_index - 600
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            browse_from_selection(browse_index)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            browse_from_selection(browse_index)
        End If
    End Sub

    ''' <summary>
    ''' Each blN button previews group N. The bl5 handler is bl5_Click in the Navigation part of the
    ''' class.
    ''' </summary>
    Private Sub bl0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bl0.Click
        preview_from_selection(0)
    End Sub

    Private Sub bl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bl1.Click
        preview_from_selection(1)
    End Sub

    Private Sub bl3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bl3.Click
        preview_from_selection(3)
    End Sub

    Private Sub bl4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bl4.Click
        preview_from_selection(4)
    End Sub

    Private Sub bl6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bl6.Click
        preview_from_selection(6)
    End Sub

    Private Sub bl7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bl7.Click
        preview_from_selection(7)
    End Sub

    Private Sub bl8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bl8.Click
        preview_from_selection(8)
    End Sub

    Private Sub bl9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bl9.Click
        preview_from_selection(9)
    End Sub

    Private Sub bl10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bl10.Click
        preview_from_selection(10)
    End Sub

    Private Sub bl11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bl11.Click
        preview_from_selection(11)
    End Sub

    Private Sub bl12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bl12.Click
        preview_from_selection(12)
    End Sub

    Private Sub bl13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bl13.Click
        preview_from_selection(13)
    End Sub

    Private Sub bl14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bl14.Click
        preview_from_selection(14)
    End Sub

    Private Sub bl15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bl15.Click
        preview_from_selection(15)
    End Sub

    Private Sub bl16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bl16.Click
        preview_from_selection(16)
    End Sub

    Private Sub bl17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bl17.Click
        preview_from_selection(17)
    End Sub

    Private Sub bl18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bl18.Click
        preview_from_selection(18)
    End Sub

    Private Sub bl19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bl19.Click
        preview_from_selection(19)
    End Sub

    Private Sub bl20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bl20.Click
        preview_from_selection(20)
    End Sub

    Private Sub bl21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bl21.Click
        preview_from_selection(21)
    End Sub

    Private Sub bl22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bl22.Click
        preview_from_selection(22)
    End Sub

    Private Sub bl23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bl23.Click
        preview_from_selection(23)
    End Sub

    ''' <summary>
    ''' This event also fires when browse_from_selection assigns a new SelectedIndex. There,
    ''' fetch_pagenum runs only after that assignment, so the page reset here does not overwrite the
    ''' page that fetch_pagenum finds. Assigning the index that is already selected does not fire
    ''' the event.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ThemeGroupIndex = ComboBox1.SelectedIndex
        ' Page 0 is the same reset value that small_inc and small_dec use when the group changes.
        CurrentPageNum = 0
        Preview_Refresh()
        Browser_Refresh()
    End Sub

    Private Sub bn1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bn1.Click
        ' The label and the picture of the same slot both store the label text as the selection
        ' for the current group.
        SelectionNames(ThemeGroupIndex) = bn1.Text
        ' Records that the selection came from a browser slot, set before Preview_Refresh runs.
        groupspec = True
        Preview_Refresh()
    End Sub

    ''' <summary>
    ''' bp3's handler is in the Navigation part. Each bpN here stores the text of its matching bnN
    ''' label, because the picture itself carries no name.
    ''' </summary>
    Private Sub bp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bp1.Click
        SelectionNames(ThemeGroupIndex) = bn1.Text
        groupspec = True
        Preview_Refresh()
    End Sub

    Private Sub bp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bp2.Click
        SelectionNames(ThemeGroupIndex) = bn2.Text
        groupspec = True
        Preview_Refresh()
    End Sub

    Private Sub bn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn2.Click
        SelectionNames(ThemeGroupIndex) = bn2.Text
        groupspec = True
        Preview_Refresh()
    End Sub

    Private Sub bn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn3.Click
        SelectionNames(ThemeGroupIndex) = bn3.Text
        groupspec = True
        Preview_Refresh()
    End Sub

    Private Sub bp4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bp4.Click
        SelectionNames(ThemeGroupIndex) = bn4.Text
        groupspec = True
        Preview_Refresh()
    End Sub

    Private Sub bn4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn4.Click
        SelectionNames(ThemeGroupIndex) = bn4.Text
        groupspec = True
        Preview_Refresh()
    End Sub

    Private Sub bp5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bp5.Click
        SelectionNames(ThemeGroupIndex) = bn5.Text
        groupspec = True
        Preview_Refresh()
    End Sub

    Private Sub bn5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn5.Click
        SelectionNames(ThemeGroupIndex) = bn5.Text
        groupspec = True
        Preview_Refresh()
    End Sub

    Private Sub bp6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bp6.Click
        SelectionNames(ThemeGroupIndex) = bn6.Text
        groupspec = True
        Preview_Refresh()
    End Sub

    Private Sub bn6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn6.Click
        SelectionNames(ThemeGroupIndex) = bn6.Text
        groupspec = True
        Preview_Refresh()
    End Sub

    Private Sub bp7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bp7.Click
        SelectionNames(ThemeGroupIndex) = bn7.Text
        groupspec = True
        Preview_Refresh()
    End Sub

    Private Sub bn7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn7.Click
        SelectionNames(ThemeGroupIndex) = bn7.Text
        groupspec = True
        Preview_Refresh()
    End Sub

    Private Sub bp8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bp8.Click
        SelectionNames(ThemeGroupIndex) = bn8.Text
        groupspec = True
        Preview_Refresh()
    End Sub

    Private Sub bn8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn8.Click
        SelectionNames(ThemeGroupIndex) = bn8.Text
        groupspec = True
        Preview_Refresh()
    End Sub

    Private Sub bp9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bp9.Click
        SelectionNames(ThemeGroupIndex) = bn9.Text
        groupspec = True
        Preview_Refresh()
    End Sub

    Private Sub bn9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn9.Click
        SelectionNames(ThemeGroupIndex) = bn9.Text
        groupspec = True
        Preview_Refresh()
    End Sub

    ''' <summary>
    ''' Goes to page 1, while a group change resets to 0. Both values are passed to Browser_Refresh.
    ''' </summary>
    Private Sub btnBfirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBfirst.Click
        CurrentPageNum = 1
        Browser_Refresh()
    End Sub

    Private Sub btnBdec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBdec.Click
        ' The value is not clamped here. From page 1 it becomes 0, and from 0 it becomes -1, and
        ' Browser_Refresh receives it as is.
        CurrentPageNum = CurrentPageNum - 1
        Browser_Refresh()
    End Sub

    Private Sub btnBinc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBinc.Click
        ' There is no upper bound here either. Pressing past the last page passes NumberofPages +
        ' 1 to Browser_Refresh.
        CurrentPageNum = CurrentPageNum + 1
        Browser_Refresh()
    End Sub

    Private Sub btnBlast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBlast.Click
        ' NumberofPages is whatever getpageselections last set. fetch_pagenum, for example,
        ' updates it while it scans pages.
        CurrentPageNum = NumberofPages
        Browser_Refresh()
    End Sub

    ''' <summary>
    ''' Each bbN button opens the Browse view for group N. The bb5 handler is bb5_Click in the
    ''' Navigation part of the class.
    ''' </summary>
    Private Sub bb0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb0.Click
        browse_from_selection(0)
    End Sub
    Private Sub bb1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb1.Click
        browse_from_selection(1)
    End Sub

    Private Sub bb3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb3.Click
        browse_from_selection(3)
    End Sub

    Private Sub bb13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb13.Click
        browse_from_selection(13)
    End Sub

    Private Sub bb4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb4.Click
        browse_from_selection(4)
    End Sub

    Private Sub bb6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb6.Click
        browse_from_selection(6)
    End Sub

    Private Sub bb7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb7.Click
        browse_from_selection(7)
    End Sub

    Private Sub bb8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb8.Click
        browse_from_selection(8)
    End Sub

    Private Sub bb9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb9.Click
        browse_from_selection(9)
    End Sub

    Private Sub bb10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb10.Click
        browse_from_selection(10)
    End Sub

    Private Sub bb11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb11.Click
        browse_from_selection(11)
    End Sub

    Private Sub bb12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb12.Click
        browse_from_selection(12)
    End Sub

    Private Sub bb14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb14.Click
        browse_from_selection(14)
    End Sub

    Private Sub bb15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb15.Click
        browse_from_selection(15)
    End Sub

    Private Sub bb16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb16.Click
        browse_from_selection(16)
    End Sub

    Private Sub bb17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb17.Click
        browse_from_selection(17)
    End Sub

    Private Sub bb18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb18.Click
        browse_from_selection(18)
    End Sub

    Private Sub bb19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb19.Click
        browse_from_selection(19)
    End Sub

    Private Sub bb20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb20.Click
        browse_from_selection(20)
    End Sub

    Private Sub bb21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb21.Click
        browse_from_selection(21)
    End Sub

    Private Sub bb22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb22.Click
        browse_from_selection(22)
    End Sub

    Private Sub bb23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb23.Click
        browse_from_selection(23)
    End Sub

    Private Sub bb2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb2.Click
        browse_from_selection(2)
    End Sub

    Private Sub bl2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bl2.Click
        preview_from_selection(2)
    End Sub

    ''' <summary>
    ''' Opens the properties panel with a grow animation over the ThemeGroup panel, then restores
    ''' its designed size.
    ''' </summary>
    Private Sub prop_butact()
        ' The panel opens exactly over the group panel, so its top-left corner follows wherever
        ' ThemeGroup currently is.
        proppanel.Location = ThemeGroup.Location
        Dim smallSize As New Size
        smallSize.Width = 10
        smallSize.Height = 10
        ' The designed size must be captured before shrinking, because it is the size restored at
        ' the end.
        Dim activesize As Size = proppanel.Size
        proppanel.Size = smallSize
        proppanel.Visible = True
        proppanel.BringToFront()
        proppanel.Refresh()
        ' prop_action runs once the panel is visible at 10x10, before any growth.
        prop_action()
        ' Growth stops as soon as either side reaches 60% of the designed size. A designed height
        ' of 300 grows through 14, 20, 28, 39, 55, 77, 108, 151 and 211, then jumps to 300.
        Do While proppanel.Size.Height < activesize.Height * 0.6 And proppanel.Size.Width < activesize.Width * 0.6
            ' Size fields are Integer, so each 1.4x step is rounded: 19.6 becomes 20 and 39.2
            ' becomes 39.
            smallSize.Width = smallSize.Width * 1.4
            smallSize.Height = smallSize.Height * 1.4
            proppanel.Size = smallSize
            ' Refresh paints each step synchronously; the loop never yields to the message loop,
            ' so without it only the final size would show.
            proppanel.Refresh()
        Loop
        ' Putting back the designed size matters beyond this panel. save_butact reads
        ' proppanel.Size as its own target, so a proppanel left at 211 pixels high would make the
        ' save panel open at that size too.
        proppanel.Size = activesize
        proppanel.Refresh()
    End Sub

End Class
