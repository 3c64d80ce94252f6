Option Strict Off
Option Explicit On
Partial Public Class Form_Main
	
#Region "Windows Form Designer generated code "
	''' <summary>
	''' Sets position, size, fonts, images, tab order and tooltips for a panel of texture-category
	''' rows: check boxes at X = 16, browse buttons at X = 128 and preview buttons at X = 304. Rows
	''' are 16 pixels apart starting at Y = 32, so a row number is (Y − 32) / 16. Controls that
	''' share a suffix share a row, but suffixes do not follow row order: bl2 is on row 6 and bl5 is
	''' on row 2. Button images come from one ResourceManager created first and are read by key
	''' strings. Every line dereferences a field of Me, so each control and ToolTip1 must exist
	''' before the call. DebuggerStepThrough makes the debugger step over this method.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> Private Sub LayoutDetails()
        ' The manager is bound to the Form_Main type, so it reads the resource set embedded under
        ' that type's full name. GetObject returns Nothing for a key it cannot find, and a missing
        ' resource set for the form raises MissingManifestResourceException. Renaming a control
        ' does not change the literal keys passed to GetObject below, so each key string and its
        ' resource entry have to be kept in step by hand.
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form_Main))
        ' The row-17 check box sits at Y = 32 + 16 × 17 = 304, the same Y as bb17 and bl17. Unlike
        ' chk16 through chk5 below, this method assigns no BackColor, Checked or CheckState to it,
        ' so those properties keep whatever values the control already holds.
        Me.chk17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk17.Location = New System.Drawing.Point(16, 304)
        Me.chk17.Name = "chk17"
        Me.chk17.Size = New System.Drawing.Size(16, 16)
        ' Check-box tab indices are 900 plus the suffix, from chk5 at 905 to chk17 at 917. They
        ' rise in the same top-to-bottom order as the rows and sit well above the button ranges in
        ' the 160s and the 210s to 240s. Within a shared container, Tab therefore reaches the
        ' check boxes after those buttons.
        Me.chk17.TabIndex = 917
        ' The three pieces joined with & are string constants, so they form one tooltip text; the
        ' break falls in the middle of a word. The identical sentence is repeated in each check
        ' box's SetToolTip call, so a wording change has to be made in each call.
        Me.ToolTip1.SetToolTip(Me.chk17, "When checked, this texture category is active meaning it will be submitted to FS9" & _
                " and/or used in Random/IGS selections.  When unchecked, this category is complete" & _
                "ly inhibited.")
        ' A transparent BackColor lets the parent's background show around the 16×16 box. CheckBox
        ' supports a transparent back colour, so this assignment does not throw.
        Me.chk16.BackColor = System.Drawing.Color.Transparent
        ' On a two-state CheckBox, Checked and CheckState describe the same state, and setting
        ' either one updates the other. Both are assigned the checked value here, so they agree
        ' whichever is read later, and the box starts ticked.
        Me.chk16.Checked = True
        Me.chk16.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk16.ForeColor = System.Drawing.SystemColors.ControlText
        ' chk16 is on row 15, since (272 − 32) / 16 = 15, and chk17 is 32 pixels lower at 304. The
        ' Y = 288 slot between them is row 16, which holds bb4 and bl4 and has no check box in
        ' this method.
        Me.chk16.Location = New System.Drawing.Point(16, 272)
        Me.chk16.Name = "chk16"
        Me.chk16.Size = New System.Drawing.Size(16, 16)
        Me.chk16.TabIndex = 916
        Me.ToolTip1.SetToolTip(Me.chk16, "When checked, this texture category is active meaning it will be submitted to FS9" & _
                " and/or used in Random/IGS selections.  When unchecked, this category is complete" & _
                "ly inhibited.")
        Me.chk15.BackColor = System.Drawing.Color.Transparent
        Me.chk15.Checked = True
        Me.chk15.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk15.ForeColor = System.Drawing.SystemColors.ControlText
        ' chk15 is on row 14 at Y = 256, and chk16 is directly below it at 272. Because each box
        ' is 16 pixels high, neighbouring boxes touch with no gap, so a larger Size.Height would
        ' make them overlap.
        Me.chk15.Location = New System.Drawing.Point(16, 256)
        Me.chk15.Name = "chk15"
        Me.chk15.Size = New System.Drawing.Size(16, 16)
        Me.chk15.TabIndex = 915
        Me.ToolTip1.SetToolTip(Me.chk15, "When checked, this texture category is active meaning it will be submitted to FS9" & _
                " and/or used in Random/IGS selections.  When unchecked, this category is complete" & _
                "ly inhibited.")
        Me.chk14.BackColor = System.Drawing.Color.Transparent
        Me.chk14.Checked = True
        Me.chk14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk14.ForeColor = System.Drawing.SystemColors.ControlText
        ' Row 13, (240 − 32) / 16 = 13, which is the same Y used by bl14 at 240.
        Me.chk14.Location = New System.Drawing.Point(16, 240)
        Me.chk14.Name = "chk14"
        Me.chk14.Size = New System.Drawing.Size(16, 16)
        Me.chk14.TabIndex = 914
        Me.ToolTip1.SetToolTip(Me.chk14, "When checked, this texture category is active meaning it will be submitted to FS9" & _
                " and/or used in Random/IGS selections.  When unchecked, this category is complete" & _
                "ly inhibited.")
        Me.chk13.BackColor = System.Drawing.Color.Transparent
        Me.chk13.Checked = True
        Me.chk13.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk13.ForeColor = System.Drawing.SystemColors.ControlText
        ' chk13 sits at Y = 224 (row 12) and chk12 at 192 (row 10). The skipped Y of 208 is row
        ' 11, which is taken by bl3 and its row.
        Me.chk13.Location = New System.Drawing.Point(16, 224)
        Me.chk13.Name = "chk13"
        Me.chk13.Size = New System.Drawing.Size(16, 16)
        Me.chk13.TabIndex = 913
        Me.ToolTip1.SetToolTip(Me.chk13, "When checked, this texture category is active meaning it will be submitted to FS9" & _
                " and/or used in Random/IGS selections.  When unchecked, this category is complete" & _
                "ly inhibited.")
        Me.chk12.BackColor = System.Drawing.Color.Transparent
        Me.chk12.Checked = True
        Me.chk12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk12.ForeColor = System.Drawing.SystemColors.ControlText
        ' Row 10 at Y = 192, shared with bl12.
        Me.chk12.Location = New System.Drawing.Point(16, 192)
        Me.chk12.Name = "chk12"
        Me.chk12.Size = New System.Drawing.Size(16, 16)
        Me.chk12.TabIndex = 912
        Me.ToolTip1.SetToolTip(Me.chk12, "When checked, this texture category is active meaning it will be submitted to FS9" & _
                " and/or used in Random/IGS selections.  When unchecked, this category is complete" & _
                "ly inhibited.")
        Me.chk11.BackColor = System.Drawing.Color.Transparent
        Me.chk11.Checked = True
        Me.chk11.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk11.ForeColor = System.Drawing.SystemColors.ControlText
        ' Row 9 at Y = 176, shared with bl11.
        Me.chk11.Location = New System.Drawing.Point(16, 176)
        Me.chk11.Name = "chk11"
        Me.chk11.Size = New System.Drawing.Size(16, 16)
        Me.chk11.TabIndex = 911
        Me.ToolTip1.SetToolTip(Me.chk11, "When checked, this texture category is active meaning it will be submitted to FS9" & _
                " and/or used in Random/IGS selections.  When unchecked, this category is complete" & _
                "ly inhibited.")
        Me.chk10.BackColor = System.Drawing.Color.Transparent
        Me.chk10.Checked = True
        Me.chk10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk10.ForeColor = System.Drawing.SystemColors.ControlText
        ' Row 8 at Y = 160, shared with bl10.
        Me.chk10.Location = New System.Drawing.Point(16, 160)
        Me.chk10.Name = "chk10"
        Me.chk10.Size = New System.Drawing.Size(16, 16)
        Me.chk10.TabIndex = 910
        Me.ToolTip1.SetToolTip(Me.chk10, "When checked, this texture category is active meaning it will be submitted to FS9" & _
                " and/or used in Random/IGS selections.  When unchecked, this category is complete" & _
                "ly inhibited.")
        Me.chk9.BackColor = System.Drawing.Color.Transparent
        Me.chk9.Checked = True
        Me.chk9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk9.ForeColor = System.Drawing.SystemColors.ControlText
        ' Row 7 at Y = 144. chk9 follows chk8 at 112 after a 32-pixel jump, because row 6 at 128
        ' is used by lblCat2, bb2 and bl2.
        Me.chk9.Location = New System.Drawing.Point(16, 144)
        Me.chk9.Name = "chk9"
        Me.chk9.Size = New System.Drawing.Size(16, 16)
        Me.chk9.TabIndex = 909
        Me.ToolTip1.SetToolTip(Me.chk9, "When checked, this texture category is active meaning it will be submitted to FS9" & _
                " and/or used in Random/IGS selections.  When unchecked, this category is complete" & _
                "ly inhibited.")
        Me.chk8.BackColor = System.Drawing.Color.Transparent
        Me.chk8.Checked = True
        Me.chk8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk8.ForeColor = System.Drawing.SystemColors.ControlText
        ' Row 5 at Y = 112, shared with bl8; TabIndex 908 keeps the check boxes' tab sequence in
        ' row order.
        Me.chk8.Location = New System.Drawing.Point(16, 112)
        Me.chk8.Name = "chk8"
        Me.chk8.Size = New System.Drawing.Size(16, 16)
        Me.chk8.TabIndex = 908
        Me.ToolTip1.SetToolTip(Me.chk8, "When checked, this texture category is active meaning it will be submitted to FS9" & _
                " and/or used in Random/IGS selections.  When unchecked, this category is complete" & _
                "ly inhibited.")
        Me.chk7.BackColor = System.Drawing.Color.Transparent
        Me.chk7.Checked = True
        Me.chk7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk7.ForeColor = System.Drawing.SystemColors.ControlText
        ' Row 4 at Y = 96, shared with bl7.
        Me.chk7.Location = New System.Drawing.Point(16, 96)
        Me.chk7.Name = "chk7"
        Me.chk7.Size = New System.Drawing.Size(16, 16)
        Me.chk7.TabIndex = 907
        Me.ToolTip1.SetToolTip(Me.chk7, "When checked, this texture category is active meaning it will be submitted to FS9" & _
                " and/or used in Random/IGS selections.  When unchecked, this category is complete" & _
                "ly inhibited.")
        Me.chk6.BackColor = System.Drawing.Color.Transparent
        Me.chk6.Checked = True
        Me.chk6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk6.ForeColor = System.Drawing.SystemColors.ControlText
        ' Row 3 at Y = 80, shared with bl6.
        Me.chk6.Location = New System.Drawing.Point(16, 80)
        Me.chk6.Name = "chk6"
        Me.chk6.Size = New System.Drawing.Size(16, 16)
        Me.chk6.TabIndex = 906
        Me.ToolTip1.SetToolTip(Me.chk6, "When checked, this texture category is active meaning it will be submitted to FS9" & _
                " and/or used in Random/IGS selections.  When unchecked, this category is complete" & _
                "ly inhibited.")
        Me.chk5.BackColor = System.Drawing.Color.Transparent
        Me.chk5.Checked = True
        Me.chk5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk5.ForeColor = System.Drawing.SystemColors.ControlText
        ' chk5 is the topmost check box, on row 2 at Y = 64. Rows 0 and 1, at 32 and 48, hold bb0,
        ' bl0 and bl1 but no check box in this method.
        Me.chk5.Location = New System.Drawing.Point(16, 64)
        Me.chk5.Name = "chk5"
        Me.chk5.Size = New System.Drawing.Size(16, 16)
        Me.chk5.TabIndex = 905
        Me.ToolTip1.SetToolTip(Me.chk5, "When checked, this texture category is active meaning it will be submitted to FS9" & _
                " and/or used in Random/IGS selections.  When unchecked, this category is complete" & _
                "ly inhibited.")
        ' bl2 is the preview button on row 6 at (304, 128), the row whose X = 16 slot holds
        ' lblCat2 instead of a check box.
        Me.bl2.BackColor = System.Drawing.Color.Transparent
        Me.bl2.Cursor = System.Windows.Forms.Cursors.Hand
        ' Flat style draws the button with a plain face and thin border instead of the raised
        ' system look; it applies to each browse and preview button here.
        Me.bl2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        ' The Font arguments are the family name, the size in points as a Single (the ! suffix),
        ' the style, the unit, and a GDI character-set byte of 0. Preview buttons use Tahoma,
        ' while browse buttons use a different family at the same 6-point size.
        Me.bl2.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bl2.ForeColor = System.Drawing.Color.Transparent
        ' CType narrows the Object returned by GetObject to Image. A stored object of another type
        ' would raise InvalidCastException here, while a key that is not found passes Nothing
        ' through and leaves the button without an image.
        Me.bl2.Image = CType(resources.GetObject("bl2.Image"), System.Drawing.Image)
        Me.bl2.Location = New System.Drawing.Point(304, 128)
        Me.bl2.Name = "bl2"
        Me.bl2.Size = New System.Drawing.Size(16, 16)
        ' bl2's TabIndex of 249 lies outside the 214–235 run that bl1 through bl23 follow in row
        ' order. So although bl2 sits between bl8 (218) and bl9 (219) on screen, Tab does not
        ' visit it between them.
        Me.bl2.TabIndex = 249
        Me.bl2.Text = "P"
        ' ToolTip1 stores one text per control, so each SetToolTip call replaces any earlier text
        ' for that control. Each preview button in this method gets this same sentence.
        Me.ToolTip1.SetToolTip(Me.bl2, "Click to preview the selected texture")
        ' bb2 is the browse button on row 6 at (128, 128), the same Y as bl2 and lblCat2. Its
        ' TabIndex of 245 lies outside the 160–169 run used by bb15 through bb23 and bb4.
        Me.bb2.BackColor = System.Drawing.Color.Transparent
        Me.bb2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bb2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        ' Browse buttons use a different font family from the Tahoma preview buttons, at the same
        ' 6.0-point size.
        Me.bb2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb2.ForeColor = System.Drawing.Color.Transparent
        Me.bb2.Image = CType(resources.GetObject("bb2.Image"), System.Drawing.Image)
        Me.bb2.Location = New System.Drawing.Point(128, 128)
        Me.bb2.Name = "bb2"
        Me.bb2.Size = New System.Drawing.Size(16, 16)
        Me.bb2.TabIndex = 245
        Me.bb2.Text = "B"
        Me.ToolTip1.SetToolTip(Me.bb2, "Click to browse textures within this category")
        ' lblCat2 carries the hand cursor and the same browse tooltip as bb2, so on its row both
        ' the label and the B button present themselves as ways to browse the category.
        Me.lblCat2.BackColor = System.Drawing.Color.Transparent
        Me.lblCat2.Cursor = System.Windows.Forms.Cursors.Hand
        ' Bold and Underline are FontStyle flags combined with Or, so the text is drawn both bold
        ' and underlined. CType turns the combined value back into a FontStyle for the
        ' constructor.
        Me.lblCat2.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' The three-argument FromArgb overload takes red, green and blue, with alpha fixed at 255.
        ' Each CType(CType(n, Byte), Integer) pair simply yields n, giving RGB (192, 192, 255), a
        ' light blue.
        Me.lblCat2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCat2.Location = New System.Drawing.Point(16, 128)
        Me.lblCat2.Name = "lblCat2"
        Me.lblCat2.Size = New System.Drawing.Size(144, 16)
        Me.lblCat2.TabIndex = 602
        ' This text and its 8.25-point bold underlined font are the only category caption set in
        ' this method.
        Me.lblCat2.Text = "Cirrus Clouds:"
        Me.ToolTip1.SetToolTip(Me.lblCat2, "Click to browse textures within this category")
        ' bl0 is the preview button on row 0 at Y = 32, the top row. Its TabIndex of 242, like
        ' bl2's 249, falls outside the 214–235 run of the other preview buttons.
        Me.bl0.BackColor = System.Drawing.Color.Transparent
        Me.bl0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bl0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bl0.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bl0.ForeColor = System.Drawing.Color.Transparent
        Me.bl0.Image = CType(resources.GetObject("bl0.Image"), System.Drawing.Image)
        Me.bl0.Location = New System.Drawing.Point(304, 32)
        Me.bl0.Name = "bl0"
        Me.bl0.Size = New System.Drawing.Size(16, 16)
        Me.bl0.TabIndex = 242
        Me.bl0.Text = "P"
        Me.ToolTip1.SetToolTip(Me.bl0, "Click to preview the selected texture")
        ' bb0 is the browse button on row 0 at (128, 32), the same Y as bl0; its TabIndex is 238.
        Me.bb0.BackColor = System.Drawing.Color.Transparent
        Me.bb0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bb0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bb0.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb0.ForeColor = System.Drawing.Color.Transparent
        Me.bb0.Image = CType(resources.GetObject("bb0.Image"), System.Drawing.Image)
        Me.bb0.Location = New System.Drawing.Point(128, 32)
        Me.bb0.Name = "bb0"
        Me.bb0.Size = New System.Drawing.Size(16, 16)
        Me.bb0.TabIndex = 238
        Me.bb0.Text = "B"
        Me.ToolTip1.SetToolTip(Me.bb0, "Click to browse textures within this category")
        ' The heading sits at Y = 8, 24 pixels above row 0, and at X = 40, to the right of the
        ' check-box column. It gets no hand cursor and no tooltip, unlike the clickable controls
        ' in the rows.
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        ' At 9.75 points bold, this is the largest text set in this method, above the 8.25-point
        ' category label and the 6-point buttons.
        Me.Label56.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' FromArgb(255, 255, 192) gives an opaque pale yellow, which distinguishes the heading
        ' from lblCat2's light blue.
        Me.Label56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label56.Location = New System.Drawing.Point(40, 8)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(144, 16)
        Me.Label56.TabIndex = 236
        Me.Label56.Text = "Selection Details"
        ' bl23 is the bottom preview button, on row 23 at Y = 32 + 16 × 23 = 400, so its lower
        ' edge is at 416, the lowest point of the controls placed here.
        Me.bl23.BackColor = System.Drawing.Color.Transparent
        Me.bl23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bl23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bl23.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bl23.ForeColor = System.Drawing.Color.Transparent
        Me.bl23.Image = CType(resources.GetObject("bl23.Image"), System.Drawing.Image)
        Me.bl23.Location = New System.Drawing.Point(304, 400)
        Me.bl23.Name = "bl23"
        Me.bl23.Size = New System.Drawing.Size(16, 16)
        ' Preview TabIndex values climb from 214 for bl1 on row 1 to 235 for bl23 on row 23, one
        ' step per row with row 6 skipped. Tab therefore walks down the preview column in screen
        ' order.
        Me.bl23.TabIndex = 235
        Me.bl23.Text = "P"
        Me.ToolTip1.SetToolTip(Me.bl23, "Click to preview the selected texture")
        ' Row 22 at Y = 384, which lines up with bb22.
        Me.bl22.BackColor = System.Drawing.Color.Transparent
        Me.bl22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bl22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bl22.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bl22.ForeColor = System.Drawing.Color.Transparent
        Me.bl22.Image = CType(resources.GetObject("bl22.Image"), System.Drawing.Image)
        Me.bl22.Location = New System.Drawing.Point(304, 384)
        Me.bl22.Name = "bl22"
        Me.bl22.Size = New System.Drawing.Size(16, 16)
        Me.bl22.TabIndex = 234
        Me.bl22.Text = "P"
        Me.ToolTip1.SetToolTip(Me.bl22, "Click to preview the selected texture")
        ' Row 21 at Y = 368, which lines up with bb21.
        Me.bl21.BackColor = System.Drawing.Color.Transparent
        Me.bl21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bl21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bl21.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bl21.ForeColor = System.Drawing.Color.Transparent
        Me.bl21.Image = CType(resources.GetObject("bl21.Image"), System.Drawing.Image)
        Me.bl21.Location = New System.Drawing.Point(304, 368)
        Me.bl21.Name = "bl21"
        Me.bl21.Size = New System.Drawing.Size(16, 16)
        Me.bl21.TabIndex = 233
        Me.bl21.Text = "P"
        Me.ToolTip1.SetToolTip(Me.bl21, "Click to preview the selected texture")
        ' Row 20 at Y = 352, which lines up with bb20.
        Me.bl20.BackColor = System.Drawing.Color.Transparent
        Me.bl20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bl20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bl20.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bl20.ForeColor = System.Drawing.Color.Transparent
        Me.bl20.Image = CType(resources.GetObject("bl20.Image"), System.Drawing.Image)
        Me.bl20.Location = New System.Drawing.Point(304, 352)
        Me.bl20.Name = "bl20"
        Me.bl20.Size = New System.Drawing.Size(16, 16)
        Me.bl20.TabIndex = 232
        Me.bl20.Text = "P"
        Me.ToolTip1.SetToolTip(Me.bl20, "Click to preview the selected texture")
        ' Row 19 at Y = 336, which lines up with bb19.
        Me.bl19.BackColor = System.Drawing.Color.Transparent
        Me.bl19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bl19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bl19.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bl19.ForeColor = System.Drawing.Color.Transparent
        Me.bl19.Image = CType(resources.GetObject("bl19.Image"), System.Drawing.Image)
        Me.bl19.Location = New System.Drawing.Point(304, 336)
        Me.bl19.Name = "bl19"
        Me.bl19.Size = New System.Drawing.Size(16, 16)
        Me.bl19.TabIndex = 231
        Me.bl19.Text = "P"
        Me.ToolTip1.SetToolTip(Me.bl19, "Click to preview the selected texture")
        ' Row 18 at Y = 320, which lines up with bb18.
        Me.bl18.BackColor = System.Drawing.Color.Transparent
        Me.bl18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bl18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bl18.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bl18.ForeColor = System.Drawing.Color.Transparent
        Me.bl18.Image = CType(resources.GetObject("bl18.Image"), System.Drawing.Image)
        Me.bl18.Location = New System.Drawing.Point(304, 320)
        Me.bl18.Name = "bl18"
        Me.bl18.Size = New System.Drawing.Size(16, 16)
        Me.bl18.TabIndex = 230
        Me.bl18.Text = "P"
        Me.ToolTip1.SetToolTip(Me.bl18, "Click to preview the selected texture")
        ' Row 17 at Y = 304, where chk17, bb17 and bl17 share the same Y.
        Me.bl17.BackColor = System.Drawing.Color.Transparent
        Me.bl17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bl17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bl17.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bl17.ForeColor = System.Drawing.Color.Transparent
        Me.bl17.Image = CType(resources.GetObject("bl17.Image"), System.Drawing.Image)
        Me.bl17.Location = New System.Drawing.Point(304, 304)
        Me.bl17.Name = "bl17"
        Me.bl17.Size = New System.Drawing.Size(16, 16)
        Me.bl17.TabIndex = 229
        Me.bl17.Text = "P"
        Me.ToolTip1.SetToolTip(Me.bl17, "Click to preview the selected texture")
        ' bl4 is on row 16 at Y = 288, between bl16 and bl17. Its TabIndex of 228 falls between
        ' their 227 and 229, so its place in tab order follows the screen row, not the suffix.
        Me.bl4.BackColor = System.Drawing.Color.Transparent
        Me.bl4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bl4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bl4.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bl4.ForeColor = System.Drawing.Color.Transparent
        Me.bl4.Image = CType(resources.GetObject("bl4.Image"), System.Drawing.Image)
        Me.bl4.Location = New System.Drawing.Point(304, 288)
        Me.bl4.Name = "bl4"
        Me.bl4.Size = New System.Drawing.Size(16, 16)
        Me.bl4.TabIndex = 228
        Me.bl4.Text = "P"
        Me.ToolTip1.SetToolTip(Me.bl4, "Click to preview the selected texture")
        ' Row 15 at Y = 272, level with chk16 and bb16.
        Me.bl16.BackColor = System.Drawing.Color.Transparent
        Me.bl16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bl16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bl16.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bl16.ForeColor = System.Drawing.Color.Transparent
        Me.bl16.Image = CType(resources.GetObject("bl16.Image"), System.Drawing.Image)
        Me.bl16.Location = New System.Drawing.Point(304, 272)
        Me.bl16.Name = "bl16"
        Me.bl16.Size = New System.Drawing.Size(16, 16)
        Me.bl16.TabIndex = 227
        Me.bl16.Text = "P"
        Me.ToolTip1.SetToolTip(Me.bl16, "Click to preview the selected texture")
        ' Row 14 at Y = 256, level with chk15 and bb15.
        Me.bl15.BackColor = System.Drawing.Color.Transparent
        Me.bl15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bl15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bl15.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bl15.ForeColor = System.Drawing.Color.Transparent
        Me.bl15.Image = CType(resources.GetObject("bl15.Image"), System.Drawing.Image)
        Me.bl15.Location = New System.Drawing.Point(304, 256)
        Me.bl15.Name = "bl15"
        Me.bl15.Size = New System.Drawing.Size(16, 16)
        Me.bl15.TabIndex = 226
        Me.bl15.Text = "P"
        Me.ToolTip1.SetToolTip(Me.bl15, "Click to preview the selected texture")
        Me.bl14.BackColor = System.Drawing.Color.Transparent
        Me.bl14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bl14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bl14.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bl14.ForeColor = System.Drawing.Color.Transparent
        Me.bl14.Image = CType(resources.GetObject("bl14.Image"), System.Drawing.Image)
        Me.bl14.Location = New System.Drawing.Point(304, 240)
        Me.bl14.Name = "bl14"
        Me.bl14.Size = New System.Drawing.Size(16, 16)
        Me.bl14.TabIndex = 225
        Me.bl14.Text = "P"
        Me.ToolTip1.SetToolTip(Me.bl14, "Click to preview the selected texture")
        ' Row 12 at Y = 224, level with chk13.
        Me.bl13.BackColor = System.Drawing.Color.Transparent
        Me.bl13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bl13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bl13.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bl13.ForeColor = System.Drawing.Color.Transparent
        Me.bl13.Image = CType(resources.GetObject("bl13.Image"), System.Drawing.Image)
        Me.bl13.Location = New System.Drawing.Point(304, 224)
        Me.bl13.Name = "bl13"
        Me.bl13.Size = New System.Drawing.Size(16, 16)
        Me.bl13.TabIndex = 224
        Me.bl13.Text = "P"
        Me.ToolTip1.SetToolTip(Me.bl13, "Click to preview the selected texture")
        ' bl3 is on row 11 at Y = 208, a row with no check box in this method. Its TabIndex of 223
        ' places it between bl12 (222) and bl13 (224).
        Me.bl3.BackColor = System.Drawing.Color.Transparent
        Me.bl3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bl3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bl3.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bl3.ForeColor = System.Drawing.Color.Transparent
        Me.bl3.Image = CType(resources.GetObject("bl3.Image"), System.Drawing.Image)
        Me.bl3.Location = New System.Drawing.Point(304, 208)
        Me.bl3.Name = "bl3"
        Me.bl3.Size = New System.Drawing.Size(16, 16)
        Me.bl3.TabIndex = 223
        Me.bl3.Text = "P"
        Me.ToolTip1.SetToolTip(Me.bl3, "Click to preview the selected texture")
        ' Row 10 at Y = 192, level with chk12.
        Me.bl12.BackColor = System.Drawing.Color.Transparent
        Me.bl12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bl12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bl12.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bl12.ForeColor = System.Drawing.Color.Transparent
        Me.bl12.Image = CType(resources.GetObject("bl12.Image"), System.Drawing.Image)
        Me.bl12.Location = New System.Drawing.Point(304, 192)
        Me.bl12.Name = "bl12"
        Me.bl12.Size = New System.Drawing.Size(16, 16)
        Me.bl12.TabIndex = 222
        Me.bl12.Text = "P"
        Me.ToolTip1.SetToolTip(Me.bl12, "Click to preview the selected texture")
        Me.bl11.BackColor = System.Drawing.Color.Transparent
        Me.bl11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bl11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bl11.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bl11.ForeColor = System.Drawing.Color.Transparent
        Me.bl11.Image = CType(resources.GetObject("bl11.Image"), System.Drawing.Image)
        Me.bl11.Location = New System.Drawing.Point(304, 176)
        Me.bl11.Name = "bl11"
        Me.bl11.Size = New System.Drawing.Size(16, 16)
        Me.bl11.TabIndex = 221
        Me.bl11.Text = "P"
        Me.ToolTip1.SetToolTip(Me.bl11, "Click to preview the selected texture")
        Me.bl10.BackColor = System.Drawing.Color.Transparent
        Me.bl10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bl10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bl10.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bl10.ForeColor = System.Drawing.Color.Transparent
        Me.bl10.Image = CType(resources.GetObject("bl10.Image"), System.Drawing.Image)
        Me.bl10.Location = New System.Drawing.Point(304, 160)
        Me.bl10.Name = "bl10"
        Me.bl10.Size = New System.Drawing.Size(16, 16)
        Me.bl10.TabIndex = 220
        Me.bl10.Text = "P"
        Me.ToolTip1.SetToolTip(Me.bl10, "Click to preview the selected texture")
        ' Row 7 at Y = 144, the first row below the lblCat2 row.
        Me.bl9.BackColor = System.Drawing.Color.Transparent
        Me.bl9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bl9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bl9.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bl9.ForeColor = System.Drawing.Color.Transparent
        Me.bl9.Image = CType(resources.GetObject("bl9.Image"), System.Drawing.Image)
        Me.bl9.Location = New System.Drawing.Point(304, 144)
        Me.bl9.Name = "bl9"
        Me.bl9.Size = New System.Drawing.Size(16, 16)
        Me.bl9.TabIndex = 219
        Me.bl9.Text = "P"
        Me.ToolTip1.SetToolTip(Me.bl9, "Click to preview the selected texture")
        ' Row 5 at Y = 112, directly above row 6 where bl2 sits.
        Me.bl8.BackColor = System.Drawing.Color.Transparent
        Me.bl8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bl8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bl8.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bl8.ForeColor = System.Drawing.Color.Transparent
        Me.bl8.Image = CType(resources.GetObject("bl8.Image"), System.Drawing.Image)
        Me.bl8.Location = New System.Drawing.Point(304, 112)
        Me.bl8.Name = "bl8"
        Me.bl8.Size = New System.Drawing.Size(16, 16)
        Me.bl8.TabIndex = 218
        Me.bl8.Text = "P"
        Me.ToolTip1.SetToolTip(Me.bl8, "Click to preview the selected texture")
        Me.bl7.BackColor = System.Drawing.Color.Transparent
        Me.bl7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bl7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bl7.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bl7.ForeColor = System.Drawing.Color.Transparent
        Me.bl7.Image = CType(resources.GetObject("bl7.Image"), System.Drawing.Image)
        Me.bl7.Location = New System.Drawing.Point(304, 96)
        Me.bl7.Name = "bl7"
        Me.bl7.Size = New System.Drawing.Size(16, 16)
        Me.bl7.TabIndex = 217
        Me.bl7.Text = "P"
        Me.ToolTip1.SetToolTip(Me.bl7, "Click to preview the selected texture")
        ' Row 3 at Y = 80, level with chk6.
        Me.bl6.BackColor = System.Drawing.Color.Transparent
        Me.bl6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bl6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bl6.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bl6.ForeColor = System.Drawing.Color.Transparent
        Me.bl6.Image = CType(resources.GetObject("bl6.Image"), System.Drawing.Image)
        Me.bl6.Location = New System.Drawing.Point(304, 80)
        Me.bl6.Name = "bl6"
        Me.bl6.Size = New System.Drawing.Size(16, 16)
        Me.bl6.TabIndex = 216
        Me.bl6.Text = "P"
        Me.ToolTip1.SetToolTip(Me.bl6, "Click to preview the selected texture")
        ' Row 2 at Y = 64, level with chk5, the topmost check box.
        Me.bl5.BackColor = System.Drawing.Color.Transparent
        Me.bl5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bl5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bl5.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bl5.ForeColor = System.Drawing.Color.Transparent
        Me.bl5.Image = CType(resources.GetObject("bl5.Image"), System.Drawing.Image)
        Me.bl5.Location = New System.Drawing.Point(304, 64)
        Me.bl5.Name = "bl5"
        Me.bl5.Size = New System.Drawing.Size(16, 16)
        Me.bl5.TabIndex = 215
        Me.bl5.Text = "P"
        Me.ToolTip1.SetToolTip(Me.bl5, "Click to preview the selected texture")
        ' bl1 is on row 1 at Y = 48 and has the lowest preview TabIndex, 214; row 1 has no check
        ' box here.
        Me.bl1.BackColor = System.Drawing.Color.Transparent
        Me.bl1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bl1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bl1.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bl1.ForeColor = System.Drawing.Color.Transparent
        Me.bl1.Image = CType(resources.GetObject("bl1.Image"), System.Drawing.Image)
        Me.bl1.Location = New System.Drawing.Point(304, 48)
        Me.bl1.Name = "bl1"
        Me.bl1.Size = New System.Drawing.Size(16, 16)
        Me.bl1.TabIndex = 214
        Me.bl1.Text = "P"
        Me.ToolTip1.SetToolTip(Me.bl1, "Click to preview the selected texture")
        ' bb23 is the browse button on row 23 at (128, 400), level with bl23. The browse column is
        ' 112 pixels right of the check-box column at X = 16, and the preview column is 176 pixels
        ' further right.
        Me.bb23.BackColor = System.Drawing.Color.Transparent
        Me.bb23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bb23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bb23.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb23.ForeColor = System.Drawing.Color.Transparent
        Me.bb23.Image = CType(resources.GetObject("bb23.Image"), System.Drawing.Image)
        Me.bb23.Location = New System.Drawing.Point(128, 400)
        Me.bb23.Name = "bb23"
        Me.bb23.Size = New System.Drawing.Size(16, 16)
        ' bb15 through bb23 plus bb4 take TabIndex 160–169 in row order: bb15 (row 14) is 160,
        ' bb16 is 161, bb4 (row 16) is 162, bb17 is 163, and so on up to bb23 at 169.
        Me.bb23.TabIndex = 169
        Me.bb23.Text = "B"
        Me.ToolTip1.SetToolTip(Me.bb23, "Click to browse textures within this category")
        ' Row 22 at Y = 384, level with bl22.
        Me.bb22.BackColor = System.Drawing.Color.Transparent
        Me.bb22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bb22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bb22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb22.ForeColor = System.Drawing.Color.Transparent
        Me.bb22.Image = CType(resources.GetObject("bb22.Image"), System.Drawing.Image)
        Me.bb22.Location = New System.Drawing.Point(128, 384)
        Me.bb22.Name = "bb22"
        Me.bb22.Size = New System.Drawing.Size(16, 16)
        Me.bb22.TabIndex = 168
        Me.bb22.Text = "B"
        Me.ToolTip1.SetToolTip(Me.bb22, "Click to browse textures within this category")
        ' Row 21 at Y = 368, level with bl21.
        Me.bb21.BackColor = System.Drawing.Color.Transparent
        Me.bb21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bb21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bb21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb21.ForeColor = System.Drawing.Color.Transparent
        Me.bb21.Image = CType(resources.GetObject("bb21.Image"), System.Drawing.Image)
        Me.bb21.Location = New System.Drawing.Point(128, 368)
        Me.bb21.Name = "bb21"
        Me.bb21.Size = New System.Drawing.Size(16, 16)
        Me.bb21.TabIndex = 167
        Me.bb21.Text = "B"
        Me.ToolTip1.SetToolTip(Me.bb21, "Click to browse textures within this category")
        ' Row 20 at Y = 352, level with bl20.
        Me.bb20.BackColor = System.Drawing.Color.Transparent
        Me.bb20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bb20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bb20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb20.ForeColor = System.Drawing.Color.Transparent
        Me.bb20.Image = CType(resources.GetObject("bb20.Image"), System.Drawing.Image)
        Me.bb20.Location = New System.Drawing.Point(128, 352)
        Me.bb20.Name = "bb20"
        Me.bb20.Size = New System.Drawing.Size(16, 16)
        Me.bb20.TabIndex = 166
        Me.bb20.Text = "B"
        Me.ToolTip1.SetToolTip(Me.bb20, "Click to browse textures within this category")
        ' Row 19 at Y = 336, level with bl19.
        Me.bb19.BackColor = System.Drawing.Color.Transparent
        Me.bb19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bb19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bb19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb19.ForeColor = System.Drawing.Color.Transparent
        Me.bb19.Image = CType(resources.GetObject("bb19.Image"), System.Drawing.Image)
        Me.bb19.Location = New System.Drawing.Point(128, 336)
        Me.bb19.Name = "bb19"
        Me.bb19.Size = New System.Drawing.Size(16, 16)
        Me.bb19.TabIndex = 165
        Me.bb19.Text = "B"
        Me.ToolTip1.SetToolTip(Me.bb19, "Click to browse textures within this category")
        ' Row 18 at Y = 320, level with bl18.
        Me.bb18.BackColor = System.Drawing.Color.Transparent
        Me.bb18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bb18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bb18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb18.ForeColor = System.Drawing.Color.Transparent
        Me.bb18.Image = CType(resources.GetObject("bb18.Image"), System.Drawing.Image)
        Me.bb18.Location = New System.Drawing.Point(128, 320)
        Me.bb18.Name = "bb18"
        Me.bb18.Size = New System.Drawing.Size(16, 16)
        Me.bb18.TabIndex = 164
        Me.bb18.Text = "B"
        Me.ToolTip1.SetToolTip(Me.bb18, "Click to browse textures within this category")
        ' Row 17 at Y = 304, level with chk17 and bl17.
        Me.bb17.BackColor = System.Drawing.Color.Transparent
        Me.bb17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bb17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bb17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb17.ForeColor = System.Drawing.Color.Transparent
        Me.bb17.Image = CType(resources.GetObject("bb17.Image"), System.Drawing.Image)
        Me.bb17.Location = New System.Drawing.Point(128, 304)
        Me.bb17.Name = "bb17"
        Me.bb17.Size = New System.Drawing.Size(16, 16)
        Me.bb17.TabIndex = 163
        Me.bb17.Text = "B"
        Me.ToolTip1.SetToolTip(Me.bb17, "Click to browse textures within this category")
        ' bb4 is on row 16 at Y = 288, so its TabIndex of 162 sits between bb16's 161 and bb17's
        ' 163 despite its low suffix.
        Me.bb4.BackColor = System.Drawing.Color.Transparent
        Me.bb4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bb4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bb4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb4.ForeColor = System.Drawing.Color.Transparent
        Me.bb4.Image = CType(resources.GetObject("bb4.Image"), System.Drawing.Image)
        Me.bb4.Location = New System.Drawing.Point(128, 288)
        Me.bb4.Name = "bb4"
        Me.bb4.Size = New System.Drawing.Size(16, 16)
        Me.bb4.TabIndex = 162
        Me.bb4.Text = "B"
        Me.ToolTip1.SetToolTip(Me.bb4, "Click to browse textures within this category")
        ' Row 15 at Y = 272, level with chk16 and bl16.
        Me.bb16.BackColor = System.Drawing.Color.Transparent
        Me.bb16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bb16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bb16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb16.ForeColor = System.Drawing.Color.Transparent
        Me.bb16.Image = CType(resources.GetObject("bb16.Image"), System.Drawing.Image)
        Me.bb16.Location = New System.Drawing.Point(128, 272)
        Me.bb16.Name = "bb16"
        Me.bb16.Size = New System.Drawing.Size(16, 16)
        Me.bb16.TabIndex = 161
        Me.bb16.Text = "B"
        Me.ToolTip1.SetToolTip(Me.bb16, "Click to browse textures within this category")
        ' bb15 is on row 14 at Y = 256 and opens the 160–169 browse tab run with TabIndex 160.
        Me.bb15.BackColor = System.Drawing.Color.Transparent
        Me.bb15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bb15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bb15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb15.ForeColor = System.Drawing.Color.Transparent
        Me.bb15.Image = CType(resources.GetObject("bb15.Image"), System.Drawing.Image)
        Me.bb15.Location = New System.Drawing.Point(128, 256)
        Me.bb15.Name = "bb15"
        Me.bb15.Size = New System.Drawing.Size(16, 16)
        Me.bb15.TabIndex = 160
        Me.bb15.Text = "B"
        Me.ToolTip1.SetToolTip(Me.bb15, "Click to browse textures within this category")
        ' bb14 belongs to row 13 at Y = 240, alongside chk14 and bl14; this method assigns it no
        ' Location, TabIndex or tooltip.
        Me.bb14.BackColor = System.Drawing.Color.Transparent
        Me.bb14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bb14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bb14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb14.ForeColor = System.Drawing.Color.Transparent
        ' The key "bb14.Image" follows the same Name-plus-".Image" pattern as every other button
        ' image loaded in this method.
        Me.bb14.Image = CType(resources.GetObject("bb14.Image"), System.Drawing.Image)
    End Sub

#End Region
End Class
