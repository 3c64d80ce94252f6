' Saves the main form's texture selections to a theme file, and steps the preview through the
' available choices for one group. Save_Theme picks a folder under Installation_Path from the
' theme type and recreates the .thm file. It writes one quoted key line for each checked category
' that has an entry, and returns True only when the write completes. preview_dec and preview_inc
' move SelectionNames(ThemeGroupIndex) one place back or forward through row ThemeGroupIndex of
' SelectionList, wrapping at the ends, and then call Preview_Refresh. The two halves share
' SelectionNames: when chk_preserve is checked, Save_Theme writes the names the preview stepping
' left there instead of the entries in ActualSelections.
Partial Public Class Form_Main

    ''' <summary>
    ''' Returns True only after the whole theme file has been written and closed. The refusal path
    ''' for an empty selection and the error path both return False. themefilename is joined
    ''' directly between the folder and the .thm suffix, so it should be a bare name without a
    ''' folder or an extension. Each save recreates the file: any old file of the same name is
    ''' deleted before writing, so the old contents never survive a save.
    ''' </summary>
    Public Function Save_Theme(ByVal themefilename As String, ByVal themetype As Integer) As Boolean

        Dim strThemeFileName As String
        ' Starts False and becomes True only at the very end of the Try block, so every Exit
        ' Function taken earlier returns False.
        Dim value As Boolean = False

        'Input the theme name and type from the "Save Theme" dialog box.
        '0 = full theme. Includes every sub-category
        '1 = 3D Cloud group only
        '2 = Cirrus Cloud "Cover" only
        '3 = Sky Color Group Only
        '4 = Environment Affects Category Only

        Select Case themetype
            ' Each type saves into its own folder under Installation_Path, joined as plain text,
            ' so Installation_Path needs a trailing separator. Example: themetype 2 with the name
            ' Storm gives Installation_Path & "Themes\Cirrus Clouds\Storm.thm".
            Case 0
                strThemeFileName = Installation_Path & "Themes\" & themefilename & ".thm"
            Case 1
                strThemeFileName = Installation_Path & "Themes\3D Clouds\" & themefilename & ".thm"
            Case 2
                strThemeFileName = Installation_Path & "Themes\Cirrus Clouds\" & themefilename & ".thm"
            Case 3
                strThemeFileName = Installation_Path & "Themes\Color\" & themefilename & ".thm"
            Case 4
                strThemeFileName = Installation_Path & "Themes\Environment\" & themefilename & ".thm"
        End Select


        'Cycle through the list of controls.  Save ONLY the checked controls that have a filename selected to the theme file.

        Dim inputname As String
        Try
            ' Dir returns an empty string when no file matches, so Kill runs only when a theme of
            ' that name already exists and must be replaced.
            If Dir(strThemeFileName) <> "" Then
                Kill(strThemeFileName)  'Delete the old texture theme file
            End If
            ' File number 1 is fixed, so no other file may hold that number while saving. Any
            ' failure between here and the close goes to the Catch, which closes the file, shows
            ' the message and returns False.
            FileOpen(1, strThemeFileName, OpenMode.Output)
            ' The type is tested a second time here, to choose which categories go into the file.
            ' Each case covers a fixed run of selection indices: 0 takes 5 to 23, 1 takes 5 to 8,
            ' 2 takes 9 to 12, 3 takes 13 to 16 and 4 takes 17 to 23. Each index always writes
            ' under the same key and in the same order, so a partial theme holds exactly the
            ' matching lines of a full one.
            Select Case themetype
                Case 0
                    ' With chk_preserve checked, the value written is the name held in
                    ' SelectionNames, which the preview buttons change. Otherwise it is the entry
                    ' in ActualSelections. The same choice is made before every line written
                    ' below, in every case.
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(5)
                    Else
                        inputname = ActualSelections(5)
                    End If
                    ' A line is written only when its box is checked and its ActualSelections
                    ' entry is longer than one character. The length test always reads
                    ' ActualSelections, even when the written value comes from SelectionNames, so
                    ' a blank actual entry drops the line in both modes. Chr(34) wraps the value
                    ' in double quotes, giving a line of the form 3DCloudMap = "name".
                    If ((Len(ActualSelections(5)) > 1) And (chk5.Checked = True)) Then PrintLine(1, "3DCloudMap = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(6)
                    Else
                        inputname = ActualSelections(6)
                    End If
                    If ((Len(ActualSelections(6)) > 1) And (chk6.Checked = True)) Then PrintLine(1, "StratusAlpha = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(7)
                    Else
                        inputname = ActualSelections(7)
                    End If
                    If ((Len(ActualSelections(7)) > 1) And (chk7.Checked = True)) Then PrintLine(1, "WhispAlpha = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(8)
                    Else
                        inputname = ActualSelections(8)
                    End If
                    If ((Len(ActualSelections(8)) > 1) And (chk8.Checked = True)) Then PrintLine(1, "CumulusAlpha = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(9)
                    Else
                        inputname = ActualSelections(9)
                    End If
                    If ((Len(ActualSelections(9)) > 1) And (chk9.Checked = True)) Then PrintLine(1, "CirrusFEW = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(10)
                    Else
                        inputname = ActualSelections(10)
                    End If
                    If ((Len(ActualSelections(10)) > 1) And (chk10.Checked = True)) Then PrintLine(1, "CirrusSCT = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(11)
                    Else
                        inputname = ActualSelections(11)
                    End If
                    If ((Len(ActualSelections(11)) > 1) And (chk11.Checked = True)) Then PrintLine(1, "CirrusBKN = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(12)
                    Else
                        inputname = ActualSelections(12)
                    End If
                    If ((Len(ActualSelections(12)) > 1) And (chk12.Checked = True)) Then PrintLine(1, "CirrusOVC = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(13)
                    Else
                        inputname = ActualSelections(13)
                    End If
                    If ((Len(ActualSelections(13)) > 1) And (chk13.Checked = True)) Then PrintLine(1, "DawnColor = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(14)
                    Else
                        inputname = ActualSelections(14)
                    End If
                    If ((Len(ActualSelections(14)) > 1) And (chk14.Checked = True)) Then PrintLine(1, "DayColor = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(15)
                    Else
                        inputname = ActualSelections(15)
                    End If
                    If ((Len(ActualSelections(15)) > 1) And (chk15.Checked = True)) Then PrintLine(1, "DuskColor = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(16)
                    Else
                        inputname = ActualSelections(16)
                    End If
                    If ((Len(ActualSelections(16)) > 1) And (chk16.Checked = True)) Then PrintLine(1, "NightColor = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(17)
                    Else
                        inputname = ActualSelections(17)
                    End If
                    If ((Len(ActualSelections(17)) > 1) And (chk17.Checked = True)) Then PrintLine(1, "Sun = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(18)
                    Else
                        inputname = ActualSelections(18)
                    End If
                    If ((Len(ActualSelections(18)) > 1) And (chk18.Checked = True)) Then PrintLine(1, "Moon = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(19)
                    Else
                        inputname = ActualSelections(19)
                    End If
                    If ((Len(ActualSelections(19)) > 1) And (chk19.Checked = True)) Then PrintLine(1, "HazeColor = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(20)
                    Else
                        inputname = ActualSelections(20)
                    End If
                    ' Haze thickness is the only entry that needs just more than zero characters.
                    ' A one-character value such as 3 is therefore still written, where a
                    ' one-character entry in any other category would be skipped.
                    If ((Len(ActualSelections(20)) > 0) And (chk20.Checked = True)) Then PrintLine(1, "HazeThickness = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(21)
                    Else
                        inputname = ActualSelections(21)
                    End If
                    If ((Len(ActualSelections(21)) > 1) And (chk21.Checked = True)) Then PrintLine(1, "Raindrop = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(22)
                    Else
                        inputname = ActualSelections(22)
                    End If
                    If ((Len(ActualSelections(22)) > 1) And (chk22.Checked = True)) Then PrintLine(1, "Snow = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(23)
                    Else
                        inputname = ActualSelections(23)
                    End If
                    If ((Len(ActualSelections(23)) > 1) And (chk23.Checked = True)) Then PrintLine(1, "RunwayLights = " & Chr(34) & inputname & Chr(34))
                    ' This check runs after the writes and looks only at the check boxes. When
                    ' every box in the group is clear, nothing can have been written, so the user
                    ' is warned and the empty file is closed, deleted and reported as not saved. A
                    ' checked box whose entry is too short still passes this test; it simply adds
                    ' no line.
                    If (chk5.Checked = False And chk6.Checked = False And chk7.Checked = False And chk8.Checked = False And chk9.Checked = False And chk10.Checked = False And chk11.Checked = False And chk12.Checked = False And chk13.Checked = False And chk14.Checked = False And chk15.Checked = False And chk16.Checked = False And chk17.Checked = False And chk18.Checked = False And chk19.Checked = False And chk20.Checked = False And chk21.Checked = False And chk22.Checked = False And chk23.Checked = False) Then
                        MsgBox("You must have at least one enabled sub-category in order to save this type of theme!")
                        ' Closing comes before the delete so that file number 1 is released and
                        ' the file is no longer held open when Kill runs.
                        FileClose(1)
                        If Dir(strThemeFileName) <> "" Then
                            Kill(strThemeFileName)  'Delete the theme file
                        End If

                        Exit Function
                    End If
                ' Cloud group: writes entries 5 to 8 and refuses to save when chk5 to chk8 are all
                ' clear.
                Case 1
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(5)
                    Else
                        inputname = ActualSelections(5)
                    End If
                    If ((Len(ActualSelections(5)) > 1) And (chk5.Checked = True)) Then PrintLine(1, "3DCloudMap = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(6)
                    Else
                        inputname = ActualSelections(6)
                    End If
                    If ((Len(ActualSelections(6)) > 1) And (chk6.Checked = True)) Then PrintLine(1, "StratusAlpha = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(7)
                    Else
                        inputname = ActualSelections(7)
                    End If
                    If ((Len(ActualSelections(7)) > 1) And (chk7.Checked = True)) Then PrintLine(1, "WhispAlpha = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(8)
                    Else
                        inputname = ActualSelections(8)
                    End If
                    If ((Len(ActualSelections(8)) > 1) And (chk8.Checked = True)) Then PrintLine(1, "CumulusAlpha = " & Chr(34) & inputname & Chr(34))
                    ' Same refusal as in the full theme, but limited to the four cloud boxes; a
                    ' box outside this group being checked does not count.
                    If (chk5.Checked = False And chk6.Checked = False And chk7.Checked = False And chk8.Checked = False) Then
                        MsgBox("You must have at least one enabled sub-category in order to save this type of theme!")
                        FileClose(1)
                        If Dir(strThemeFileName) <> "" Then
                            Kill(strThemeFileName)  'Delete the theme file
                        End If
                        Exit Function
                    End If
                ' Cirrus cover: writes entries 9 to 12 under the same keys the full theme uses and
                ' refuses to save when chk9 to chk12 are all clear.
                Case 2
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(9)
                    Else
                        inputname = ActualSelections(9)
                    End If
                    If ((Len(ActualSelections(9)) > 1) And (chk9.Checked = True)) Then PrintLine(1, "CirrusFEW = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(10)
                    Else
                        inputname = ActualSelections(10)
                    End If
                    If ((Len(ActualSelections(10)) > 1) And (chk10.Checked = True)) Then PrintLine(1, "CirrusSCT = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(11)
                    Else
                        inputname = ActualSelections(11)
                    End If
                    If ((Len(ActualSelections(11)) > 1) And (chk11.Checked = True)) Then PrintLine(1, "CirrusBKN = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(12)
                    Else
                        inputname = ActualSelections(12)
                    End If
                    If ((Len(ActualSelections(12)) > 1) And (chk12.Checked = True)) Then PrintLine(1, "CirrusOVC = " & Chr(34) & inputname & Chr(34))
                    If (chk9.Checked = False And chk10.Checked = False And chk11.Checked = False And chk12.Checked = False) Then
                        MsgBox("You must have at least one enabled sub-category in order to save this type of theme!")
                        FileClose(1)
                        If Dir(strThemeFileName) <> "" Then
                            Kill(strThemeFileName)  'Delete the theme file
                        End If
                        Exit Function
                    End If
                ' Sky colour: writes entries 13 to 16 and refuses to save when chk13 to chk16 are
                ' all clear.
                Case 3
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(13)
                    Else
                        inputname = ActualSelections(13)
                    End If
                    If ((Len(ActualSelections(13)) > 1) And (chk13.Checked = True)) Then PrintLine(1, "DawnColor = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(14)
                    Else
                        inputname = ActualSelections(14)
                    End If
                    If ((Len(ActualSelections(14)) > 1) And (chk14.Checked = True)) Then PrintLine(1, "DayColor = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(15)
                    Else
                        inputname = ActualSelections(15)
                    End If
                    If ((Len(ActualSelections(15)) > 1) And (chk15.Checked = True)) Then PrintLine(1, "DuskColor = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(16)
                    Else
                        inputname = ActualSelections(16)
                    End If
                    If ((Len(ActualSelections(16)) > 1) And (chk16.Checked = True)) Then PrintLine(1, "NightColor = " & Chr(34) & inputname & Chr(34))
                    If (chk13.Checked = False And chk14.Checked = False And chk15.Checked = False And chk16.Checked = False) Then
                        MsgBox("You must have at least one enabled sub-category in order to save this type of theme!")
                        FileClose(1)
                        If Dir(strThemeFileName) <> "" Then
                            Kill(strThemeFileName)  'Delete the theme file
                        End If
                        Exit Function
                    End If
                ' Environment: writes entries 17 to 23 and refuses to save when chk17 to chk23 are
                ' all clear.
                Case 4
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(17)
                    Else
                        inputname = ActualSelections(17)
                    End If
                    If ((Len(ActualSelections(17)) > 1) And (chk17.Checked = True)) Then PrintLine(1, "Sun = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(18)
                    Else
                        inputname = ActualSelections(18)
                    End If
                    If ((Len(ActualSelections(18)) > 1) And (chk18.Checked = True)) Then PrintLine(1, "Moon = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(19)
                    Else
                        inputname = ActualSelections(19)
                    End If
                    If ((Len(ActualSelections(19)) > 1) And (chk19.Checked = True)) Then PrintLine(1, "HazeColor = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(20)
                    Else
                        inputname = ActualSelections(20)
                    End If
                    ' As in the full theme, haze thickness needs only one character to be written.
                    If ((Len(ActualSelections(20)) > 0) And (chk20.Checked = True)) Then PrintLine(1, "HazeThickness = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(21)
                    Else
                        inputname = ActualSelections(21)
                    End If
                    If ((Len(ActualSelections(21)) > 1) And (chk21.Checked = True)) Then PrintLine(1, "Raindrop = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(22)
                    Else
                        inputname = ActualSelections(22)
                    End If
                    If ((Len(ActualSelections(22)) > 1) And (chk22.Checked = True)) Then PrintLine(1, "Snow = " & Chr(34) & inputname & Chr(34))
                    If chk_preserve.Checked = True Then
                        inputname = SelectionNames(23)
                    Else
                        inputname = ActualSelections(23)
                    End If
                    If ((Len(ActualSelections(23)) > 1) And (chk23.Checked = True)) Then PrintLine(1, "RunwayLights = " & Chr(34) & inputname & Chr(34))
                    If (chk17.Checked = False And chk18.Checked = False And chk19.Checked = False And chk20.Checked = False And chk21.Checked = False And chk22.Checked = False And chk23.Checked = False) Then
                        MsgBox("You must have at least one enabled sub-category in order to save this type of theme!")
                        FileClose(1)
                        If Dir(strThemeFileName) <> "" Then
                            Kill(strThemeFileName)  'Delete the theme file
                        End If
                        Exit Function
                    End If
            End Select

            ' Normal close once the chosen case has finished writing; only this path goes on to
            ' set the result to True.
            FileClose(1)
            value = True
        Catch exp As Exception
            ' Releases file number 1 so that the next save can open it again. The partly written
            ' theme file is left on disk, and the message names the full path that failed.
            FileClose(1)
            MsgBox("Error Saving Theme File: " & strThemeFileName & "..." & exp.Message)
            Exit Function
        End Try

        ' Reached only from the normal path, so the value here is True; both the refusal path and
        ' the error path leave earlier through Exit Function.
        Return value
    End Function

    ''' <summary>
    ''' Moves the preview for group ThemeGroupIndex one entry back in its list, wrapping from the
    ''' first entry to the last, and then redraws through Preview_Refresh. The name stored in
    ''' SelectionNames is also what a later save writes when chk_preserve is checked.
    ''' </summary>
    Private Sub preview_dec()
        Dim i As Integer
        Dim numstrings As Integer
        Dim currstring As Integer
        numstrings = 0

        ' Scans columns 0 to 500 of row ThemeGroupIndex, so the second dimension of SelectionList
        ' must reach at least 500 or the loop throws. Every non-empty cell is counted. currstring
        ' keeps the column of the last cell equal to the current name, so if a name appears twice
        ' the later column wins. When no cell matches, currstring stays at 0, the Integer default.
        For i = 0 To 500
            If SelectionList(ThemeGroupIndex, i) <> "" Then
                numstrings = numstrings + 1 'detects how many entries there actually are.
                If SelectionList(ThemeGroupIndex, i) = SelectionNames(ThemeGroupIndex) Then
                    currstring = i
                End If
            End If
        Next i

        ' Wrapping assumes the entries sit in columns 1 to numstrings with no gaps, and column 0
        ' is treated as unused. Example: with four entries in columns 1 to 4, stepping back from 1
        ' gives 4. If no entry matched, currstring is still 0 and the step lands on the last entry.
        If currstring <= 1 Then
            currstring = numstrings
        Else
            currstring = currstring - 1
        End If

        ' When the row has no entries at all, numstrings and currstring are both 0, so the name is
        ' set from the empty cell in column 0.
        SelectionNames(ThemeGroupIndex) = SelectionList(ThemeGroupIndex, currstring)
        Preview_Refresh()
    End Sub
    ''' <summary>
    ''' Forward counterpart of preview_dec: it runs the same scan, steps one place forward with
    ''' wraparound from the last entry to the first, then writes the name back and redraws.
    ''' </summary>
    Private Sub preview_inc()
        Dim i As Integer
        Dim numstrings As Integer
        Dim currstring As Integer
        numstrings = 0

        ' Same count and match as in preview_dec; the count numstrings is taken as the column of
        ' the last entry.
        For i = 0 To 500
            If SelectionList(ThemeGroupIndex, i) <> "" Then
                numstrings = numstrings + 1 'detects how many entries there actually are.
                If SelectionList(ThemeGroupIndex, i) = SelectionNames(ThemeGroupIndex) Then
                    currstring = i
                End If
            End If
        Next i

        ' Relies on the same gap-free layout in columns 1 to numstrings. Example: with four
        ' entries, current column 4 wraps to 1, and column 2 steps to 3. With no match, currstring
        ' is 0 and steps to 1, the first entry. With an empty row both values are 0, so the step
        ' lands on column 1 and picks an empty cell.
        If currstring = numstrings Then
            currstring = 1
        Else
            currstring = currstring + 1
        End If

        ' The next click reads SelectionNames to find its starting column, so repeated clicks walk
        ' through the whole list.
        SelectionNames(ThemeGroupIndex) = SelectionList(ThemeGroupIndex, currstring)
        Preview_Refresh()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

End Class
