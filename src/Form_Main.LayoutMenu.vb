Partial Public Class Form_Main

#Region "Windows Form Designer generated code "
''' <summary>
''' Styles and places the save-panel controls and the bottom toolbar, then sets up the form itself,
''' adds the top-level panels and toolbar controls to it, and resumes layout on each panel and on
''' the form. DebuggerStepThrough makes the debugger step over the whole body. tt4 gets its color,
''' position, size, tab index and text here. Its BackColor, Cursor and Font are set in LayoutPanels.
''' The two sets of properties do not overlap, so neither method overwrites what the other assigns,
''' whichever runs first.
''' </summary>
<System.Diagnostics.DebuggerStepThrough()> Private Sub LayoutMenu()
        ' The ResourceManager built from Form_Main's type reads the form's embedded resource set.
        ' Every Image, BackgroundImage and Icon below is fetched from it by key. For a key that
        ' the set does not contain, GetObject returns Nothing and CType passes it through, so that
        ' picture stays empty instead of raising an error.
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form_Main))
        ' The five type choices form one column on savepanel, each 144×16 at x=104, in 16-pixel
        ' steps: tt0 at y=152, then 168, 184 and 200, and tt4 at 216. The "Type" caption sits
        ' above them at y=136. Adding another choice means shifting every row below it by 16.
        tt4.ForeColor = System.Drawing.Color.FromArgb(224, 224, 224)
        tt4.Location = New System.Drawing.Point(104, 216)
        tt4.Name = "tt4"
        tt4.Size = New System.Drawing.Size(144, 16)
        tt4.TabIndex = 125
        tt4.Text = "Environment Theme"
        Label11.BackColor = System.Drawing.Color.Transparent
        ' Small caption style shared by Label10, Label11 and the toolbar labels: Tahoma 6.75 pt in
        ' GDI character set 0. The trailing ! makes the size a Single literal, which is the type
        ' the Font constructor takes.
        Label11.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label11.ForeColor = System.Drawing.Color.FromArgb(153, 177, 236)
        Label11.Location = New System.Drawing.Point(104, 136)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(112, 16)
        Label11.TabIndex = 124
        Label11.Text = "Type"
        Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        tt3.BackColor = System.Drawing.Color.Transparent
        tt3.Cursor = System.Windows.Forms.Cursors.Hand
        tt3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        tt3.ForeColor = System.Drawing.Color.FromArgb(224, 224, 224)
        tt3.Location = New System.Drawing.Point(104, 200)
        tt3.Name = "tt3"
        tt3.Size = New System.Drawing.Size(144, 16)
        tt3.TabIndex = 123
        tt3.Text = "Sky Color Theme"
        tt2.BackColor = System.Drawing.Color.Transparent
        tt2.Cursor = System.Windows.Forms.Cursors.Hand
        tt2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        tt2.ForeColor = System.Drawing.Color.FromArgb(224, 224, 224)
        tt2.Location = New System.Drawing.Point(104, 184)
        tt2.Name = "tt2"
        tt2.Size = New System.Drawing.Size(144, 16)
        tt2.TabIndex = 122
        tt2.Text = "Cirrus Cloud Theme"
        tt1.BackColor = System.Drawing.Color.Transparent
        tt1.Cursor = System.Windows.Forms.Cursors.Hand
        tt1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        tt1.ForeColor = System.Drawing.Color.FromArgb(224, 224, 224)
        tt1.Location = New System.Drawing.Point(104, 168)
        tt1.Name = "tt1"
        tt1.Size = New System.Drawing.Size(144, 16)
        tt1.TabIndex = 121
        tt1.Text = "3D Cloud Theme"
        tt0.BackColor = System.Drawing.Color.Transparent
        ' tt0 is the only type choice created checked, and the only one of the five with TabStop
        ' set explicitly here.
        tt0.Checked = True
        tt0.Cursor = System.Windows.Forms.Cursors.Hand
        tt0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        tt0.ForeColor = System.Drawing.Color.FromArgb(224, 224, 224)
        tt0.Location = New System.Drawing.Point(104, 152)
        tt0.Name = "tt0"
        tt0.Size = New System.Drawing.Size(144, 16)
        tt0.TabIndex = 120
        tt0.TabStop = True
        tt0.Text = "Full Sky Theme"
        ' FromArgb with three arguments takes red, green and blue. Converting to Byte and back to
        ' Integer returns the same number, so this color equals FromArgb(192, 192, 255), the
        ' backing used by the buttons on every panel.
        Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' Cancel at x=24 and Save at x=184 are both 128×24 at y=384, ending at 152 and 312 with a
        ' 32-pixel gap between them. That is the same Cancel/Save placement used on proppanel and
        ' optionpanel.
        Button2.Location = New System.Drawing.Point(24, 384)
        Button2.Name = "Button2"
        Button2.Size = New System.Drawing.Size(128, 24)
        ' Tab order on savepanel follows TabIndex: Save (106), then the name box (109), then
        ' Cancel (111), then the type choices (120 to 125). Tab therefore reaches the Save button
        ' before the name field.
        Button2.TabIndex = 111
        Button2.Text = "Cancel"
        TextBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        TextBox2.ForeColor = System.Drawing.Color.White
        ' The only text input on savepanel, 208 wide at (64,96), just under the "Name" caption at
        ' (72,80). White text is set against the dark 64,64,64 background.
        TextBox2.Location = New System.Drawing.Point(64, 96)
        TextBox2.Name = "TextBox2"
        TextBox2.Size = New System.Drawing.Size(208, 20)
        TextBox2.TabIndex = 109
        TextBox2.Text = ""
        Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Button4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Button4.Location = New System.Drawing.Point(184, 384)
        Button4.Name = "Button4"
        Button4.Size = New System.Drawing.Size(128, 24)
        Button4.TabIndex = 106
        Button4.Text = "Save"
        Label9.BackColor = System.Drawing.Color.Transparent
        Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label9.ForeColor = System.Drawing.Color.FromArgb(255, 255, 192)
        ' The header starts at x=40, directly after the 32-pixel icon at x=8 (8+32=40). The
        ' proppanel and optionpanel headers use the same spacing.
        Label9.Location = New System.Drawing.Point(40, 8)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(144, 16)
        Label9.TabIndex = 105
        Label9.Text = "Save Theme"
        Label10.BackColor = System.Drawing.Color.Transparent
        Label10.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.ForeColor = System.Drawing.Color.FromArgb(153, 177, 236)
        Label10.Location = New System.Drawing.Point(72, 80)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(144, 16)
        Label10.TabIndex = 108
        Label10.Text = "Name"
        Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        ' Every toolbar icon is 32×32 at y=528 with TabStop=False, so Tab skips all of them and
        ' their TabIndex values (130 to 135, 142) play no part in keyboard order. The Hand cursor
        ' is the only pointer cue they get.
        ButtonBrowse.BackColor = System.Drawing.Color.Transparent
        ButtonBrowse.Cursor = System.Windows.Forms.Cursors.Hand
        ' Each toolbar image is looked up under "<control name>.Image". Renaming a control without
        ' renaming its resource entry leaves GetObject without a match and the icon blank.
        ButtonBrowse.Image = CType(resources.GetObject("ButtonBrowse.Image"), System.Drawing.Image)
        ' Icon x positions are: optionsbutton 32, savebutton 112, quickselbutton 280,
        ' ButtonSelection 352, ButtonBrowse 432, submitbutton 592, endbutton 664. Each caption is
        ' placed so its centre is within four pixels of its icon's centre. For example,
        ' ButtonBrowse's centre is 432+16=448 and lbl_browse's is 416+60/2=446.
        ButtonBrowse.Location = New System.Drawing.Point(432, 528)
        ButtonBrowse.Name = "ButtonBrowse"
        ButtonBrowse.Size = New System.Drawing.Size(32, 32)
        ButtonBrowse.TabIndex = 130
        ButtonBrowse.TabStop = False
        ButtonSelection.BackColor = System.Drawing.Color.Transparent
        ButtonSelection.Cursor = System.Windows.Forms.Cursors.Hand
        ButtonSelection.Image = CType(resources.GetObject("ButtonSelection.Image"), System.Drawing.Image)
        ButtonSelection.Location = New System.Drawing.Point(352, 528)
        ButtonSelection.Name = "ButtonSelection"
        ButtonSelection.Size = New System.Drawing.Size(32, 32)
        ButtonSelection.TabIndex = 131
        ButtonSelection.TabStop = False
        savebutton.BackColor = System.Drawing.Color.Transparent
        savebutton.Cursor = System.Windows.Forms.Cursors.Hand
        savebutton.Image = CType(resources.GetObject("savebutton.Image"), System.Drawing.Image)
        savebutton.Location = New System.Drawing.Point(112, 528)
        savebutton.Name = "savebutton"
        savebutton.Size = New System.Drawing.Size(32, 32)
        savebutton.TabIndex = 132
        savebutton.TabStop = False
        optionsbutton.BackColor = System.Drawing.Color.Transparent
        optionsbutton.Cursor = System.Windows.Forms.Cursors.Hand
        optionsbutton.Image = CType(resources.GetObject("optionsbutton.Image"), System.Drawing.Image)
        optionsbutton.Location = New System.Drawing.Point(32, 528)
        optionsbutton.Name = "optionsbutton"
        optionsbutton.Size = New System.Drawing.Size(32, 32)
        optionsbutton.TabIndex = 133
        optionsbutton.TabStop = False
        endbutton.BackColor = System.Drawing.Color.Transparent
        endbutton.Cursor = System.Windows.Forms.Cursors.Hand
        endbutton.Image = CType(resources.GetObject("endbutton.Image"), System.Drawing.Image)
        endbutton.Location = New System.Drawing.Point(664, 528)
        endbutton.Name = "endbutton"
        endbutton.Size = New System.Drawing.Size(32, 32)
        endbutton.TabIndex = 134
        endbutton.TabStop = False
        submitbutton.BackColor = System.Drawing.Color.Transparent
        submitbutton.Cursor = System.Windows.Forms.Cursors.Hand
        submitbutton.Image = CType(resources.GetObject("submitbutton.Image"), System.Drawing.Image)
        submitbutton.Location = New System.Drawing.Point(592, 528)
        submitbutton.Name = "submitbutton"
        submitbutton.Size = New System.Drawing.Size(32, 32)
        submitbutton.TabIndex = 135
        submitbutton.TabStop = False
        ' Caption labels sit at y=560, directly under the icons (528+32). Being 12 high, they end
        ' at 572, inside the 584-pixel client height. An underlined font and the Hand cursor make
        ' them look like links.
        lbl_options.BackColor = System.Drawing.Color.Transparent
        lbl_options.Cursor = System.Windows.Forms.Cursors.Hand
        lbl_options.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_options.ForeColor = System.Drawing.Color.FromArgb(153, 177, 236)
        lbl_options.Location = New System.Drawing.Point(16, 560)
        lbl_options.Name = "lbl_options"
        lbl_options.Size = New System.Drawing.Size(60, 12)
        lbl_options.TabIndex = 136
        lbl_options.Text = "Options"
        lbl_options.TextAlign = System.Drawing.ContentAlignment.TopCenter
        lbl_save.BackColor = System.Drawing.Color.Transparent
        lbl_save.Cursor = System.Windows.Forms.Cursors.Hand
        lbl_save.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_save.ForeColor = System.Drawing.Color.FromArgb(153, 177, 236)
        lbl_save.Location = New System.Drawing.Point(96, 560)
        lbl_save.Name = "lbl_save"
        lbl_save.Size = New System.Drawing.Size(60, 12)
        lbl_save.TabIndex = 137
        lbl_save.Text = "Save Theme"
        lbl_save.TextAlign = System.Drawing.ContentAlignment.TopCenter
        lbl_seldetails.BackColor = System.Drawing.Color.Transparent
        lbl_seldetails.Cursor = System.Windows.Forms.Cursors.Hand
        lbl_seldetails.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_seldetails.ForeColor = System.Drawing.Color.FromArgb(153, 177, 236)
        ' lbl_seldetails is 72 wide rather than 60 to fit its longer text. Starting it at x=336
        ' puts its centre at 336+36=372, against ButtonSelection's centre of 352+16=368.
        lbl_seldetails.Location = New System.Drawing.Point(336, 560)
        lbl_seldetails.Name = "lbl_seldetails"
        lbl_seldetails.Size = New System.Drawing.Size(72, 12)
        lbl_seldetails.TabIndex = 138
        lbl_seldetails.Text = "Selection Details"
        lbl_seldetails.TextAlign = System.Drawing.ContentAlignment.TopCenter
        lbl_browse.BackColor = System.Drawing.Color.Transparent
        lbl_browse.Cursor = System.Windows.Forms.Cursors.Hand
        lbl_browse.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_browse.ForeColor = System.Drawing.Color.FromArgb(153, 177, 236)
        lbl_browse.Location = New System.Drawing.Point(416, 560)
        lbl_browse.Name = "lbl_browse"
        lbl_browse.Size = New System.Drawing.Size(60, 12)
        lbl_browse.TabIndex = 139
        lbl_browse.Text = "Browse"
        lbl_browse.TextAlign = System.Drawing.ContentAlignment.TopCenter
        lbl_submit.BackColor = System.Drawing.Color.Transparent
        lbl_submit.Cursor = System.Windows.Forms.Cursors.Hand
        lbl_submit.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_submit.ForeColor = System.Drawing.Color.FromArgb(153, 177, 236)
        lbl_submit.Location = New System.Drawing.Point(576, 560)
        lbl_submit.Name = "lbl_submit"
        lbl_submit.Size = New System.Drawing.Size(60, 12)
        lbl_submit.TabIndex = 140
        lbl_submit.Text = "Send to FS"
        lbl_submit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        lbl_end.BackColor = System.Drawing.Color.Transparent
        lbl_end.Cursor = System.Windows.Forms.Cursors.Hand
        lbl_end.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_end.ForeColor = System.Drawing.Color.FromArgb(153, 177, 236)
        lbl_end.Location = New System.Drawing.Point(648, 560)
        lbl_end.Name = "lbl_end"
        lbl_end.Size = New System.Drawing.Size(60, 12)
        lbl_end.TabIndex = 141
        lbl_end.Text = "Close"
        lbl_end.TextAlign = System.Drawing.ContentAlignment.TopCenter
        lbl_quicksel.BackColor = System.Drawing.Color.Transparent
        lbl_quicksel.Cursor = System.Windows.Forms.Cursors.Hand
        lbl_quicksel.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_quicksel.ForeColor = System.Drawing.Color.FromArgb(153, 177, 236)
        lbl_quicksel.Location = New System.Drawing.Point(264, 560)
        lbl_quicksel.Name = "lbl_quicksel"
        ' At 56 wide from x=264, the centre falls at 292, four pixels left of quickselbutton's
        ' centre at 280+16=296.
        lbl_quicksel.Size = New System.Drawing.Size(56, 12)
        lbl_quicksel.TabIndex = 143
        lbl_quicksel.Text = "Quick Select"
        lbl_quicksel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        quickselbutton.BackColor = System.Drawing.Color.Transparent
        quickselbutton.Cursor = System.Windows.Forms.Cursors.Hand
        quickselbutton.Image = CType(resources.GetObject("quickselbutton.Image"), System.Drawing.Image)
        quickselbutton.Location = New System.Drawing.Point(280, 528)
        quickselbutton.Name = "quickselbutton"
        quickselbutton.Size = New System.Drawing.Size(32, 32)
        quickselbutton.TabIndex = 142
        quickselbutton.TabStop = False
        Label7.BackColor = System.Drawing.Color.Transparent
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.ForeColor = System.Drawing.Color.Gray
        ' The text is right-aligned in a 64-wide box starting at x=648, so it ends at x=712, 16
        ' pixels in from the right edge of the 728-pixel client area.
        Label7.Location = New System.Drawing.Point(648, 32)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(64, 16)
        Label7.TabIndex = 144
        Label7.Text = "Build 141"
        Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        ' AutoScaleBaseSize records the 5×13 average character size the positions below were laid
        ' out for. The form's legacy auto-scaling uses it as the reference when the system font
        ' differs.
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        ' The background image under the "$this" key fills the client area. No frame is drawn
        ' around it, because of the border style set below.
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        ' In the 728×584 client area, the toolbar ends at y=572 and the rightmost icon at
        ' 664+32=696. At their set positions, proppanel (x=800) and BrowseBox (x=1056) lie wholly
        ' past the right edge, and savepanel (536+336=872) extends past it. Bringing any of them
        ' fully into view takes a Location change as well as Visible.
        Me.ClientSize = New System.Drawing.Size(728, 584)
        ' A control added earlier sits in front in z-order. The five panels added first are
        ' therefore drawn above any toolbar control they overlap. savepanel, added after most of
        ' the toolbar, would be drawn behind those controls where they meet.
        Me.Controls.Add(BrowseBox)
        Me.Controls.Add(ThemeGroup)
        Me.Controls.Add(DetailBox)
        Me.Controls.Add(optionpanel)
        Me.Controls.Add(proppanel)
        Me.Controls.Add(Label7)
        Me.Controls.Add(lbl_quicksel)
        Me.Controls.Add(quickselbutton)
        Me.Controls.Add(lbl_end)
        Me.Controls.Add(lbl_submit)
        Me.Controls.Add(lbl_browse)
        Me.Controls.Add(lbl_seldetails)
        Me.Controls.Add(lbl_save)
        Me.Controls.Add(lbl_options)
        Me.Controls.Add(submitbutton)
        Me.Controls.Add(endbutton)
        Me.Controls.Add(optionsbutton)
        Me.Controls.Add(savebutton)
        Me.Controls.Add(ButtonSelection)
        Me.Controls.Add(savepanel)
        Me.Controls.Add(ButtonBrowse)
        ' With no border style, the window has no title bar, system buttons or sizing frame. The
        ' Text set below still names it on the taskbar.
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form_Main"
        ' CenterScreen centres the 728×584 window on the current display when it is first shown.
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ActiveSky Graphics"
        ' ResumeLayout(False) ends suspended layout without forcing an immediate layout pass. The
        ' panels are resumed before the form, so the children come out of suspension first.
        DetailBox.ResumeLayout(False)
        ThemeGroup.ResumeLayout(False)
        BrowseBox.ResumeLayout(False)
        proppanel.ResumeLayout(False)
        optionpanel.ResumeLayout(False)
        savepanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
