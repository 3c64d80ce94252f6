' Builds one cloud texture file with a chain of mipmap levels. Four textures are picked from the
' user's selections. The first supplies the colour of every level. The other three are cut into
' horizontal bands to form a composite, and the composite's blue channel becomes each level's
' alpha. Each level is first written to its own temporary mip file. The method then writes a BMP
' header and a second header into the output file, appends the raw pixel bytes of the chosen
' levels one after another, and deletes the temporary files.
Partial Public Class Form_Main

    ''' <summary>
    ''' dxt3option chooses DXT3-compressed levels instead of plain 32-bit ones. resoption sets the
    ''' largest stored level: 1, 2, 3 and 4 give 512, 256, 128 and 64 pixels, and only those four
    ''' values match the Select Case blocks below. The result is written to
    ''' Work\Texture\cumulus01.bmp under Installation_Path.
    ''' </summary>
    Private Sub create_cloudfile(ByVal dxt3option As Boolean, ByVal resoption As Integer)
        Try
            'This function is used to create the actual texture file which will be deployed later in the game...
            'Get the bitmap sources
            Dim texsource As Bitmap
            Dim texsource1 As Bitmap
            Dim texsource2 As Bitmap
            Dim texsource3 As Bitmap
            Dim strTexturelocation As String
            ' Selection slots 5 to 8 each give one texture. When a slot holds "Random" or "*", the
            ' name in SelectionNames is used in its place.
            If ActualSelections(5) = "Random" Or ActualSelections(5) = "*" Then
                strTexturelocation = fetch_folder("ITEM", SelectionNames(5), 5)
            Else
                strTexturelocation = fetch_folder("ITEM", ActualSelections(5), 5)
            End If
            Dim strTexturelocation1 As String
            If ActualSelections(6) = "Random" Or ActualSelections(6) = "*" Then
                strTexturelocation1 = fetch_folder("ITEM", SelectionNames(6), 6)
            Else
                strTexturelocation1 = fetch_folder("ITEM", ActualSelections(6), 6)
            End If
            Dim strTexturelocation2 As String
            If ActualSelections(7) = "Random" Or ActualSelections(7) = "*" Then
                strTexturelocation2 = fetch_folder("ITEM", SelectionNames(7), 7)
            Else
                strTexturelocation2 = fetch_folder("ITEM", ActualSelections(7), 7)
            End If
            Dim strTexturelocation3 As String
            If ActualSelections(8) = "Random" Or ActualSelections(8) = "*" Then
                strTexturelocation3 = fetch_folder("ITEM", SelectionNames(8), 8)
            Else
                strTexturelocation3 = fetch_folder("ITEM", ActualSelections(8), 8)
            End If


            ' texsource gives the colour of every level. texsource1 to texsource3 are used only to
            ' build the alpha composite in fourthbmp2.
            texsource = New Bitmap(drawing_path(strTexturelocation))
            texsource1 = New Bitmap(drawing_path(strTexturelocation1))
            texsource2 = New Bitmap(drawing_path(strTexturelocation2))
            texsource3 = New Bitmap(drawing_path(strTexturelocation3))
            'Create the bitmaps
            Dim mybmp2 As New Bitmap(512, 512, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            Dim twobmp2 As New Bitmap(512, 512)
            Dim threebmp2 As New Bitmap(512, 512) 'This is used to create the transparency layer
            Dim fourthbmp2 As New Bitmap(512, 512) 'this is the layer the texture images are combined in, used for the cumulus layer
            Dim fifthbmp2 As New Bitmap(512, 512)
            Dim evenlayer As New Bitmap(512, 512, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            Dim graphics_object21 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(mybmp2)
            'These 4 lines below load the 4 texture images into the texture files and copy them to the layer object.
            graphics_object21.DrawImage(texsource, 0, 0, 512, 512)
            Dim graphics_object22 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(twobmp2)
            Dim graphics_object23 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(threebmp2)
            Dim graphics_object25 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(fifthbmp2)
            graphics_object22.DrawImage(texsource1, 0, 0, 512, 512)
            graphics_object23.DrawImage(texsource2, 0, 0, 512, 512)
            graphics_object25.DrawImage(texsource3, 0, 0, 512, 512)
            Dim graphics_object24 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(fourthbmp2)
            'The 4 lines below determine the rectangle with and height then the area of the bitmap each layer covers , then the area of the texture image we are going to display in that quadrant.
            'And we draw the section of texture image into the quadrant of the transparency bitmap
            Dim objoffsetrectangle As Rectangle = New Rectangle(0, 0, 512, 128)
            Dim texsourcerectangle As Rectangle = New Rectangle(0, 0, 512, 128)
            Dim objoffsetrectangle1 As Rectangle = New Rectangle(0, 128, 512, 256)
            Dim texsourcerectangle1 As Rectangle = New Rectangle(0, 128, 512, 256)
            'This makes an empty clear space in the trans layer which would normally be left as terrain texture
            Dim objoffsetrectangle3 As Rectangle = New Rectangle(0, 256, 512, 256 + 256)
            Dim texsourcerectangle3 As Rectangle = New Rectangle(0, 256, 512, 256 + 256)

            ' With x at 384 and a width of 512, the band is clipped to columns 384 to 511 of rows
            ' 0 to 127. It overwrites that corner of the twobmp2 band.
            Dim objoffsetrectangle2 As Rectangle = New Rectangle(384, 0, 512, 128)
            Dim texsourcerectangle2 As Rectangle = New Rectangle(384, 0, 512, 128)


            ' This draw comes last, so it overwrites the fifthbmp2 band in columns 0 to 255, rows
            ' 256 to 383, with threebmp2. Changing the order of these draws changes the composite.
            Dim objoffsetrectangle4 As Rectangle = New Rectangle(0, 256, 256, 128)
            Dim texsourcerectangle4 As Rectangle = New Rectangle(0, 256, 256, 128)
            Dim myunit As GraphicsUnit = GraphicsUnit.Pixel
            graphics_object24.DrawImage(twobmp2, objoffsetrectangle, texsourcerectangle, myunit)
            graphics_object24.DrawImage(threebmp2, objoffsetrectangle1, texsourcerectangle1, myunit)
            graphics_object24.DrawImage(fifthbmp2, objoffsetrectangle2, texsourcerectangle2, myunit)
            graphics_object24.DrawImage(fifthbmp2, objoffsetrectangle3, texsourcerectangle3, myunit)
            graphics_object24.DrawImage(threebmp2, objoffsetrectangle4, texsourcerectangle4, myunit)


            'This section creates the the mip layers by resizing the texture and writing the mip layers to disk.
            Dim bitmaparray(11) As System.Drawing.Bitmap
            bitmaparray(1) = New Bitmap(512, 512, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            bitmaparray(2) = New Bitmap(256, 256, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            bitmaparray(3) = New Bitmap(128, 128, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            bitmaparray(4) = New Bitmap(64, 64, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            bitmaparray(5) = New Bitmap(32, 32, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            bitmaparray(6) = New Bitmap(16, 16, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            bitmaparray(7) = New Bitmap(8, 8, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            bitmaparray(8) = New Bitmap(4, 4, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            bitmaparray(9) = New Bitmap(2, 2, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            bitmaparray(10) = New Bitmap(1, 1, System.Drawing.Imaging.PixelFormat.Format32bppArgb)

            ' basepow2 is halved before it is first used. Pass 1 works at 512, pass 2 at 256, and
            ' so on down to 1 on pass 10. The pixel loops below depend on basepow2 equalling the
            ' size of bitmaparray(loopcounter).
            Dim basepow2 As Integer = 1024
            Dim loopcounter As Integer = 1
            Dim bmptoDXT3 As Bitmap
            Dim grfx As Graphics
            Dim x, y1 As Integer
            While loopcounter <= 10
                bmptoDXT3 = Nothing
                grfx = Graphics.FromImage(bitmaparray(loopcounter))
                grfx.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear
                ' texsource is scaled straight into each level's size rather than from the
                ' previous level.
                grfx.DrawImage(texsource, 0, 0, bitmaparray(loopcounter).Size.Width, bitmaparray(loopcounter).Size.Height)
                grfx.Dispose()
                basepow2 = basepow2 / 2
                bmptoDXT3 = New Bitmap(basepow2, basepow2)
                Dim graphics_object2 As Graphics = Graphics.FromImage(bmptoDXT3)
                graphics_object2.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear
                ' The composite is scaled to the same size as the colour level so the two can be
                ' combined pixel by pixel.
                graphics_object2.DrawImage(fourthbmp2, 0, 0, basepow2, basepow2)
                graphics_object2.Dispose()
                'Break the half bitmap into the 4 bytes for each pixel color and save them
                Dim thealpha(basepow2, basepow2) As Byte
                Dim thered(basepow2, basepow2) As Byte
                Dim thegreen(basepow2, basepow2) As Byte
                Dim theblue(basepow2, basepow2) As Byte
                Dim thecolor As System.Drawing.Color
                For y1 = 0 To basepow2 - 1
                    For x = 0 To basepow2 - 1
                        thecolor = bmptoDXT3.GetPixel(x, y1)
                        ' The composite's blue channel becomes the alpha value. Bright blue in the
                        ' band textures gives opaque cloud, and dark gives clear.
                        thealpha(x, y1) = thecolor.B
                    Next
                Next
                For y1 = 0 To basepow2 - 1
                    For x = 0 To basepow2 - 1
                        thecolor = bitmaparray(loopcounter).GetPixel(x, y1)
                        thered(x, y1) = thecolor.R
                        thegreen(x, y1) = thecolor.G
                        theblue(x, y1) = thecolor.B
                    Next
                Next
                For y1 = 0 To basepow2 - 1
                    For x = 0 To basepow2 - 1
                        ' The colour comes from texsource and the alpha from the composite.
                        ' SetPixel writes the result back into the level bitmap that gets saved.
                        thecolor = System.Drawing.Color.FromArgb(thealpha(x, y1), thered(x, y1), thegreen(x, y1), theblue(x, y1))
                        bitmaparray(loopcounter).SetPixel(x, y1, thecolor)
                    Next
                Next
                ' Any stale mip file from an earlier run is removed before this level is written.
                If Dir(Installation_Path & "Work\mip" & loopcounter.ToString("d") & ".bmp") <> "" Then
                    Kill(Installation_Path & "Work\mip" & loopcounter.ToString("d") & ".bmp")
                End If
                ' DXT3 output is made only for levels 1 to 8, which are 512 down to 4 pixels.
                ' Levels 9 and 10 are always saved as plain BMP. On the DXT3 path they are not
                ' read back, because ttlmp is reduced by 2 below.
                If dxt3option = True And loopcounter < 9 Then
                    ' Under Mono a bitmap that a Graphics has drawn on is not flipped; a copy is.
                    bitmaparray(loopcounter) = bitmaparray(loopcounter).Clone()
                    bitmaparray(loopcounter).RotateFlip(RotateFlipType.RotateNoneFlipY)
                    'this should be function call to the assembly which saves as an XBMP DXT3 and then a BMP as well.
                    SaveDXT3asXBMP(bitmaparray(loopcounter), bmptoDXT3, Installation_Path & "Work\mip" & loopcounter.ToString("d") & ".bmp")
                Else
                    ' The same mip file name is used on both paths. The copy loop below then reads
                    ' raw bytes from a fixed offset in it.
                    bitmaparray(loopcounter).Save(drawing_path(Installation_Path & "Work\mip" & loopcounter.ToString("d") & ".bmp"), System.Drawing.Imaging.ImageFormat.Bmp)
                End If
                bmptoDXT3.Dispose()
                loopcounter += 1
            End While

            'Create and write file
            'Write Header to file
            Dim bmpheader As bmclass.bms_new
            ' These are the standard BMP file-type signature bytes.
            bmpheader.bfType1 = 66
            bmpheader.bfType2 = 77
            Dim TotalMipPicSize As Integer
            Dim MipSize As Integer
            ' MipSize is the byte size of the largest stored level. For 32-bit that is width ×
            ' width × 4, and DXT3 is a quarter of that, one byte per pixel. Example: resoption 2
            ' is 256 × 256 × 4 = 262144, or 65536 with DXT3.
            Select Case resoption
                Case 1
                    If dxt3option = True Then
                        MipSize = 262144
                    Else
                        MipSize = 1048576
                    End If

                Case 2
                    If dxt3option = True Then
                        MipSize = 65536
                    Else
                        MipSize = 262144
                    End If

                Case 3
                    If dxt3option = True Then
                        MipSize = 16384
                    Else
                        MipSize = 65536
                    End If

                Case 4
                    If dxt3option = True Then
                        MipSize = 4096
                    Else
                        MipSize = 16384
                    End If

            End Select
            TotalMipPicSize = 0
            Dim ttlmp As Integer
            ' ttlmp counts the levels stored, from resoption up to level 10. DXT3 stops at level
            ' 8. Example: resoption 3 with DXT3 gives 10 - 3 + 1 - 2 = 6 levels, numbers 3 to 8.
            ttlmp = 10 - resoption + 1
            If dxt3option = True Then 'dxt 3 offset/cumulus storage is 9-14 mips..
                ttlmp = ttlmp - 2
            End If
            Dim sizeholder As Integer = MipSize
            ' Each level is a quarter of the one above, so the first term is MipSize and each
            ' later one divides by 4. For resoption 1 without DXT3 this is 1048576 + 262144 + … +
            ' 4 = 1398100.
            For count7 As Integer = resoption To ttlmp + resoption - 1
                If count7 <> resoption Then
                    sizeholder = sizeholder / 4
                End If
                TotalMipPicSize = TotalMipPicSize + sizeholder
            Next
            ' 74 header bytes come before the pixel data: 54 for bmpheader and 20 for fs70header, matching
            ' the FilePut positions 1, 55 and 75 below. With resoption 1 and DXT3 the data is
            ' 262144 + 65536 + 16384 + 4096 + 1024 + 256 + 64 + 16 = 349520 bytes.
            bmpheader.bfSize = TotalMipPicSize + 74
            bmpheader.bfOffSet = 74
            bmpheader.biSize = 40
            ' The header size must match the largest stored level, which is the first one copied
            ' in the loop below.
            Select Case resoption
                Case 1
                    bmpheader.biWidth = 512
                    bmpheader.biHeight = 512
                Case 2
                    bmpheader.biWidth = 256
                    bmpheader.biHeight = 256
                Case 3
                    bmpheader.biWidth = 128
                    bmpheader.biHeight = 128
                Case 4
                    bmpheader.biWidth = 64
                    bmpheader.biHeight = 64
            End Select
            bmpheader.biPlanes = 1
            If dxt3option = True Then
                bmpheader.biBitCount = 16
                bmpheader.biCompression = 861165636
                bmpheader.biSizeImage = bmpheader.bfSize - 74
            Else
                ' This value is overwritten on the next line, so only bfSize - 74 is kept.
                bmpheader.biSizeImage = 16
                bmpheader.biSizeImage = bmpheader.bfSize - 74
                bmpheader.biBitCount = 32
            End If

            Dim fs70header As bmclass.bms_FS70
            fs70header.ID1 = 70
            fs70header.ID2 = 83
            fs70header.ID3 = 55
            fs70header.ID4 = 48
            fs70header.HeaderLength = 20
            fs70header.imagesize = 1024
            ' Example: resoption 1 with DXT3 stores 8 levels, so Mipcount is 7. imagesize stays
            ' 1024 for every resoption.
            fs70header.Mipcount = ttlmp - 1
            Dim fileoffset As Integer
            ' FileGet positions are 1-based. 55 skips the first 54 bytes of a plain mip file, and
            ' 129 skips the first 128 bytes of a file written by SaveDXT3asXBMP. Everything after
            ' that offset is taken as pixel data.
            If dxt3option Then
                fileoffset = 129
            Else
                fileoffset = 55
            End If
            Dim fileoffset2 As Integer
            Dim filenumber As Integer
            Dim inputmip As Integer
            Dim MipPicSize As Integer
            ' Deleting the old output first means no bytes from a longer earlier file are left
            ' past the new end.
            filenumber = FreeFile()
            If Dir(Installation_Path & "Work\Texture\cumulus01.bmp") <> "" Then
                Kill(Installation_Path & "Work\Texture\cumulus01.bmp")
            End If
            FileOpen(filenumber, Installation_Path & "Work\Texture\cumulus01.bmp", OpenMode.Binary)

            'write the header info to the file number.
            FilePut(filenumber, bmpheader, 1)
            FilePut(filenumber, fs70header, 55)
            ' 75 is the first byte after the 74 header bytes. Each copied level moves this forward
            ' by its size, so the levels sit back to back with no padding.
            fileoffset2 = 75
            For count2 As Integer = resoption To ttlmp + resoption - 1
                inputmip = FreeFile()
                FileOpen(inputmip, Installation_Path & "Work\mip" & count2.ToString("d") & ".bmp", OpenMode.Binary)
                ' These are the 32-bit byte sizes of levels 1 to 10, width × width × 4. They are
                ' divided by 4 for DXT3. Example: level 3 is 128 pixels, so 65536 bytes, or 16384
                ' with DXT3.
                Select Case count2
                    Case 1
                        MipPicSize = 1048576
                    Case 2
                        MipPicSize = 262144
                    Case 3
                        MipPicSize = 65536
                    Case 4
                        MipPicSize = 16384
                    Case 5
                        MipPicSize = 4096
                    Case 6
                        MipPicSize = 1024
                    Case 7
                        MipPicSize = 256
                    Case 8
                        MipPicSize = 64
                    Case 9
                        MipPicSize = 16
                    Case 10
                        MipPicSize = 4
                End Select
                If dxt3option Then
                    MipPicSize = MipPicSize / 4
                End If
                Dim tempPicBuff(MipPicSize - 1) As Byte
                ' The buffer size sets how many bytes FileGet reads. After the last level the
                ' write position reaches bfSize + 1.
                FileGet(inputmip, tempPicBuff, fileoffset)
                FilePut(filenumber, tempPicBuff, fileoffset2)
                FileClose(inputmip)
                fileoffset2 = fileoffset2 + MipPicSize
            Next
            FileClose(filenumber)
            ' All ten temporary files are removed. This includes levels below resoption, which are
            ' always generated but never copied.
            For count3 As Integer = 1 To 10
                If Dir(Installation_Path & "Work\mip" & count3.ToString("d") & ".bmp") <> "" Then
                    Kill(Installation_Path & "Work\mip" & count3.ToString("d") & ".bmp")
                End If
            Next
        Catch ex As Exception
            ' Any failure in loading, drawing or file access ends up here. The error is shown in a
            ' message box and is not rethrown.
            MsgBox("Error during submit... there is a problem with this selection set... " & ex.Message)
        End Try

    End Sub
End Class
