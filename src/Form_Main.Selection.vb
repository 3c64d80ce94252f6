' Drives the selection side of the main form: a browser that pages through the names stored for
' one theme group, nine per page, and a summary of what is chosen in each of the 24 groups.
' Browser_Refresh calls getpageselections to slice the SelectionList row for ThemeGroupIndex and
' CurrentPageNum into pageselection. It then fills or hides the nine name and preview controls and
' the navigation buttons. makeselection writes SelectionNames for the current group into
' ActualSelections, clears groups that conflict with it, calls Load_Theme for groups 0 to 4, can
' draw a random name for groups above 4, and ends with Selection_Refresh, which writes
' ActualSelections into the 24 summary labels. All of this state lives in form fields that these
' methods read rather than receive as arguments.
Partial Public Class Form_Main

    '------selection information

    Private Sub Selection_Refresh()

        '--------Update selection names with actual data
        If ActualSelections(0) = "" Then
            ' makeselection blanks groups 0 to 4 when a conflicting group is picked, so an empty
            ' entry here is shown as a placeholder instead of an empty label; group 0 gets its own
            ' wording.
            lblSel0.Text = "Custom Theme"
        Else
            lblSel0.Text = ActualSelections(0)
        End If
        If ActualSelections(1) = "" Then
            lblSel1.Text = "Custom"
        Else
            lblSel1.Text = ActualSelections(1)
        End If
        If ActualSelections(2) = "" Then
            lblSel2.Text = "Custom"
        Else
            lblSel2.Text = ActualSelections(2)
        End If
        If ActualSelections(3) = "" Then
            lblSel3.Text = "Custom"
        Else
            lblSel3.Text = ActualSelections(3)
        End If
        If ActualSelections(4) = "" Then
            lblSel4.Text = "Custom"
        Else
            lblSel4.Text = ActualSelections(4)
        End If
        ' Groups 5 to 23 are copied as they are, so an empty entry gives an empty label.
        lblSel5.Text = ActualSelections(5)
        lblSel6.Text = ActualSelections(6)
        lblSel7.Text = ActualSelections(7)
        lblSel8.Text = ActualSelections(8)
        lblSel9.Text = ActualSelections(9)
        lblSel10.Text = ActualSelections(10)
        lblSel11.Text = ActualSelections(11)
        lblSel12.Text = ActualSelections(12)
        lblSel13.Text = ActualSelections(13)
        lblSel14.Text = ActualSelections(14)
        lblSel15.Text = ActualSelections(15)
        lblSel16.Text = ActualSelections(16)
        lblSel17.Text = ActualSelections(17)
        lblSel18.Text = ActualSelections(18)
        lblSel19.Text = ActualSelections(19)
        lblSel20.Text = ActualSelections(20)
        lblSel21.Text = ActualSelections(21)
        lblSel22.Text = ActualSelections(22)
        lblSel23.Text = ActualSelections(23)

        ' These checks run after the copy, so they test the shown text: an entry stored as Random
        ' by makeselection is shown with the name actually drawn, for example Rnd- followed by
        ' SelectionNames(7) for group 7. Labels 0 to 4 that already show a placeholder never
        ' match.
        If lblSel0.Text = "Random" Then lblSel0.Text = "Rnd-" & SelectionNames(0)
        If lblSel1.Text = "Random" Then lblSel1.Text = "Rnd-" & SelectionNames(1)
        If lblSel2.Text = "Random" Then lblSel2.Text = "Rnd-" & SelectionNames(2)
        If lblSel3.Text = "Random" Then lblSel3.Text = "Rnd-" & SelectionNames(3)
        If lblSel4.Text = "Random" Then lblSel4.Text = "Rnd-" & SelectionNames(4)
        If lblSel5.Text = "Random" Then lblSel5.Text = "Rnd-" & SelectionNames(5)
        If lblSel6.Text = "Random" Then lblSel6.Text = "Rnd-" & SelectionNames(6)
        If lblSel7.Text = "Random" Then lblSel7.Text = "Rnd-" & SelectionNames(7)
        If lblSel8.Text = "Random" Then lblSel8.Text = "Rnd-" & SelectionNames(8)
        If lblSel9.Text = "Random" Then lblSel9.Text = "Rnd-" & SelectionNames(9)
        If lblSel10.Text = "Random" Then lblSel10.Text = "Rnd-" & SelectionNames(10)
        If lblSel11.Text = "Random" Then lblSel11.Text = "Rnd-" & SelectionNames(11)
        If lblSel12.Text = "Random" Then lblSel12.Text = "Rnd-" & SelectionNames(12)
        If lblSel13.Text = "Random" Then lblSel13.Text = "Rnd-" & SelectionNames(13)
        If lblSel14.Text = "Random" Then lblSel14.Text = "Rnd-" & SelectionNames(14)
        If lblSel15.Text = "Random" Then lblSel15.Text = "Rnd-" & SelectionNames(15)
        If lblSel16.Text = "Random" Then lblSel16.Text = "Rnd-" & SelectionNames(16)
        If lblSel17.Text = "Random" Then lblSel17.Text = "Rnd-" & SelectionNames(17)
        If lblSel18.Text = "Random" Then lblSel18.Text = "Rnd-" & SelectionNames(18)
        If lblSel19.Text = "Random" Then lblSel19.Text = "Rnd-" & SelectionNames(19)
        If lblSel20.Text = "Random" Then lblSel20.Text = "Rnd-" & SelectionNames(20)
        If lblSel21.Text = "Random" Then lblSel21.Text = "Rnd-" & SelectionNames(21)
        If lblSel22.Text = "Random" Then lblSel22.Text = "Rnd-" & SelectionNames(22)
        If lblSel23.Text = "Random" Then lblSel23.Text = "Rnd-" & SelectionNames(23)

    End Sub
    ''' <summary>
    ''' Fills pageselection(1..9) with the current page's slice of the group's SelectionList row and
    ''' sets NumberofPages and pageitemcount, which Browser_Refresh reads right after calling it.
    ''' Slots beyond pageitemcount keep whatever an earlier page left there.
    ''' </summary>
    Private Sub getpageselections()
        Dim SelectionMade As Integer
        Dim Counterforcount As Integer
        Dim pagecount As Integer

        Dim totalselections As Integer
        Dim startpointer As Integer
        Dim endpointer As Integer
        Dim pagelistcount As Integer

        totalselections = 0
        ' Counts every non-empty column from 0 to 500 in the group's row, while the page slice
        ' below starts at column 1.
        For Counterforcount = 0 To 500
            If SelectionList(ThemeGroupIndex, Counterforcount) <> "" Then
                totalselections = totalselections + 1
            End If
        Next
        ' A page number of 0 is treated as page 1, so the start pointer below is not negative.
        If CurrentPageNum = 0 Then CurrentPageNum = 1

        '------What is the number of pages
        SelectionMade = 0
        pagecount = 1
        ' Counts pages of nine: the counter wraps from 10 back to 1 and adds a page each time.
        ' With 9 names the count stays 1, with 10 it becomes 2, with 18 it is still 2 and with 19
        ' it becomes 3; with no names it is still 1.
        For Counterforcount = 1 To totalselections
            SelectionMade = SelectionMade + 1
            If SelectionMade = 10 Then
                pagecount += 1
                SelectionMade = 1
            End If
        Next
        NumberofPages = pagecount
        '-------Create the page display
        startpointer = ((CurrentPageNum - 1) * 9) + 1
        ' Page 3 starts at column 19. With 20 names, 19 + 8 reaches past 20, so the page ends at
        ' 20 and holds 2 items; with more names it holds columns 19 to 27.
        If startpointer + 8 >= totalselections Then
            endpointer = totalselections
        Else
            endpointer = startpointer + 8
        End If
        ' If CurrentPageNum lies past the last page, the end pointer falls below the start and
        ' this count is zero or negative, so the loop below copies nothing.
        pagelistcount = endpointer - startpointer + 1
        '------------create the page selections
        For Counterforcount = 1 To pagelistcount
            ' Slot n on the page takes column startpointer + n - 1, so slot 1 of page 2 is column
            ' 10.
            pageselection(Counterforcount) = SelectionList(ThemeGroupIndex, Counterforcount + (startpointer - 1))
        Next
        pageitemcount = pagelistcount

    End Sub
    ''' <summary>
    ''' Redraws the browser for ThemeGroupIndex and CurrentPageNum. It selects the group in
    ''' ComboBox1, recomputes the page slice, updates the page label and navigation buttons, then
    ''' fills or clears each of the nine slots.
    ''' </summary>
    Private Sub Browser_Refresh()
        '-------update the current browsing window
        Dim Counterforcount As Integer
        Dim nohighlight, Highlight As System.Drawing.Color
        Dim ttstring As String
        ' Both branches give the same text, so AutoSelect does not change the tooltip; each name
        ' button and preview box below gets it.
        If AutoSelect = True Then
            ttstring = "Click to preview this item"
        Else
            ttstring = "Click to preview this item"
        End If
        ToolTip1.SetToolTip(bn1, ttstring)
        ToolTip1.SetToolTip(bn2, ttstring)
        ToolTip1.SetToolTip(bn3, ttstring)
        ToolTip1.SetToolTip(bn4, ttstring)
        ToolTip1.SetToolTip(bn5, ttstring)
        ToolTip1.SetToolTip(bn6, ttstring)
        ToolTip1.SetToolTip(bn7, ttstring)
        ToolTip1.SetToolTip(bn8, ttstring)
        ToolTip1.SetToolTip(bn9, ttstring)
        ToolTip1.SetToolTip(bp1, ttstring)
        ToolTip1.SetToolTip(bp2, ttstring)
        ToolTip1.SetToolTip(bp3, ttstring)
        ToolTip1.SetToolTip(bp4, ttstring)
        ToolTip1.SetToolTip(bp5, ttstring)
        ToolTip1.SetToolTip(bp6, ttstring)
        ToolTip1.SetToolTip(bp7, ttstring)
        ToolTip1.SetToolTip(bp8, ttstring)
        ToolTip1.SetToolTip(bp9, ttstring)

        ' Keeps the group list showing the same group that the rest of this method pages through.
        ComboBox1.SelectedIndex = ThemeGroupIndex
        ' This call must come before the page label and the button checks, which read the
        ' NumberofPages and pageitemcount values it sets.
        getpageselections()
        lblpageinfo.Text = "Page " & CurrentPageNum.ToString("d") & " of " & NumberofPages.ToString("d")

        ' All four buttons are enabled first and then switched off by the checks below, so no
        ' state from an earlier page lingers. On a single page all four end up disabled; on page 2
        ' of 3 all stay enabled.
        btnBfirst.Enabled = True
        btnBdec.Enabled = True
        btnBlast.Enabled = True
        btnBinc.Enabled = True
        If CurrentPageNum = 1 Then
            btnBfirst.Enabled = False
            btnBdec.Enabled = False
        End If
        If NumberofPages = 1 Or CurrentPageNum = NumberofPages Then
            btnBlast.Enabled = False
            btnBinc.Enabled = False
        End If
        ' Names are light grey unless they match the stored choice for the group, which is shown
        ' in yellow.
        nohighlight = System.Drawing.Color.FromArgb(255, 224, 224, 224)
        Highlight = System.Drawing.Color.Yellow

        For Counterforcount = 1 To 9
            ' Slots up to pageitemcount show a name and get a preview through
            ' fetch_preview_screenshot, which receives the slot number, the name and the group.
            ' Later slots are emptied and hidden, so names from a fuller earlier page do not
            ' remain.
            If Counterforcount <= pageitemcount Then
                'if selection exists
                fetch_preview_screenshot(Counterforcount, pageselection(Counterforcount), ThemeGroupIndex)
                Select Case Counterforcount
                    Case 1
                        bp1.Visible = True
                        bn1.Text = pageselection(Counterforcount)
                        ' The highlight compares against ActualSelections, so a group stored as
                        ' Random highlights a list entry whose text is Random, not the name that
                        ' was drawn.
                        If bn1.Text = ActualSelections(ThemeGroupIndex) Then
                            bn1.ForeColor = Highlight
                        Else : bn1.ForeColor = nohighlight
                        End If
                        bn1.Visible = True
                    Case 2
                        bp2.Visible = True
                        bn2.Text = pageselection(Counterforcount)
                        If bn2.Text = ActualSelections(ThemeGroupIndex) Then
                            bn2.ForeColor = Highlight
                        Else : bn2.ForeColor = nohighlight
                        End If
                        bn2.Visible = True
                    Case 3
                        bp3.Visible = True
                        bn3.Text = pageselection(Counterforcount)
                        If bn3.Text = ActualSelections(ThemeGroupIndex) Then
                            bn3.ForeColor = Highlight
                        Else : bn3.ForeColor = nohighlight
                        End If
                        bn3.Visible = True
                    Case 4
                        bp4.Visible = True
                        bn4.Text = pageselection(Counterforcount)
                        If bn4.Text = ActualSelections(ThemeGroupIndex) Then
                            bn4.ForeColor = Highlight
                        Else : bn4.ForeColor = nohighlight
                        End If
                        bn4.Visible = True
                    Case 5
                        bp5.Visible = True
                        bn5.Text = pageselection(Counterforcount)
                        If bn5.Text = ActualSelections(ThemeGroupIndex) Then
                            bn5.ForeColor = Highlight
                        Else : bn5.ForeColor = nohighlight
                        End If
                        bn5.Visible = True
                    Case 6
                        bp6.Visible = True
                        bn6.Text = pageselection(Counterforcount)
                        If bn6.Text = ActualSelections(ThemeGroupIndex) Then
                            bn6.ForeColor = Highlight
                        Else : bn6.ForeColor = nohighlight
                        End If
                        bn6.Visible = True
                    Case 7
                        bp7.Visible = True
                        bn7.Text = pageselection(Counterforcount)
                        If bn7.Text = ActualSelections(ThemeGroupIndex) Then
                            bn7.ForeColor = Highlight
                        Else : bn7.ForeColor = nohighlight
                        End If
                        bn7.Visible = True
                    Case 8
                        bp8.Visible = True
                        bn8.Text = pageselection(Counterforcount)
                        If bn8.Text = ActualSelections(ThemeGroupIndex) Then
                            bn8.ForeColor = Highlight
                        Else : bn8.ForeColor = nohighlight
                        End If
                        bn8.Visible = True
                    Case 9
                        bp9.Visible = True
                        bn9.Text = pageselection(Counterforcount)
                        If bn9.Text = ActualSelections(ThemeGroupIndex) Then
                            bn9.ForeColor = Highlight
                        Else : bn9.ForeColor = nohighlight
                        End If
                        bn9.Visible = True
                End Select
            Else
                Select Case Counterforcount
                    Case 1
                        ' The image and text are cleared along with hiding the controls, so
                        ' nothing from the previous page stays in the slot.
                        bp1.Image = Nothing
                        bp1.Visible = False
                        bn1.Visible = False
                        bn1.Text = ""
                    Case 2
                        bp2.Image = Nothing
                        bp2.Visible = False
                        bn2.Visible = False
                        bn2.Text = ""
                    Case 3
                        bp3.Image = Nothing
                        bp3.Visible = False
                        bn3.Visible = False
                        bn3.Text = ""
                    Case 4
                        bp4.Image = Nothing
                        bp4.Visible = False
                        bn4.Visible = False
                        bn4.Text = ""
                    Case 5
                        bp5.Image = Nothing
                        bp5.Visible = False
                        bn5.Visible = False
                        bn5.Text = ""
                    Case 6
                        bp6.Image = Nothing
                        bp6.Visible = False
                        bn6.Visible = False
                        bn6.Text = ""
                    Case 7
                        bp7.Image = Nothing
                        bp7.Visible = False
                        bn7.Visible = False
                        bn7.Text = ""
                    Case 8
                        bp8.Image = Nothing
                        bp8.Visible = False
                        bn8.Visible = False
                        bn8.Text = ""
                    Case 9
                        bp9.Image = Nothing
                        bp9.Visible = False
                        bn9.Visible = False
                        bn9.Text = ""
                End Select
            End If
        Next
    End Sub
    ''' <summary>
    ''' Takes the name in SelectionNames for ThemeGroupIndex as the group's choice, resolves
    ''' conflicts with other groups, optionally draws a random name, and finishes by refreshing the
    ''' summary labels.
    ''' </summary>
    Private Sub makeselection()
        Dim Randomnumber As System.Random
        Dim randomcount As Integer
        Dim totalrandom As Integer
        Dim selname As String
        lbl_selectedinfo.Visible = True
        selname = ""
        ' The commit is skipped only when the name is already stored and does not contain Random.
        ' A changed name, or any name containing Random, is written again and its conflicts are
        ' cleared.
        If Not (ActualSelections(ThemeGroupIndex) = SelectionNames(ThemeGroupIndex) And InStr(SelectionNames(ThemeGroupIndex), "Random") <= 0) Then
            ActualSelections(ThemeGroupIndex) = SelectionNames(ThemeGroupIndex)
            selname = ActualSelections(ThemeGroupIndex)
            'clear out vals in front, or downstream, if those are chosen
            'if a Central theme is chosen, remove it from downstream cats except 'misc'
            Select Case ThemeGroupIndex
                ' Group 0 excludes groups 1 to 4, and each of groups 1 to 4 excludes group 0. For
                ' these five groups Load_Theme receives the stored name and the group number.
                Case 0 'ev
                    ActualSelections(1) = ""
                    ActualSelections(2) = ""
                    ActualSelections(3) = ""
                    ActualSelections(4) = ""
                    Load_Theme(ActualSelections(0), 0)
                Case 1 'game
                    ActualSelections(0) = ""
                    Load_Theme(ActualSelections(1), 1)
                Case 2 'char
                    ActualSelections(0) = ""
                    Load_Theme(ActualSelections(2), 2)
                Case 3 'enemy
                    ActualSelections(0) = ""
                    Load_Theme(ActualSelections(3), 3)
                Case 4

                    ActualSelections(0) = ""
                    Load_Theme(ActualSelections(4), 4)

                ' Groups 5 to 23 fall into four blocks, each tied to one of groups 1 to 4. A pick
                ' from a block clears that group and group 0 but loads no theme here; for example,
                ' a pick in group 14 clears groups 3 and 0.
                Case 5, 6, 7, 8
                    ActualSelections(1) = ""
                    ActualSelections(0) = ""
                Case 9, 10, 11, 12
                    ActualSelections(2) = ""
                    ActualSelections(0) = ""
                Case 13, 14, 15, 16
                    ActualSelections(3) = ""
                    ActualSelections(0) = ""
                Case 17, 18, 19, 20, 21, 22, 23
                    ActualSelections(4) = ""
                    ActualSelections(0) = ""
            End Select
        End If
        ' And binds tighter than Or, so this reads (group below 5 and label contains Random) or
        ' (label contains Wx-Influenced); the Wx-Influenced case applies to every group. For a
        ' group below 5 that was just committed, Load_Theme runs a second time with the same name.
        If (ThemeGroupIndex < 5) And InStr(lblSelectionName.Text, "Random") > 0 Or InStr(lblSelectionName.Text, "Wx-Influenced") > 0 Then
            Load_Theme(SelectionNames(ThemeGroupIndex), ThemeGroupIndex)
            ' selname is empty when the commit above was skipped, so the entry is rewritten only
            ' after a commit, putting back the committed name once Load_Theme returns.
            If Len(selname) > 0 Then SelectionNames(ThemeGroupIndex) = selname
        End If

        'if randomizing
        randomcount = 0
        ' The draw applies only to groups 5 to 23 and only when the label text is exactly Random.
        ' Afterwards ActualSelections holds Random and SelectionNames holds the drawn name, which
        ' Selection_Refresh shows as Rnd- plus that name.
        If lblSelectionName.Text = "Random" And ThemeGroupIndex > 4 Then
            Randomnumber = New System.Random
            totalrandom = 1
            ' Column 0 is not scanned, and the first empty column from 1 onward ends the count.
            ' With columns 1 to 5 filled, totalrandom is 6 and draws fall in 1 to 5; names after a
            ' gap are never drawn.
            Do While SelectionList(ThemeGroupIndex, totalrandom) <> ""
                totalrandom = totalrandom + 1
            Loop
            ' Random.Next excludes its upper bound, so the draw covers columns 1 to totalrandom - 1,
            ' the filled ones.
            SelectionNames(ThemeGroupIndex) = SelectionList(ThemeGroupIndex, Randomnumber.Next(1, totalrandom))
            randomcount = 0
            ' Redraws while the pick is the Random entry itself or filterlist_check returns True
            ' for it, for at most 100 tries. Whenever the counter reaches 100, the next line
            ' replaces the pick with column 1.
            Do While (SelectionNames(ThemeGroupIndex) = "Random" Or filterlist_check(ThemeGroupIndex, SelectionNames(ThemeGroupIndex))) And randomcount < 100
                SelectionNames(ThemeGroupIndex) = SelectionList(ThemeGroupIndex, Randomnumber.Next(1, totalrandom))
                randomcount = randomcount + 1
            Loop
            'if searching random without success, change to first item
            If randomcount >= 100 Then SelectionNames(ThemeGroupIndex) = SelectionList(ThemeGroupIndex, 1)
            'keep state as random in listing

            ActualSelections(ThemeGroupIndex) = "Random"
        End If
        '-------set the new value for lblSelectionname
        Selection_Refresh()

    End Sub
    ''' <summary>
    ''' Runs makeselection, which takes no arguments and reads the current group and names from the
    ''' form fields.
    ''' </summary>
    Private Sub Button7_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs)
        makeselection()
    End Sub
End Class
