' Event handlers and helpers for the main form's menu buttons. Each button and its label share a
' mouse-down handler and a mouse-up handler. Mouse-down swaps in a pressed image and turns the
' label white. Mouse-up restores the image and the label colour and then runs that button's
' action. Saving a theme checks the name, saves it into each checked slot, then rebuilds the
' selection arrays and refreshes the previews. quicksel_act animates panels by resizing or moving
' them in steps and redrawing after each one. Other routines pack colour components into 16-bit
' values, back up and restore the Texture subfolder of a chosen folder, and rewrite the
' current-theme line of the settings file, and the small classes at the end hold a shared form
' reference and bitmap header layouts.
Imports System.IO

Partial Public Class Form_Main

#Region "SelectionList"
    ''' <summary>
    ''' Cleared by quicksel_act; it is not read anywhere in this file.
    ''' </summary>
    Dim AutoSelect As Boolean

    ''' <summary>
    ''' Folder picked in Button116_Click, always stored with a trailing backslash so "Texture\" can
    ''' be appended directly.
    ''' </summary>
    Dim oFS9Folder As String

    ''' <summary>
    ''' quicksel_act resets this to 0 when it is above 4, but only when it slides the theme group
    ''' in.
    ''' </summary>
    Public ThemeGroupIndex As Integer


    ''' <summary>
    ''' Relative resource and file names are appended without a separator, so this path must end
    ''' with a backslash.
    ''' </summary>
    Public Installation_Path As String

    ''' <summary>
    ''' Written to the settings file by update_currenttheme; a save into slot 0 also sets it.
    ''' </summary>
    Public CurrentThemeName As String

    ''' <summary>
    ''' Display name per category, indexed 1 to 23 by save_complete; index 0 is not assigned in this
    ''' file.
    ''' </summary>
    Private SelectionNames(23) As String
    ''' <summary>
    ''' Entries per category, up to 24 categories by 501 entries; save_complete treats entry 1 of
    ''' each category as its default name.
    ''' </summary>
    Private SelectionList(23, 500) As String
    ''' <summary>
    ''' Name chosen per category; save_complete sets the saved slot's entry from the theme name box.
    ''' </summary>
    Private ActualSelections(23) As String

#End Region

    Friend WithEvents DetailBox As System.Windows.Forms.Panel
    Friend WithEvents ThemeGroup As System.Windows.Forms.Panel
    Friend WithEvents BrowseBox As System.Windows.Forms.Panel
    Friend WithEvents savepanel As System.Windows.Forms.Panel
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents tt3 As System.Windows.Forms.RadioButton
    Friend WithEvents tt2 As System.Windows.Forms.RadioButton
    Friend WithEvents tt1 As System.Windows.Forms.RadioButton
    Friend WithEvents tt0 As System.Windows.Forms.RadioButton
    Friend WithEvents tt4 As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonBrowse As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonSelection As System.Windows.Forms.PictureBox
    Friend WithEvents savebutton As System.Windows.Forms.PictureBox
    Friend WithEvents optionsbutton As System.Windows.Forms.PictureBox
    Friend WithEvents endbutton As System.Windows.Forms.PictureBox
    Friend WithEvents submitbutton As System.Windows.Forms.PictureBox
    Friend WithEvents propertiesbutton As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_properties As System.Windows.Forms.Label
    Friend WithEvents selectthisbutton As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_select As System.Windows.Forms.Label
    Friend WithEvents lbl_quicksel As System.Windows.Forms.Label
    Friend WithEvents quickselbutton As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_options As System.Windows.Forms.Label
    Friend WithEvents lbl_save As System.Windows.Forms.Label
    Friend WithEvents lbl_seldetails As System.Windows.Forms.Label
    Friend WithEvents lbl_browse As System.Windows.Forms.Label
    Friend WithEvents lbl_submit As System.Windows.Forms.Label
    Friend WithEvents lbl_end As System.Windows.Forms.Label

    ''' <summary>
    ''' Returns bit bytenum (0 = least significant) of inbyte by subtracting powers of two from high
    ''' to low. For example, 37 = 32 + 4 + 1 sets bits 5, 2 and 0, so bytenum 2 returns True. A
    ''' bytenum outside 0 to 7 indexes past the array.
    ''' </summary>
    Public Function byte_to_bit(ByVal inbyte As Byte, ByVal bytenum As Integer) As Boolean

        'a Number from 0 to 7 is needed, 0 being first and 7 being last
        Dim n As Byte
        Dim bit(7) As Boolean
        ReDim bit(7)
        n = inbyte
        If n >= 128 Then bit(7) = True : n = n - 128
        If n >= 64 Then bit(6) = True : n = n - 64
        If n >= 32 Then bit(5) = True : n = n - 32
        If n >= 16 Then bit(4) = True : n = n - 16
        If n >= 8 Then bit(3) = True : n = n - 8
        If n >= 4 Then bit(2) = True : n = n - 4
        If n >= 2 Then bit(1) = True : n = n - 2
        If n >= 1 Then bit(0) = True : n = n - 1

        If bit(bytenum) Then
            byte_to_bit = True
        Else
            byte_to_bit = False
        End If

    End Function
    ''' <summary>
    ''' Packs 8-bit R, G and B into a 16-bit 5-6-5 value by keeping the top 5 bits of red, the top 6
    ''' of green and the top 5 of blue. For example, R=255, G=128, B=0 gives red bits 15 to 11
    ''' (63488) plus green bit 7 moved to bit 10 (1024), for 64512.
    ''' </summary>
    Public Function c_rgbto16(ByVal inbyteR As Byte, ByVal inbyteG As Byte, ByVal inbyteB As Byte) As Integer
        Dim r, g, b As Integer
        Dim bit(16) As Boolean
        r = inbyteR
        g = inbyteG
        b = inbyteB

        bit(15) = byte_to_bit(r, 7)
        bit(14) = byte_to_bit(r, 6)
        bit(13) = byte_to_bit(r, 5)
        bit(12) = byte_to_bit(r, 4)
        bit(11) = byte_to_bit(r, 3)
        bit(10) = byte_to_bit(g, 7)
        bit(9) = byte_to_bit(g, 6)
        bit(8) = byte_to_bit(g, 5)
        bit(7) = byte_to_bit(g, 4)
        bit(6) = byte_to_bit(g, 3)
        bit(5) = byte_to_bit(g, 2)
        bit(4) = byte_to_bit(b, 7)
        bit(3) = byte_to_bit(b, 6)
        bit(2) = byte_to_bit(b, 5)
        bit(1) = byte_to_bit(b, 4)
        bit(0) = byte_to_bit(b, 3)

        ' Rebuilds the integer from the 16 flags, bit n adding 2^n.
        Dim sum As Integer
        sum = 0

        If bit(0) Then sum = sum + 1
        If bit(1) Then sum = sum + 2
        If bit(2) Then sum = sum + 4
        If bit(3) Then sum = sum + 8
        If bit(4) Then sum = sum + 16
        If bit(5) Then sum = sum + 32
        If bit(6) Then sum = sum + 64
        If bit(7) Then sum = sum + 128
        If bit(8) Then sum = sum + 256
        If bit(9) Then sum = sum + 512
        If bit(10) Then sum = sum + 1024
        If bit(11) Then sum = sum + 2048
        If bit(12) Then sum = sum + 4096
        If bit(13) Then sum = sum + 8192
        If bit(14) Then sum = sum + 16384
        If bit(15) Then sum = sum + 32768

        Return sum
    End Function
    ''' <summary>
    ''' Reduces an 8-bit alpha to 4 bits by keeping its top nibble. For example, 200 (binary
    ''' 11001000) gives 1100, which is 12. innum must fit in a byte, because it is passed where a
    ''' Byte is expected.
    ''' </summary>
    Public Function c_alphato4(ByVal innum As Integer) As Byte
        Dim bit(3) As Boolean
        bit(3) = byte_to_bit(innum, 7)
        bit(2) = byte_to_bit(innum, 6)
        bit(1) = byte_to_bit(innum, 5)
        bit(0) = byte_to_bit(innum, 4)

        Dim sum As Byte
        sum = 0
        If bit(0) Then sum = sum + 1
        If bit(1) Then sum = sum + 2
        If bit(2) Then sum = sum + 4
        If bit(3) Then sum = sum + 8

        c_alphato4 = sum

    End Function

    ''' <summary>
    ''' Unlike c_rgbto16, expects components that are already reduced and takes their LOW bits: 5 of
    ''' red, 6 of green and 5 of blue. These are placed at bits 15 to 11, 10 to 5 and 4 to 0. For
    ''' example, R=1, G=2, B=3 gives 2048 + 64 + 3 = 2115, and R=31, G=63, B=31 gives 65535.
    ''' </summary>
    Public Function comb16(ByVal inbyteR As Byte, ByVal inbyteG As Byte, ByVal inbyteB As Byte) As Integer
        Dim bit(16) As Boolean
        bit(15) = byte_to_bit(inbyteR, 4)
        bit(14) = byte_to_bit(inbyteR, 3)
        bit(13) = byte_to_bit(inbyteR, 2)
        bit(12) = byte_to_bit(inbyteR, 1)
        bit(11) = byte_to_bit(inbyteR, 0)
        bit(10) = byte_to_bit(inbyteG, 5)
        bit(9) = byte_to_bit(inbyteG, 4)
        bit(8) = byte_to_bit(inbyteG, 3)
        bit(7) = byte_to_bit(inbyteG, 2)
        bit(6) = byte_to_bit(inbyteG, 1)
        bit(5) = byte_to_bit(inbyteG, 0)
        bit(4) = byte_to_bit(inbyteB, 4)
        bit(3) = byte_to_bit(inbyteB, 3)
        bit(2) = byte_to_bit(inbyteB, 2)
        bit(1) = byte_to_bit(inbyteB, 1)
        bit(0) = byte_to_bit(inbyteB, 0)

        Dim sum As Integer
        sum = 0

        If bit(0) Then sum = sum + 1
        If bit(1) Then sum = sum + 2
        If bit(2) Then sum = sum + 4
        If bit(3) Then sum = sum + 8
        If bit(4) Then sum = sum + 16
        If bit(5) Then sum = sum + 32
        If bit(6) Then sum = sum + 64
        If bit(7) Then sum = sum + 128
        If bit(8) Then sum = sum + 256
        If bit(9) Then sum = sum + 512
        If bit(10) Then sum = sum + 1024
        If bit(11) Then sum = sum + 2048
        If bit(12) Then sum = sum + 4096
        If bit(13) Then sum = sum + 8192
        If bit(14) Then sum = sum + 16384
        If bit(15) Then sum = sum + 32768

        comb16 = sum
    End Function
    ''' <summary>
    ''' Save handler: rejects an empty name and names starting with the reserved prefixes, then
    ''' saves into each slot whose option button is checked.
    ''' </summary>
    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        'User wants to save theme
        If Len(TextBox2.Text) < 1 Then
            MsgBox("You must specify a name for this theme...")
            Exit Sub
        End If

        Dim useupper As String
        ' Uppercasing makes the prefix test case-insensitive, so "random1" is rejected as well.
        useupper = UCase(TextBox2.Text)

        If useupper.StartsWith("WX-INFLUENCED") Or useupper.StartsWith("RANDOM") Then
            MsgBox("User theme names cannot start with 'Wx-Influenced' or 'Random' prefixes.  Please choose another name.")
            Exit Sub
        End If

        ' Only a slot 0 save updates CurrentThemeName. AndAlso skips Save_Theme when tt0 is
        ' unchecked, which matches the nested Ifs used for the other slots.
        If tt0.Checked = True AndAlso Save_Theme(TextBox2.Text, 0) Then
            save_complete(TextBox2.Text, 0)
            CurrentThemeName = TextBox2.Text
        End If
        If tt1.Checked = True Then If Save_Theme(TextBox2.Text, 1) Then save_complete(TextBox2.Text, 1)
        If tt2.Checked = True Then If Save_Theme(TextBox2.Text, 2) Then save_complete(TextBox2.Text, 2)
        If tt3.Checked = True Then If Save_Theme(TextBox2.Text, 3) Then save_complete(TextBox2.Text, 3)
        If tt4.Checked = True Then If Save_Theme(TextBox2.Text, 4) Then save_complete(TextBox2.Text, 4)

    End Sub
    ''' <summary>
    ''' After a successful save, resets every category's name to its first list entry and loads the
    ''' saved theme. It then puts the new name into the saved slot and refreshes the preview,
    ''' browser and selection views before hiding the save panel.
    ''' </summary>
    Private Sub save_complete(ByVal instr As String, ByVal innum As Integer)

        ' The list must be rebuilt first, because the defaults copied below come from
        ' SelectionList entry 1 of each category.
        build_selection_list()

        SelectionNames(1) = SelectionList(1, 1)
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

        Load_Theme(instr, innum)

        ' Assigned after Load_Theme, so the saved slot ends up showing the name just saved rather
        ' than its default.
        SelectionNames(innum) = instr


        Preview_Refresh()
        Browser_Refresh()


        ' Reads the text box rather than instr; from Button4_Click_1 the two are the same value.
        ActualSelections(innum) = TextBox2.Text
        Selection_Refresh()
        MsgBox("Theme saved!")
        save_hide()
    End Sub
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        save_hide()
    End Sub
    ''' <summary>
    ''' Pressed state: loads the "down" image from the installation's UI_Resources folder and
    ''' whitens the label. The image is read from disk on every press.
    ''' </summary>
    Private Sub browsercall_mouse(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonBrowse.MouseDown, lbl_browse.MouseDown
        ButtonBrowse.Image = Image.FromFile(drawing_path(Me.Installation_Path & "UI_Resources\large-browse-down.png"))
        Me.lbl_browse.ForeColor = Color.White : Me.lbl_browse.Refresh()

    End Sub
    ''' <summary>
    ''' Release restores the normal image and the label's blue colour, then opens the browser only
    ''' if it is not already visible; when it is visible, only the redraw happens.
    ''' </summary>
    Private Sub browsercall_mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonBrowse.MouseUp, lbl_browse.MouseUp
        ButtonBrowse.Image = Image.FromFile(drawing_path(Me.Installation_Path & "UI_Resources\large-browse-up.png"))
        ' ARGB (255, 153, 177, 236) is the idle label colour that every mouse-up handler here
        ' restores.
        Me.lbl_browse.ForeColor = Color.FromArgb(255, 153, 177, 236)
        Me.lbl_browse.Refresh()
        Me.ButtonBrowse.Refresh()
        If Me.BrowseBox.Visible = True Then
        Else
            browser_action()
        End If

    End Sub
    Private Sub selcall_mouse(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonSelection.MouseDown, lbl_seldetails.MouseDown
        ButtonSelection.Image = Image.FromFile(drawing_path(Me.Installation_Path & "UI_Resources\seldetail-down.png"))
        Me.lbl_seldetails.ForeColor = Color.White : Me.lbl_seldetails.Refresh()
    End Sub
    ''' <summary>
    ''' Same pattern as the browse button, but it opens the detail view through sel_action only when
    ''' DetailBox is hidden.
    ''' </summary>
    Private Sub selcall_mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonSelection.MouseUp, lbl_seldetails.MouseUp
        ButtonSelection.Image = Image.FromFile(drawing_path(Me.Installation_Path & "UI_Resources\seldetail-up.png"))
        Me.lbl_seldetails.ForeColor = Color.FromArgb(255, 153, 177, 236)
        Me.lbl_seldetails.Refresh()
        Me.ButtonSelection.Refresh()
        If Me.DetailBox.Visible = True Then
        Else
            sel_action()
        End If


    End Sub
    Private Sub save_mouse(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles savebutton.MouseDown, lbl_save.MouseDown
        savebutton.Image = Image.FromFile(drawing_path(Me.Installation_Path & "UI_Resources\save-down.png"))
        Me.lbl_save.ForeColor = Color.White : Me.lbl_save.Refresh()
    End Sub
    ''' <summary>
    ''' Unlike browse and details, save runs its action on every release, with no visibility check.
    ''' </summary>
    Private Sub save_mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles savebutton.MouseUp, lbl_save.MouseUp
        savebutton.Image = Image.FromFile(drawing_path(Me.Installation_Path & "UI_Resources\save-up.png"))
        Me.lbl_save.ForeColor = Color.FromArgb(255, 153, 177, 236)
        Me.lbl_save.Refresh()
        Me.savebutton.Refresh()
        save_butact()
    End Sub
    Private Sub options_mouse(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles optionsbutton.MouseDown, lbl_options.MouseDown
        optionsbutton.Image = Image.FromFile(drawing_path(Me.Installation_Path & "UI_Resources\options-down.png"))
        Me.lbl_options.ForeColor = Color.White : Me.lbl_options.Refresh()
    End Sub
    Private Sub options_mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles optionsbutton.MouseUp, lbl_options.MouseUp
        optionsbutton.Image = Image.FromFile(drawing_path(Me.Installation_Path & "UI_Resources\options-up.png"))
        Me.optionsbutton.Refresh()
        Me.lbl_options.ForeColor = Color.FromArgb(255, 153, 177, 236)
        Me.lbl_options.Refresh()
        options_act()
    End Sub
    Private Sub end_mouse(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles endbutton.MouseDown, lbl_end.MouseDown
        endbutton.Image = Image.FromFile(drawing_path(Me.Installation_Path & "UI_Resources\quit-down.png"))
        Me.lbl_end.ForeColor = Color.White : Me.lbl_end.Refresh()
    End Sub
    ''' <summary>
    ''' End terminates the whole application at once, after the button has been redrawn in its
    ''' released state.
    ''' </summary>
    Private Sub end_mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles endbutton.MouseUp, lbl_end.MouseUp
        endbutton.Image = Image.FromFile(drawing_path(Me.Installation_Path & "UI_Resources\quit-up.png"))
        Me.lbl_end.ForeColor = Color.FromArgb(255, 153, 177, 236)
        Me.lbl_end.Refresh()
        Me.endbutton.Refresh()
        End
    End Sub
    Private Sub submit_mouse(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles submitbutton.MouseDown, lbl_submit.MouseDown
        submitbutton.Image = Image.FromFile(drawing_path(Me.Installation_Path & "UI_Resources\submit-down.png"))
        Me.lbl_submit.ForeColor = Color.White : Me.lbl_submit.Refresh()

    End Sub
    ''' <summary>
    ''' Release submits through submit_to_fs9 with False as its argument.
    ''' </summary>
    Private Sub submit_mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles submitbutton.MouseUp, lbl_submit.MouseUp
        submitbutton.Image = Image.FromFile(drawing_path(Me.Installation_Path & "UI_Resources\submit-up.png"))
        Me.lbl_submit.ForeColor = Color.FromArgb(255, 153, 177, 236)
        Me.lbl_submit.Refresh()
        Me.submitbutton.Refresh()
        submit_to_fs9(False)
    End Sub
    Private Sub prop_mouse(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles propertiesbutton.MouseDown, lbl_properties.MouseDown
        propertiesbutton.Image = Image.FromFile(drawing_path(Me.Installation_Path & "UI_Resources\prop-down.png"))
        Me.lbl_properties.ForeColor = Color.White : Me.lbl_properties.Refresh()

    End Sub
    Private Sub prop_mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles propertiesbutton.MouseUp, lbl_properties.MouseUp
        propertiesbutton.Image = Image.FromFile(drawing_path(Me.Installation_Path & "UI_Resources\prop-up.png"))
        Me.propertiesbutton.Refresh()
        Me.lbl_properties.ForeColor = Color.FromArgb(255, 153, 177, 236)
        Me.lbl_properties.Refresh()
        prop_butact()
    End Sub
    ''' <summary>
    ''' Reuses the submit button's images for the select button.
    ''' </summary>
    Private Sub selectthis_mouse(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles selectthisbutton.MouseDown, lbl_select.MouseDown
        selectthisbutton.Image = Image.FromFile(drawing_path(Me.Installation_Path & "UI_Resources\submit-down.png"))
        Me.lbl_select.ForeColor = Color.White : Me.lbl_select.Refresh()

    End Sub
    Private Sub selectthis_mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles selectthisbutton.MouseUp, lbl_select.MouseUp
        selectthisbutton.Image = Image.FromFile(drawing_path(Me.Installation_Path & "UI_Resources\submit-up.png"))
        Me.selectthisbutton.Refresh()
        Me.lbl_select.ForeColor = Color.FromArgb(255, 153, 177, 236)
        Me.lbl_select.Refresh()
        makeselection()
    End Sub
    Private Sub quicksel_mouse(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles quickselbutton.MouseDown, lbl_quicksel.MouseDown
        quickselbutton.Image = Image.FromFile(drawing_path(Me.Installation_Path & "UI_Resources\quicksel-down.png"))
        Me.lbl_quicksel.ForeColor = Color.White : Me.lbl_quicksel.Refresh()

    End Sub
    Private Sub quicksel_mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles quickselbutton.MouseUp, lbl_quicksel.MouseUp
        quickselbutton.Image = Image.FromFile(drawing_path(Me.Installation_Path & "UI_Resources\quicksel-up.png"))
        Me.lbl_quicksel.ForeColor = Color.FromArgb(255, 153, 177, 236)
        Me.lbl_quicksel.Refresh()
        Me.quickselbutton.Refresh()
        quicksel_act()
    End Sub
    ''' <summary>
    ''' Hides the save, properties and option panels, shrinks away BrowseBox and DetailBox if they
    ''' are shown, and grows ThemeGroup in if it is hidden. It then slides ThemeGroup right when it
    ''' sits near the left edge and refreshes the preview. Each step sets a size or position and
    ''' calls Refresh so the change is drawn at once.
    ''' </summary>
    Private Sub quicksel_act()

        ''''' This is an effect to show the list On the LEFT side of the screen

        AutoSelect = False

        Dim grouppos As Drawing.Point
        Dim actualsize_B As Drawing.Size
        Dim shrinksize As Drawing.Size
        Dim temp3 As Drawing.Point
        '*****First, hide the "SAVE" panel

        savepanel.Visible = False

        '*****Hide the Properties Panel
        proppanel.Visible = False

        '*****Hide the Option Panel
        optionpanel.Visible = False


        ''  Shrink the Browse Box
        If BrowseBox.Visible = True Then
            shrinksize = BrowseBox.Size
            actualsize_B = BrowseBox.Size
            ' Each pass scales the box by 0.6 until either side is 10 or less, because the
            ' condition uses And. Sizes are integers, so 300 tall goes 180, 108, 65, 39, 23, 14, 8
            ' and then stops.
            Do While (BrowseBox.Size.Height > 10 And BrowseBox.Size.Width > 10)

                shrinksize.Width = shrinksize.Width * 0.6
                shrinksize.Height = shrinksize.Height * 0.6
                BrowseBox.Size = shrinksize
                BrowseBox.Refresh()
                If ThemeGroup.Visible = True Then ThemeGroup.Refresh()
            Loop

            ' Restores the full size after hiding so the box reappears at its normal size next
            ' time.
            BrowseBox.Visible = False
            BrowseBox.Size = actualsize_B
        End If


        If Me.ThemeGroup.Visible = True Then
        Else
            'ThemeBox is currently invisible
            'Make  ThemeGroup itty-bitty and grow
            shrinksize.Width = 10
            ' The grow animation starts from a fixed 10x10, whatever shrinksize held from the
            ' browse-box shrink.
            shrinksize.Height = 10
            actualsize_B = ThemeGroup.Size
            ThemeGroup.Size = shrinksize
            ThemeGroup.Visible = True
            ThemeGroup.BringToFront()
            ThemeGroup.Refresh()

            ' Grows by 1.4 per pass until either side reaches 60% of the saved size, then snaps to
            ' the full size. For example, sides of 10 become 14, 20, 28, 39 and so on.
            Do While (ThemeGroup.Size.Height < (actualsize_B.Height * 0.6) And ThemeGroup.Size.Width < (actualsize_B.Width * 0.6))   'grow ThemeGroup towards original size
                shrinksize.Width = shrinksize.Width * 1.4
                shrinksize.Height = shrinksize.Height * 1.4
                ThemeGroup.Size = shrinksize
                ThemeGroup.Refresh()
            Loop
            ThemeGroup.Size = actualsize_B
            ThemeGroup.Refresh()
        End If


        If DetailBox.Visible = True Then
            shrinksize = DetailBox.Size
            actualsize_B = DetailBox.Size
            ' Same 0.6 shrink as the browse box, ending with DetailBox hidden and restored to its
            ' full size.
            Do While (DetailBox.Size.Height > 10 And DetailBox.Size.Width > 10)


                shrinksize.Width = shrinksize.Width * 0.6
                shrinksize.Height = shrinksize.Height * 0.6
                DetailBox.Size = shrinksize
                DetailBox.Refresh()
            Loop
            DetailBox.Visible = False
            DetailBox.Size = actualsize_B
        End If

        grouppos.Y = ThemeGroup.Location.Y
        grouppos.X = ThemeGroup.Location.X
        ' Only a group positioned left of X=40 is slid. X grows by 1.4 per step while the next
        ' step stays under 200, then it is set to exactly 200. For example, 30 goes 42, 59, 83,
        ' 116, 162, and then 162 * 1.4 = 226.8 ends the loop and X becomes 200.
        If grouppos.X < 40 Then
            Do While (ThemeGroup.Location.X * 1.4 < 200)
                temp3 = ThemeGroup.Location
                grouppos.X = temp3.X * 1.4
                ThemeGroup.Location = grouppos
                ThemeGroup.Refresh()
            Loop
            grouppos.X = 200
            ThemeGroup.Location = grouppos

            If ThemeGroupIndex > 4 Then
                ThemeGroupIndex = 0
            End If
        End If
        Preview_Refresh()

    End Sub


    ''' <summary>
    ''' Asks for the folder that backup and restore use.
    ''' </summary>
    Private Sub Button116_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button116.Click
        Dim myfolder As FolderBrowserDialog
        myfolder = New FolderBrowserDialog


        myfolder.Description = "Select your FS9 folder..."
        myfolder.ShowNewFolderButton = False
        myfolder.RootFolder = Environment.SpecialFolder.Desktop
        Dim selectedfolder As String
        ' If the dialog is cancelled, selectedfolder stays Nothing, which VB compares equal to "",
        ' so the next line exits.
        If DialogResult.OK = myfolder.ShowDialog() Then selectedfolder = myfolder.SelectedPath

        If selectedfolder = "" Then Exit Sub

        ' The trailing backslash is needed because backup_original_textures and
        ' restore_original_textures append "Texture\" directly to oFS9Folder.
        If selectedfolder.EndsWith("\") = False Then selectedfolder = selectedfolder & "\"
        oFS9Folder = selectedfolder
        txto_fs9folder.Text = selectedfolder


    End Sub
    ''' <summary>
    ''' Copies every file directly inside the chosen folder's Texture subfolder into
    ''' Original_FS9_Textures under the installation path. The backup folder is created first if Dir
    ''' reports it missing, and subfolders are not copied.
    ''' </summary>
    Private Sub backup_original_textures()

        Dim txtInfo As DirectoryInfo
        Dim txtFiles() As FileInfo
        Dim txtFile As FileInfo
        Try
            If Dir(Me.Installation_Path & "Original_FS9_Textures", FileAttribute.Directory) = "" Then MkDir(Me.Installation_Path & "Original_FS9_Textures")

            txtInfo = New DirectoryInfo(oFS9Folder & "Texture\")
            txtFiles = txtInfo.GetFiles("*.*")
            ' FileCopy overwrites existing copies, so repeating the backup replaces earlier files.
            ' On any exception the loop stops, files copied so far stay, and a message shows the
            ' error.
            For Each txtFile In txtFiles
                FileCopy(txtFile.FullName, Me.Installation_Path & "Original_FS9_Textures\" & txtFile.Name)
            Next

            MsgBox("Your complete original FS9 Texture folder (pre-JALVOTRO) has been backed up.  To restore these textures at any time, use the 'Restore Original Textures' button in the Options screen.")
        Catch ex As Exception
            MsgBox("Unable to backup FS9 Texture Folder..." & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Reverse of the backup: copies each backed-up file over the same name in the Texture
    ''' subfolder. Files in Texture that have no backup copy are left alone, and an exception stops
    ''' the copying partway.
    ''' </summary>
    Private Sub restore_original_textures()

        Dim txtInfo As DirectoryInfo
        Dim txtFiles() As FileInfo
        Dim txtFile As FileInfo
        Try
            txtInfo = New DirectoryInfo(Me.Installation_Path & "Original_FS9_Textures\")
            txtFiles = txtInfo.GetFiles("*.*")
            For Each txtFile In txtFiles
                FileCopy(txtFile.FullName, oFS9Folder & "Texture\" & txtFile.Name)
            Next

            MsgBox("Your original pre-JALVOTRO texture folder has been restored!")
        Catch ex As Exception
            MsgBox("Unable to restore texture folder..." & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Shows a wait form and calls Refresh so it is painted before the restore blocks the UI
    ''' thread. The form is closed once the copying ends.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim infoform As New Information
        infoform.Show()
        infoform.Label1.Text = "Please wait while your original pre-JALVOTRO FS9 Texture folder is restored..."
        infoform.Refresh()
        restore_original_textures()
        infoform.Close()
    End Sub
    ''' <summary>
    ''' Rewrites the settings .ini in the installation folder so it ends with one CurrentTheme line
    ''' holding CurrentThemeName. Every blank line and every line containing "CurrentTheme" is
    ''' dropped, and the others keep their order.
    ''' </summary>
    Public Sub update_currenttheme()
        Dim asgini As Integer
        Dim asgini_string(20) As String
        asgini = FreeFile()
        Dim asgini_number As Integer
        ' JALVOTRO.ini must already exist, because opening it for Input fails otherwise.
        FileOpen(asgini, Me.Installation_Path & "JALVOTRO.ini", OpenMode.Input)
        Dim readini As String

        Do While Not EOF(asgini)
            readini = LineInput(asgini)
            ' InStr is case-sensitive, so only the exact text "CurrentTheme" causes a line to be
            ' dropped. Kept lines fill indices 1 to 20, which limits the file to 20 other
            ' non-blank lines.
            If InStr(readini, "CurrentTheme") <= 0 And Len(readini) > 0 Then
                asgini_number = asgini_number + 1
                asgini_string(asgini_number) = readini
            End If

        Loop

        FileClose(asgini)

        ' Output mode truncates the file, so the kept lines were buffered before it is reopened
        ' with the same file number. For example, "A = 1", a blank line and CurrentTheme = "Old"
        ' become "A = 1" followed by CurrentTheme = "New".
        FileOpen(asgini, Me.Installation_Path & "JALVOTRO.ini", OpenMode.Output)

        Dim linenum As Integer


        For linenum = 1 To asgini_number
            PrintLine(asgini, asgini_string(linenum))
        Next

        ' Chr(34) wraps the theme name in double quotes.
        PrintLine(asgini, "CurrentTheme = " & Chr(34) & Me.CurrentThemeName & Chr(34))

        FileClose(asgini)

    End Sub

    Private Sub lbl_backtobrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_backtobrowse.Click
        browser_action()
    End Sub


    Private Sub ThemeGroup_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ThemeGroup.Paint

    End Sub
End Class

'**Define some type of variable scope that is accessible to all the object in the form

Public Class myForms

#Region "Forms References"

    ''' <summary>
    ''' Shared by all code through FormMain; it stays Nothing until the setter is called.
    ''' </summary>
    Private Shared m_Form_Main As Form_Main


    Shared Property FormMain() As Form_Main
        Get
            Return m_Form_Main
        End Get
        Set(ByVal Value As Form_Main)
            m_Form_Main = Value
        End Set
    End Property

#End Region

End Class

''' <summary>
''' Groups structures whose fields follow bitmap header layouts; nothing here reads or writes them.
''' </summary>
Public Class bmclass

    ''' <summary>
    ''' One mask per colour channel, used by bitmaps that describe pixel formats through bit-field
    ''' masks.
    ''' </summary>
    Public Structure bms_BitFieldsMask
        Dim RedMask As Integer      ' 4 bytes
        Dim GreenMask As Integer    ' 4 bytes
        Dim BlueMask As Integer     ' 4 bytes
        Dim AlphaMask As Integer    ' 4 bytes
    End Structure
    ''' <summary>
    ''' File-level header: the two type bytes, the total size and the offset where pixel data
    ''' begins.
    ''' </summary>
    Public Structure bms_BitMapHeader
        Dim FileType1 As Byte ' should be 'B'on a bm2
        Dim FileType2 As Byte ' should be 'M'on a bm2
        Dim FileSize As Integer ' filesize
        Dim unk1 As Short
        Dim res1 As Short
        Dim res2 As Integer
        Dim BitmapOffset As Integer


    End Structure
    ''' <summary>
    ''' Per-image information: dimensions, plane count, bits per pixel, compression, data size,
    ''' resolution and colour counts.
    ''' </summary>
    Public Structure bms_BitMapInfo
        Dim Height As Integer          ' 4 bytes
        Dim Width As Integer           ' 4 bytes
        Dim Size As Long
        Dim Planes As Short          ' 2 bytes
        Dim BitsPerPixel As Short    ' 2 bytes
        Dim Compression As Integer     ' 4 bytes
        Dim SizeOfBitmap As Integer    ' 4 bytes
        Dim HorzResolution As Integer  ' 4 bytes
        Dim VertResolution As Integer  ' 4 bytes
        Dim ColorsUsed As Integer      ' 4 bytes
        Dim ColorsImportant As Integer ' 4 bytes
    End Structure
    ''' <summary>
    ''' Header with four identifier bytes, header length, image size and mipmap count.
    ''' </summary>
    Public Structure bms_FS70
        Dim ID1 As Byte
        Dim ID2 As Byte
        Dim ID3 As Byte
        Dim ID4 As Byte ' should be 'FS70'
        Dim HeaderLength As Integer
        Dim imagesize As Integer
        Dim unk2 As Short
        Dim Mipcount As Short
        Dim unk3 As Integer

    End Structure
    ''' <summary>
    ''' Fields are in blue, green, red, alpha order, which is the byte order of bitmap palette
    ''' entries.
    ''' </summary>
    Public Structure bms_PaletteEntry
        Dim Blue As Byte            ' 1 byte
        Dim Green As Byte           ' 1 byte
        Dim Red As Byte             ' 1 byte
        Dim Alpha As Byte           ' 1 byte
    End Structure
    ''' <summary>
    ''' File header and info header in one structure, with fields named after the bf and bi members
    ''' of the standard bitmap headers.
    ''' </summary>
    Public Structure bms_new
        Dim bfType1 As Byte ' should be 'B'on a bm2
        Dim bfType2 As Byte ' should be 'M'on a bm2
        Dim bfSize As Integer
        Dim bfReserved As Integer
        Dim bfOffSet As Integer
        Dim biSize As Integer
        Dim biWidth As Integer
        Dim biHeight As Integer
        Dim biPlanes As Short
        Dim biBitCount As Short
        Dim biCompression As Integer
        Dim biSizeImage As Integer
        Dim biXPPM As Integer
        Dim biYPPM As Integer
        Dim biClrUsed As Integer
        Dim biClrImportant As Integer
    End Structure

End Class
