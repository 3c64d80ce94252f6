' Fills the shared SelectionList table with theme and texture names scanned from the installation
' folders, then starts the form from saved settings. JALVOTRO_Load reads the install path from the
' registry and applies jalvotro.ini to fields and controls. It then finds or asks for the FS9
' folder, backs up textures if no backup exists, and loads the current theme. Installation_Path
' must be set before build_selection_list runs, because every scanned path is built from it. After
' sorting, position 1 of each row becomes that row's default in SelectionNames, which is then
' copied into ActualSelections. When the command line begins with -AUTO or -CIRRUS, the theme is
' submitted and the program ends without showing the form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.io

Partial Public Class Form_Main

    'Builds Theme listings...
    Overloads Sub build_selection_list()
        ' Fills rows 0 to 23 of SelectionList from the installation folders. Each row is a list of
        ' names stored from position 1 up, because the counter is incremented before each store.
        ' Rows 0 to 8 list file names without their extension, and the later rows list subfolder
        ' names. Rows 5 to 23 also get a "_Random" entry after their last name. All rows are then
        ' sorted, and the leading underscore is stripped at the end. The sort reads positions 0 to
        ' 500, so each list has to fit within position 500.
        Dim cnt As Integer

        Dim DirInfo As DirectoryInfo
        Dim FileInfo() As FileInfo
        Dim FInfo As FileInfo
        Dim SubDirInfo() As DirectoryInfo
        Dim SInfo As DirectoryInfo

        'Load THEMES list...
        Dim txt As String
        ' Row 0 lists the theme files found directly in the Themes folder; files in its subfolders
        ' are not included.
        txt = Installation_Path & "Themes"
        DirInfo = New DirectoryInfo(txt)
        FileInfo = DirInfo.GetFiles("*.*")
        cnt = 0
        For Each FInfo In FileInfo
            cnt = cnt + 1
            txt = FInfo.Name
            ' Removes the last four characters, which drops a dot and a three-letter extension:
            ' "Stormy.thm" becomes "Stormy".
            txt = txt.Substring(0, (Len(txt) - 4))
            'If it's the "RANDOM", then move it down the list a bit...
            If InStr(UCase(txt), "RANDOM") > 0 Then
                txt = "_" & txt
            End If
            ' Names containing RANDOM in any case get a leading "_" so they sort apart from plain
            ' names; the underscore is removed after sorting.
            SelectionList(0, cnt) = txt
        Next FInfo


        'Load 3D CLOUDS list...
        txt = Installation_Path & "Themes\3D Clouds"
        ' Rows 1 to 4 repeat the row 0 pattern for the four theme subfolders, each restarting the
        ' count at 1.
        DirInfo = New DirectoryInfo(txt)
        FileInfo = DirInfo.GetFiles("*.*")
        cnt = 0
        For Each FInfo In FileInfo
            cnt = cnt + 1
            txt = FInfo.Name
            txt = txt.Substring(0, (Len(txt) - 4))
            'If it's the "RANDOM", then move it down the list a bit...
            If InStr(UCase(txt), "RANDOM") > 0 Then
                txt = "_" & txt
            End If
            SelectionList(1, cnt) = txt
        Next FInfo


        'Load CIRRUS CLOUDS list...
        txt = Installation_Path & "Themes\Cirrus Clouds"
        DirInfo = New DirectoryInfo(txt)
        FileInfo = DirInfo.GetFiles("*.*")
        cnt = 0
        For Each FInfo In FileInfo
            cnt = cnt + 1
            txt = FInfo.Name
            txt = txt.Substring(0, (Len(txt) - 4))
            'If it's the "RANDOM", then move it down the list a bit...
            If InStr(UCase(txt), "RANDOM") > 0 Then
                txt = "_" & txt
            End If
            SelectionList(2, cnt) = txt
        Next FInfo


        'Load COLOR THEME list...
        txt = Installation_Path & "Themes\Color"
        DirInfo = New DirectoryInfo(txt)
        FileInfo = DirInfo.GetFiles("*.*")
        cnt = 0
        For Each FInfo In FileInfo
            cnt = cnt + 1
            txt = FInfo.Name
            txt = txt.Substring(0, (Len(txt) - 4))
            'If it's the "RANDOM", then move it down the list a bit...
            If InStr(UCase(txt), "RANDOM") > 0 Then
                txt = "_" & txt
            End If
            SelectionList(3, cnt) = txt
        Next FInfo


        'Load ENVIRONMENT THEME list...
        txt = Installation_Path & "Themes\Environment"
        DirInfo = New DirectoryInfo(txt)
        FileInfo = DirInfo.GetFiles("*.*")
        cnt = 0
        For Each FInfo In FileInfo
            cnt = cnt + 1
            txt = FInfo.Name
            txt = txt.Substring(0, (Len(txt) - 4))
            'If it's the "RANDOM", then move it down the list a bit...
            If InStr(UCase(txt), "RANDOM") > 0 Then
                txt = "_" & txt
            End If
            SelectionList(4, cnt) = txt
        Next FInfo


        'Load MAP CLOUDS list...
        txt = Installation_Path & "Textures\Clouds\Map"
        ' Rows 5 to 8 list texture files. Names are not checked for RANDOM; instead a single
        ' "_Random" entry is added after the last file.
        DirInfo = New DirectoryInfo(txt)
        FileInfo = DirInfo.GetFiles("*.*")
        cnt = 0
        For Each FInfo In FileInfo
            cnt = cnt + 1
            txt = FInfo.Name
            txt = txt.Substring(0, (Len(txt) - 4))
            SelectionList(5, cnt) = txt
        Next FInfo
        ' Goes just past the last file: with three files, "_Random" lands at position 4. With an
        ' empty folder, cnt stays 0 and it lands at position 1.
        SelectionList(5, cnt + 1) = "_Random"


        'Load Stratus Clouds list...
        txt = Installation_Path & "Textures\Clouds\Stratus"
        DirInfo = New DirectoryInfo(txt)
        FileInfo = DirInfo.GetFiles("*.*")
        cnt = 0
        For Each FInfo In FileInfo
            cnt = cnt + 1
            txt = FInfo.Name
            txt = txt.Substring(0, (Len(txt) - 4))
            SelectionList(6, cnt) = txt
        Next FInfo
        SelectionList(6, cnt + 1) = "_Random"


        'Load Wispy Clouds list...
        txt = Installation_Path & "Textures\Clouds\Wispy"
        DirInfo = New DirectoryInfo(txt)
        FileInfo = DirInfo.GetFiles("*.*")
        cnt = 0
        For Each FInfo In FileInfo
            cnt = cnt + 1
            txt = FInfo.Name
            txt = txt.Substring(0, (Len(txt) - 4))
            SelectionList(7, cnt) = txt
        Next FInfo
        SelectionList(7, cnt + 1) = "_Random"


        'Load Solid Cumulus Clouds list...
        txt = Installation_Path & "Textures\Clouds\Solid Cumulus"
        DirInfo = New DirectoryInfo(txt)
        FileInfo = DirInfo.GetFiles("*.*")
        cnt = 0
        For Each FInfo In FileInfo
            cnt = cnt + 1
            txt = FInfo.Name
            txt = txt.Substring(0, (Len(txt) - 4))
            SelectionList(8, cnt) = txt
        Next FInfo
        SelectionList(8, cnt + 1) = "_Random"


        'Load 3D Cirrus Clouds list...
        txt = Installation_Path & "Textures\Clouds\Cirrus Clouds\FEW"
        DirInfo = New DirectoryInfo(txt)
        ' Rows 9 to 12 list subfolder names instead of files, so no extension is removed; each
        ' group still ends with "_Random".
        SubDirInfo = DirInfo.GetDirectories("*")
        cnt = 0
        For Each SInfo In SubDirInfo
            cnt = cnt + 1
            txt = SInfo.Name
            SelectionList(9, cnt) = txt
        Next SInfo
        SelectionList(9, cnt + 1) = "_Random"
        txt = Installation_Path & "Textures\Clouds\Cirrus Clouds\SCT"
        DirInfo = New DirectoryInfo(txt)
        SubDirInfo = DirInfo.GetDirectories("*")
        cnt = 0
        For Each SInfo In SubDirInfo
            cnt = cnt + 1
            txt = SInfo.Name
            SelectionList(10, cnt) = txt
        Next SInfo
        SelectionList(10, cnt + 1) = "_Random"
        txt = Installation_Path & "Textures\Clouds\Cirrus Clouds\BKN"
        DirInfo = New DirectoryInfo(txt)
        SubDirInfo = DirInfo.GetDirectories("*")
        cnt = 0
        For Each SInfo In SubDirInfo
            cnt = cnt + 1
            txt = SInfo.Name
            SelectionList(11, cnt) = txt
        Next SInfo
        SelectionList(11, cnt + 1) = "_Random"
        txt = Installation_Path & "Textures\Clouds\Cirrus Clouds\OVC"
        DirInfo = New DirectoryInfo(txt)
        SubDirInfo = DirInfo.GetDirectories("*")
        cnt = 0
        For Each SInfo In SubDirInfo
            cnt = cnt + 1
            txt = SInfo.Name
            SelectionList(12, cnt) = txt
        Next SInfo
        SelectionList(12, cnt + 1) = "_Random"


        'Load COLORS list...
        Dim tree() As String
        ' Holds the first-level folder names for the two-level color scan in slots 1 to 20; slot 0
        ' is unused. The same array is reused for Dawn, Day and Dusk.
        ReDim tree(20)
        txt = Installation_Path & "Textures\Color\Dawn"
        DirInfo = New DirectoryInfo(txt)
        SubDirInfo = DirInfo.GetDirectories("*")
        cnt = 0
        For Each SInfo In SubDirInfo
            cnt = cnt + 1
            txt = SInfo.Name
            tree(cnt) = txt
        Next SInfo
        Dim lastcnt As Integer
        lastcnt = cnt
        Dim x As Integer
        Dim y As Integer
        y = 0
        ' Walks each first-level folder's subfolders and stores "parent - child". y runs on across
        ' all parents, so Dawn\A\x, Dawn\A\y and Dawn\B\z give "A - x", "A - y" and "B - z" at
        ' positions 1 to 3.
        For x = 1 To lastcnt
            txt = Installation_Path & "Textures\Color\Dawn" & "\" & tree(x)
            DirInfo = New DirectoryInfo(txt)
            SubDirInfo = DirInfo.GetDirectories("*")
            For Each SInfo In SubDirInfo
                y = y + 1
                txt = SInfo.Name
                SelectionList(13, y) = tree(x) & " - " & txt
            Next SInfo
        Next x
        ' The Random entry goes after the last combined name; with the example above it lands at
        ' position 4.
        SelectionList(13, y + 1) = "_Random"
        txt = Installation_Path & "Textures\Color\Day"
        DirInfo = New DirectoryInfo(txt)
        SubDirInfo = DirInfo.GetDirectories("*")
        cnt = 0
        For Each SInfo In SubDirInfo
            cnt = cnt + 1
            txt = SInfo.Name
            tree(cnt) = txt
        Next SInfo
        ' Slots left over from the Dawn scan stay in tree, but only slots 1 to lastcnt are read,
        ' so the loop uses only Day's names.
        lastcnt = cnt
        y = 0
        For x = 1 To lastcnt
            txt = Installation_Path & "Textures\Color\Day" & "\" & tree(x)
            DirInfo = New DirectoryInfo(txt)
            SubDirInfo = DirInfo.GetDirectories("*")
            For Each SInfo In SubDirInfo
                y = y + 1
                txt = SInfo.Name
                SelectionList(14, y) = tree(x) & " - " & txt
            Next SInfo
        Next x
        SelectionList(14, y + 1) = "_Random"
        txt = Installation_Path & "Textures\Color\Dusk"
        DirInfo = New DirectoryInfo(txt)
        SubDirInfo = DirInfo.GetDirectories("*")
        cnt = 0
        For Each SInfo In SubDirInfo
            cnt = cnt + 1
            txt = SInfo.Name
            tree(cnt) = txt
        Next SInfo
        y = 0
        lastcnt = cnt
        For x = 1 To lastcnt
            txt = Installation_Path & "Textures\Color\Dusk" & "\" & tree(x)
            DirInfo = New DirectoryInfo(txt)
            SubDirInfo = DirInfo.GetDirectories("*")
            For Each SInfo In SubDirInfo
                y = y + 1
                txt = SInfo.Name
                SelectionList(15, y) = tree(x) & " - " & txt
            Next SInfo
        Next x
        SelectionList(15, y + 1) = "_Random"
        txt = Installation_Path & "Textures\Color\Night"
        DirInfo = New DirectoryInfo(txt)
        SubDirInfo = DirInfo.GetDirectories("*")
        cnt = 0
        For Each SInfo In SubDirInfo
            cnt = cnt + 1
            txt = SInfo.Name
            ' Unlike Dawn, Day and Dusk, the Night row is one level deep: its subfolder names are
            ' stored directly.
            SelectionList(16, cnt) = txt
        Next SInfo
        SelectionList(16, cnt + 1) = "_Random"


        'Load SUN list...
        txt = Installation_Path & "Textures\Environment\Sun"
        ' Rows 17 to 23 list the subfolders of each environment texture folder, each followed by
        ' "_Random".
        DirInfo = New DirectoryInfo(txt)
        SubDirInfo = DirInfo.GetDirectories("*")
        cnt = 0
        For Each SInfo In SubDirInfo
            cnt = cnt + 1
            txt = SInfo.Name
            SelectionList(17, cnt) = txt
        Next SInfo
        SelectionList(17, cnt + 1) = "_Random"


        'Load MOON list...
        txt = Installation_Path & "Textures\Environment\Moon"
        DirInfo = New DirectoryInfo(txt)
        SubDirInfo = DirInfo.GetDirectories("*")
        cnt = 0
        For Each SInfo In SubDirInfo
            cnt = cnt + 1
            txt = SInfo.Name
            SelectionList(18, cnt) = txt
        Next SInfo
        SelectionList(18, cnt + 1) = "_Random"


        'Load HAZE list...
        txt = Installation_Path & "Textures\Environment\Haze"
        DirInfo = New DirectoryInfo(txt)
        SubDirInfo = DirInfo.GetDirectories("*")
        cnt = 0
        For Each SInfo In SubDirInfo
            cnt = cnt + 1
            txt = SInfo.Name
            SelectionList(19, cnt) = txt
        Next SInfo
        SelectionList(19, cnt + 1) = "_Random"

        'Load BLUEISH/WHITEISH HAZE list...
        txt = Installation_Path & "Textures\Environment\Haze\Blueish"
        ' Blueish is itself a subfolder of Haze, so "Blueish" also appears as an entry in row 19.
        DirInfo = New DirectoryInfo(txt)
        SubDirInfo = DirInfo.GetDirectories("*")
        cnt = 0
        For Each SInfo In SubDirInfo
            cnt = cnt + 1
            txt = SInfo.Name
            SelectionList(20, cnt) = txt
        Next SInfo
        SelectionList(20, cnt + 1) = "_Random"

        'Load RAINDROPS list...
        txt = Installation_Path & "Textures\Environment\Rain"
        DirInfo = New DirectoryInfo(txt)
        SubDirInfo = DirInfo.GetDirectories("*")
        cnt = 0
        For Each SInfo In SubDirInfo
            cnt = cnt + 1
            txt = SInfo.Name
            SelectionList(21, cnt) = txt
        Next SInfo
        SelectionList(21, cnt + 1) = "_Random"

        'Load Snowflakes list...
        txt = Installation_Path & "Textures\Environment\Snow"
        DirInfo = New DirectoryInfo(txt)
        SubDirInfo = DirInfo.GetDirectories("*")
        cnt = 0
        For Each SInfo In SubDirInfo
            cnt = cnt + 1
            txt = SInfo.Name
            SelectionList(22, cnt) = txt
        Next SInfo
        SelectionList(22, cnt + 1) = "_Random"

        'Load Runway Lights list...
        txt = Installation_Path & "Textures\Environment\Runway Lights"
        DirInfo = New DirectoryInfo(txt)
        SubDirInfo = DirInfo.GetDirectories("*")
        cnt = 0
        For Each SInfo In SubDirInfo
            cnt = cnt + 1
            txt = SInfo.Name
            SelectionList(23, cnt) = txt
        Next SInfo
        SelectionList(23, cnt + 1) = "_Random"


        'Sort the lists...
        Dim TmpList() As String
        Dim xcnt As Integer
        ' Sorts each row by copying its non-empty entries into TmpList, sorting that array, and
        ' writing it back from position 0. Blank entries and Nothing both count as empty here,
        ' because VB compares Nothing equal to "".
        For xcnt = 0 To 23
            ReDim TmpList(0)
            For count = 0 To 500
                'If the position isn't empty... then...
                If SelectionList(xcnt, count) <> "" Then
                    'Replace array with larger array in preparation for new entry...
                    ReDim Preserve TmpList(UBound(TmpList) + 1)
                    ' Grows the array by one each time and stores at the same position the entry
                    ' had. With entries at positions 1 to n, TmpList ends with n+1 slots, and slot
                    ' 0 stays Nothing.
                    TmpList(count) = SelectionList(xcnt, count)
                End If
            Next
            ' Array.Sort places the Nothing in slot 0 first, so after the write-back position 0
            ' stays empty and the sorted names fill positions 1 to n again.
            Array.Sort(TmpList)
            For count = 0 To UBound(TmpList)
                ' Only positions 0 to the new upper bound are overwritten; any later positions
                ' keep whatever they held before.
                SelectionList(xcnt, count) = TmpList(count)
            Next
        Next
        'Move the "RANDOM" selections to the right place...
        For u = 0 To 23
            ' Strips one leading underscore from every stored name in every row, including folder
            ' names that begin with "_" in the folder itself.
            For v = 0 To 500
                If SelectionList(u, v) <> Nothing Then
                    If SelectionList(u, v).StartsWith("_") Then
                        ' "_Random" becomes "Random", and a theme file marked in row 0, such as
                        ' "_Random Storm", becomes "Random Storm".
                        SelectionList(u, v) = SelectionList(u, v).Substring(1)
                    End If
                End If
            Next v
        Next u

    End Sub


    'Initializes program, loads initial values...
    Public Sub JALVOTRO_Load()
        'Get command line...
        Dim cmd As String
        ' Holds the command-line arguments as one string without the program name; the code reads
        ' it again later for the theme name and the -AUTO and -CIRRUS switches.
        cmd = VB.Command

        'JALVOTRO INI paramaters...
        Dim line As String
        Dim lname As String
        Dim lvalue As String

        'Temps...
        Dim tmp As String
        Dim tmp2 As String
        Dim cldtheme As String


        'Default settings for just in case...
        oFS9Folder = "NONE"
        ' Defaults apply when jalvotro.ini lacks these keys. A resolution of 1 is the same value
        ' that any unrecognized CloudResolution falls back to.
        oCloudResolution = 1
        oDXT3Option = False
        Dim ExeNotFound As Boolean
        Dim backupnow As Boolean
        backupnow = False


        'Load INI settings...
        Dim regkey As Microsoft.Win32.RegistryKey
        ' If the key or its Install_Path value is missing, the method returns before anything else
        ' is set up, and Installation_Path stays unset.
        regkey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\\DraroFen\\ASGraphics")
        If regkey Is Nothing Then
            MsgBox("Error reading installation path from the registry...")
            Exit Sub
        End If
        tmp = regkey.GetValue("Install_Path")
        If tmp Is Nothing Then
            MsgBox("Error reading installation path from the registry...")
            Exit Sub
        Else
            'Correct path, if necessary...
            If tmp.EndsWith("\") Then
            Else
                ' Ensures the trailing backslash so that later concatenations such as
                ' Installation_Path & "Themes" form valid paths.
                tmp = tmp & "\"
            End If
            Installation_Path = tmp
        End If
        ' Any exception in this block, including ones from Load_Theme or submit_to_fs9, is
        ' reported as an JALVOTRO.INI error.
        Try
            ' Uses file number 1, which FileClose releases after the read loop.
            FileOpen(1, Installation_Path & "jalvotro.ini", OpenMode.Input)
            Do While EOF(1) = False
                line = LineInput(1)
                ' Accepts only lines longer than one character that contain "=" and do not start
                ' with "[" (section headers) or "\". All other lines are skipped.
                If Len(line) > 1 And Not line.StartsWith("[") And Not line.StartsWith("\") And InStr(line, "=") > 0 Then
                    ' InStr is 1-based, so InStr - 1 is the count of characters before the first
                    ' "=". For "CloudResolution = "128"", the name is "CloudResolution " and the
                    ' trailing-space check below trims it.
                    lname = line.Substring(0, InStr(line, "=") - 1)
                    'Correct if there's a space on name end...
                    If lname.EndsWith(" ") Then
                        lname = lname.Remove(Len(lname) - 1, 1)
                    End If
                    ' Substring starting at the 1-based InStr position begins just after the first
                    ' "=". Only one leading space and one quote at each end are removed, so "=
                    ' "128"" gives 128.
                    lvalue = line.Substring(InStr(line, "="))
                    'Correct if there's a space on value start...
                    If lvalue.StartsWith(" ") Then
                        lvalue = lvalue.Substring(1)
                    End If
                    'Correct if there's a quotation on value start...
                    If lvalue.StartsWith("""") Then
                        lvalue = lvalue.Substring(1)
                    End If
                    'Correct if there's a quotation on value end...
                    If lvalue.EndsWith("""") Then
                        lvalue = lvalue.Remove(Len(lvalue) - 1, 1)
                    End If
                    ' Keys match regardless of case; unrecognized keys are ignored, and a later
                    ' duplicate key overwrites an earlier one.
                    Select Case UCase(lname)
                        Case "CURRENTTHEME"
                            CurrentThemeName = lvalue
                        Case "FS9FOLDER"
                            oFS9Folder = lvalue
                            txto_fs9folder.Text = lvalue
                        Case "CLOUDRESOLUTION"
                            ' Maps the texture size to a radio button and a resolution code: 64
                            ' gives 4, 128 gives 3, 256 gives 2. Any other value, including an
                            ' empty one, gives 1.
                            Select Case lvalue
                                Case "64"
                                    RadioButton4.Checked = True
                                    oCloudResolution = 4
                                Case "128"
                                    RadioButton3.Checked = True
                                    oCloudResolution = 3
                                Case "256"
                                    RadioButton2.Checked = True
                                    oCloudResolution = 2
                                Case Else
                                    RadioButton1.Checked = True
                                    oCloudResolution = 1
                            End Select
                        Case "DXT3OPTION"
                            ' Only "true" in some letter case enables the option; any other value
                            ' disables it.
                            If UCase(lvalue) = "TRUE" Then
                                oDXT3Option = True
                            Else
                                oDXT3Option = False
                            End If
                            chkodxt.Checked = oDXT3Option
                    End Select
                End If
            Loop
            FileClose(1)
            regkey = Nothing

            'If there is no defined FS9 Folder location and if blank, then... 
            ExeNotFound = False
            ' Runs only when the ini left the folder unset or set to NONE; a folder named in the
            ' ini is used without checking it.
            If UCase(oFS9Folder) = "NONE" Or oFS9Folder = "" Then
                'Try to locate the FS9 Folder in the registry...
                regkey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\\Microsoft\\Microsoft Games\\Flight Simulator\\9.0")
                If regkey Is Nothing Then
                    ExeNotFound = True
                Else
                    ' The registry value supplies the folder path when present; without the key,
                    ' tmp2 stays Nothing.
                    tmp2 = regkey.GetValue("EXE Path")
                End If
                If tmp2 Is Nothing Then
                    ExeNotFound = True
                End If
                ' A path shorter than three characters is treated the same as a missing one, and
                ' the user is asked to browse for the folder.
                If ExeNotFound Or Len(tmp2) < 3 Then
                    MsgBox("Your FS9 Folder was not found or is not accessible...  Please select your FS9 Folder in the preceding dialog...")
                    Dim ff As New FolderBrowserDialog
                    ff.Description = "Select your FS9 folder..."
                    ff.ShowNewFolderButton = False
                    ff.RootFolder = Environment.SpecialFolder.Desktop
                    If ff.ShowDialog = Windows.Forms.DialogResult.OK Then
                        tmp2 = ff.SelectedPath
                    End If
                End If
                'OK, set the location based upon the path that was selected and validate it's ending character as it's set in an ini file...
                ' With no registry path, a cancelled dialog leaves tmp2 as Nothing. That stores an
                ' empty folder, so the next start asks again.
                If tmp2 Is Nothing OrElse tmp2.EndsWith("\") Then
                Else
                    tmp2 = tmp2 & "\"
                End If
                ' The chosen folder, ending in a backslash, goes into both the option field and
                ' the text box before actual_opt_save writes it to the ini.
                oFS9Folder = tmp2
                txto_fs9folder.Text = tmp2
                'Update JALVOTRO.INI file with FS9 Folder...
                actual_opt_save()
                MsgBox("Welcome to ActiveSky Graphics!  Please be sure to configure your desired 3D Cloud quality/performance settings in JALVOTRO Options.  By default, 256x256 (Medium Quality) 32-bit textures are used.")
            End If

            'Backup original FS9 textures...
            If Dir(Installation_Path & "Original_FS9_Textures\cumulus01.bmp") = "" Then
                backupnow = True
            End If

            ' A backup is made only when cumulus01.bmp is absent from the Original_FS9_Textures
            ' folder, so once that file exists, later starts skip the backup.
            If backupnow = True Then
                'SHOW INFO DIALOG for this function!
                Dim frm As New Information
                frm.Show()
                frm.Label1.Text = "Please wait while your original pre-JALVOTRO FS9 Texture folder is backed-up..."
                ' Refresh repaints the dialog before the blocking backup call, so the wait message
                ' shows while the copy runs on this thread.
                frm.Refresh()
                backup_original_textures()
                frm.Hide()
            End If

            'Build selection list...
            build_selection_list()

            'Set defaults...
            SelectionNames(1) = SelectionList(1, 1)
            ' Each of rows 1 to 23 defaults to its position 1, the first name after sorting,
            ' because the sort leaves position 0 empty. This requires build_selection_list to have
            ' just run.
            SelectionNames(2) = SelectionList(2, 1)
            SelectionNames(3) = SelectionList(3, 1)
            SelectionNames(4) = SelectionList(4, 1)
            SelectionNames(5) = SelectionList(5, 1)
            SelectionNames(6) = SelectionList(6, 1)
            SelectionNames(7) = SelectionList(7, 1)
            SelectionNames(8) = SelectionList(8, 1)
            SelectionNames(9) = SelectionList(9, 1)
            SelectionNames(10) = SelectionList(10, 1)
            SelectionNames(11) = SelectionList(11, 1)
            SelectionNames(12) = SelectionList(12, 1)
            SelectionNames(13) = SelectionList(13, 1)
            SelectionNames(14) = SelectionList(14, 1)
            SelectionNames(15) = SelectionList(15, 1)
            SelectionNames(16) = SelectionList(16, 1)
            SelectionNames(17) = SelectionList(17, 1)
            SelectionNames(18) = SelectionList(18, 1)
            SelectionNames(19) = SelectionList(19, 1)
            SelectionNames(20) = SelectionList(20, 1)
            SelectionNames(21) = SelectionList(21, 1)
            SelectionNames(22) = SelectionList(22, 1)
            SelectionNames(23) = SelectionList(23, 1)


            'Check for auto mode command line...
            If Len(cmd) > 3 And InStr(cmd, " ") > 0 Then
                ' InStr gives the 1-based position of the first quote, so Substring starts just
                ' after it. With no quote (Mono keeps none around a name without spaces), the name
                ' starts after the first space. For example, -AUTO "Stormy.thm" gives "Stormy".
                tmp = cmd.Substring(If(InStr(cmd, """") > 0, InStr(cmd, """"), InStr(cmd, " ")))
                ' Drops the closing quote left after taking text from just past the opening quote.
                If tmp.EndsWith("""") Then
                    tmp = tmp.Substring(0, Len(tmp) - 1)
                End If
                ' Removes the extension only when it is written all lowercase or all uppercase.
                If tmp.EndsWith(".thm") Or tmp.EndsWith(".THM") Then
                    tmp = tmp.Substring(0, Len(tmp) - 4)
                End If
                ' Both switches are matched anywhere in the command line, ignoring case, and both
                ' take the same extracted name.
                If Len(cmd) > 0 And InStr(UCase(cmd), "-CIRRUS") > 0 Then
                    cldtheme = tmp
                End If
                If Len(cmd) > 0 And InStr(UCase(cmd), "-AUTO") > 0 Then
                    CurrentThemeName = tmp
                End If

            End If
            ' The current theme is always loaded with second argument 0. With -CIRRUS, a second
            ' load with argument 2 follows, using the command-line name or "Random All" if none
            ' was given. cldtheme is Nothing when unset, and Len of Nothing is 0.
            If Len(cmd) > 0 And InStr(UCase(cmd), "-CIRRUS") > 0 Then
                If Len(cldtheme) > 0 Then
                    Load_Theme(CurrentThemeName, 0)
                    Load_Theme(cldtheme, 2)
                Else
                    Load_Theme(CurrentThemeName, 0)
                    Load_Theme("Random All", 2)
                End If
            Else
                Load_Theme(CurrentThemeName, 0)
            End If
            ' Records the loaded theme name in slot 0 before the selections are copied.
            SelectionNames(0) = CurrentThemeName

            'Load actual selections and selection index...
            For count = 0 To 23
                ' ActualSelections starts as a copy of every default in SelectionNames, from slot
                ' 0 to slot 23.
                ActualSelections(count) = SelectionNames(count)
            Next count
            'Ignore the following settings...
            ActualSelections(1) = ""
            ' Clears slots 1 to 4, the rows that list files from the four Themes subfolders; slot
            ' 0 keeps the current theme name.
            ActualSelections(2) = ""
            ActualSelections(3) = ""
            ActualSelections(4) = ""

            'Initial preview update...
            Preview_Refresh()

            ' The switch must begin the command line in uppercase here, even though it was matched
            ' anywhere and in any case above. End then terminates the program without showing the
            ' form.
            If Len(cmd) >= 5 Then
                If cmd.Substring(0, 5) = "-AUTO" Then
                    submit_to_fs9(True)
                    End
                End If
            End If

            ' -CIRRUS also exits right after submitting; it is checked only when the -AUTO test
            ' did not already end the program.
            If Len(cmd) >= 7 Then
                If cmd.Substring(0, 7) = "-CIRRUS" Then
                    submit_to_fs9(True)
                    End
                End If
            End If


        Catch ex As Exception
            ' The message adds the exception text to help tell a bad ini line from other failures.
            MsgBox("Error reading JALVOTRO.INI..." & ex.Message)
        End Try
    End Sub

End Class
