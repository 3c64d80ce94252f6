Partial Public Class Form_Main

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub LayoutCategories()
        ' Sets position, size, font, colour, image, tab order and hover text for the main form's
        ' category captions, the small image buttons beside them, the arrow images, the cloud
        ' resolution radio buttons and two check boxes. It then fills the ThemeGroup container and
        ' lays out the preview and selection controls inside it. Each block only assigns
        ' properties to controls already held in the form's fields. All of them, ToolTip1
        ' included, must therefore exist before this runs, or the first access throws a
        ' NullReferenceException. Images come from the local ResourceManager, which reads
        ' Form_Main's resources by keys such as "bb13.Image".
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form_Main))
        '
        'bb14
        '
        Me.bb14.Location = New System.Drawing.Point(128, 240)
        Me.bb14.Name = "bb14"
        Me.bb14.Size = New System.Drawing.Size(16, 16)
        ' Within this column the tab indexes climb as y grows: bb5 at y 64 has 149 and bb14 at y
        ' 240 has 159. Where these buttons share a container, Tab therefore walks them top to
        ' bottom. The order of the blocks in this method plays no part in that.
        Me.bb14.TabIndex = 159
        Me.bb14.Text = "B"
        ' SetToolTip stores the hint per control in ToolTip1. Every bb button and every lblCat
        ' caption gets this same text, so a caption and the button on its row show the same hint
        ' on hover.
        Me.ToolTip1.SetToolTip(Me.bb14, "Click to browse textures within this category")
        '
        'bb13
        '
        Me.bb13.BackColor = System.Drawing.Color.Transparent
        ' The hand cursor is the only visual cue that the button is clickable, since its text is
        ' painted in a transparent colour.
        Me.bb13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bb13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        ' The trailing "!" makes 6.0 a Single literal, which is the type the Font constructor
        ' takes for its size. GraphicsUnit.Point measures it in points, and CType(0, Byte) passes
        ' character set 0.
        Me.bb13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' With ForeColor set to Transparent, the one-letter "B" text is drawn in a fully
        ' transparent colour and does not cover the image.
        Me.bb13.ForeColor = System.Drawing.Color.Transparent
        ' GetObject looks the image up by the key "bb13.Image", which is the control name plus
        ' ".Image". Renaming the control here without renaming the resource entry breaks the
        ' match. A missing entry gives Nothing, and the button then has no image. An entry that is
        ' not an image makes CType throw InvalidCastException.
        Me.bb13.Image = CType(resources.GetObject("bb13.Image"), System.Drawing.Image)
        ' The x of 128 plus the width of 16 puts the right edge at 144. That is the same right
        ' edge as the indented captions at x 32 with width 112, so each button sits inside the
        ' right end of its caption row.
        Me.bb13.Location = New System.Drawing.Point(128, 224)
        Me.bb13.Name = "bb13"
        Me.bb13.Size = New System.Drawing.Size(16, 16)
        Me.bb13.TabIndex = 158
        Me.bb13.Text = "B"
        Me.ToolTip1.SetToolTip(Me.bb13, "Click to browse textures within this category")
        '
        'bb3
        '
        Me.bb3.BackColor = System.Drawing.Color.Transparent
        Me.bb3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bb3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bb3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb3.ForeColor = System.Drawing.Color.Transparent
        Me.bb3.Image = CType(resources.GetObject("bb3.Image"), System.Drawing.Image)
        ' bb3 at y 208 lines up with the "Sky Color:" header caption lblCat3 at (16, 208), not
        ' with an indented item row. bb1 at y 48 likewise lines up with the "3D Clouds:" header.
        Me.bb3.Location = New System.Drawing.Point(128, 208)
        Me.bb3.Name = "bb3"
        Me.bb3.Size = New System.Drawing.Size(16, 16)
        ' bb3's tab index of 157 sits between bb12 (156) and bb13 (158), matching its y of 208
        ' between their 192 and 224. The number in a button's name says nothing about its place in
        ' the column or its tab order.
        Me.bb3.TabIndex = 157
        Me.bb3.Text = "B"
        Me.ToolTip1.SetToolTip(Me.bb3, "Click to browse textures within this category")
        '
        'bb12
        '
        Me.bb12.BackColor = System.Drawing.Color.Transparent
        Me.bb12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bb12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bb12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb12.ForeColor = System.Drawing.Color.Transparent
        Me.bb12.Image = CType(resources.GetObject("bb12.Image"), System.Drawing.Image)
        ' bb12 at y 192 shares its row with lblCat12 ("Cirrus OVC") at (32, 192). Each button is
        ' paired with a caption only by having the same y, so moving one without the other breaks
        ' the pairing on screen.
        Me.bb12.Location = New System.Drawing.Point(128, 192)
        Me.bb12.Name = "bb12"
        Me.bb12.Size = New System.Drawing.Size(16, 16)
        Me.bb12.TabIndex = 156
        Me.bb12.Text = "B"
        Me.ToolTip1.SetToolTip(Me.bb12, "Click to browse textures within this category")
        '
        'bb11
        '
        Me.bb11.BackColor = System.Drawing.Color.Transparent
        Me.bb11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bb11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bb11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb11.ForeColor = System.Drawing.Color.Transparent
        Me.bb11.Image = CType(resources.GetObject("bb11.Image"), System.Drawing.Image)
        ' bb11 at y 176 lines up with lblCat11 ("Cirrus BKN"). bb10 at 160 and bb9 at 144 line up
        ' with the SCT and FEW rows.
        Me.bb11.Location = New System.Drawing.Point(128, 176)
        Me.bb11.Name = "bb11"
        Me.bb11.Size = New System.Drawing.Size(16, 16)
        Me.bb11.TabIndex = 155
        Me.bb11.Text = "B"
        Me.ToolTip1.SetToolTip(Me.bb11, "Click to browse textures within this category")
        '
        'bb10
        '
        Me.bb10.BackColor = System.Drawing.Color.Transparent
        Me.bb10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bb10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bb10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb10.ForeColor = System.Drawing.Color.Transparent
        Me.bb10.Image = CType(resources.GetObject("bb10.Image"), System.Drawing.Image)
        Me.bb10.Location = New System.Drawing.Point(128, 160)
        Me.bb10.Name = "bb10"
        Me.bb10.Size = New System.Drawing.Size(16, 16)
        Me.bb10.TabIndex = 154
        Me.bb10.Text = "B"
        Me.ToolTip1.SetToolTip(Me.bb10, "Click to browse textures within this category")
        '
        'bb9
        '
        Me.bb9.BackColor = System.Drawing.Color.Transparent
        Me.bb9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bb9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bb9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb9.ForeColor = System.Drawing.Color.Transparent
        Me.bb9.Image = CType(resources.GetObject("bb9.Image"), System.Drawing.Image)
        ' bb9 sits at y 144 while bb8 sits at y 112. This 32-pixel step is the only one in the
        ' button column; every other pair of neighbouring bb buttons differs by 16.
        Me.bb9.Location = New System.Drawing.Point(128, 144)
        Me.bb9.Name = "bb9"
        Me.bb9.Size = New System.Drawing.Size(16, 16)
        Me.bb9.TabIndex = 153
        Me.bb9.Text = "B"
        Me.ToolTip1.SetToolTip(Me.bb9, "Click to browse textures within this category")
        '
        'bb8
        '
        Me.bb8.BackColor = System.Drawing.Color.Transparent
        Me.bb8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bb8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bb8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb8.ForeColor = System.Drawing.Color.Transparent
        Me.bb8.Image = CType(resources.GetObject("bb8.Image"), System.Drawing.Image)
        ' bb8 at y 112 lines up with lblCat8 ("Cumulus Shape"). bb7 at 96, bb6 at 80 and bb5 at 64
        ' line up with "Wispy Shape", "Stratus Shape" and "Texture".
        Me.bb8.Location = New System.Drawing.Point(128, 112)
        Me.bb8.Name = "bb8"
        Me.bb8.Size = New System.Drawing.Size(16, 16)
        Me.bb8.TabIndex = 152
        Me.bb8.Text = "B"
        Me.ToolTip1.SetToolTip(Me.bb8, "Click to browse textures within this category")
        '
        'bb7
        '
        Me.bb7.BackColor = System.Drawing.Color.Transparent
        Me.bb7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bb7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bb7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb7.ForeColor = System.Drawing.Color.Transparent
        Me.bb7.Image = CType(resources.GetObject("bb7.Image"), System.Drawing.Image)
        Me.bb7.Location = New System.Drawing.Point(128, 96)
        Me.bb7.Name = "bb7"
        Me.bb7.Size = New System.Drawing.Size(16, 16)
        Me.bb7.TabIndex = 151
        Me.bb7.Text = "B"
        Me.ToolTip1.SetToolTip(Me.bb7, "Click to browse textures within this category")
        '
        'bb6
        '
        Me.bb6.BackColor = System.Drawing.Color.Transparent
        Me.bb6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bb6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bb6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb6.ForeColor = System.Drawing.Color.Transparent
        Me.bb6.Image = CType(resources.GetObject("bb6.Image"), System.Drawing.Image)
        Me.bb6.Location = New System.Drawing.Point(128, 80)
        Me.bb6.Name = "bb6"
        Me.bb6.Size = New System.Drawing.Size(16, 16)
        Me.bb6.TabIndex = 150
        Me.bb6.Text = "B"
        Me.ToolTip1.SetToolTip(Me.bb6, "Click to browse textures within this category")
        '
        'bb5
        '
        Me.bb5.BackColor = System.Drawing.Color.Transparent
        Me.bb5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bb5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bb5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb5.ForeColor = System.Drawing.Color.Transparent
        Me.bb5.Image = CType(resources.GetObject("bb5.Image"), System.Drawing.Image)
        ' bb5 is the first indented row, directly below the header row at y 48 that bb1 and
        ' lblCat1 share: 48 plus 16 gives 64.
        Me.bb5.Location = New System.Drawing.Point(128, 64)
        Me.bb5.Name = "bb5"
        Me.bb5.Size = New System.Drawing.Size(16, 16)
        Me.bb5.TabIndex = 149
        Me.bb5.Text = "B"
        Me.ToolTip1.SetToolTip(Me.bb5, "Click to browse textures within this category")
        '
        'lblCat23
        '
        Me.lblCat23.BackColor = System.Drawing.Color.Transparent
        Me.lblCat23.Cursor = System.Windows.Forms.Cursors.Hand
        ' Bold (1) Or Underline (4) gives the flag value 5, which carries both styles. Every
        ' lblCat caption uses this underlined bold look together with the hand cursor.
        Me.lblCat23.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' FromArgb with three arguments sets alpha to 255, so the colour is opaque. Each argument
        ' must lie between 0 and 255, or FromArgb throws ArgumentException. The inner CType calls
        ' pass the byte values on as Integer, giving the light grey used for item captions.
        Me.lblCat23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ' The item captions form a column at x 32, 16 pixels right of the headers at x 16. At 112
        ' wide they end at x 144, flush with the bb button column. lblCat23 at y 400 is the lowest
        ' row set here.
        Me.lblCat23.Location = New System.Drawing.Point(32, 400)
        Me.lblCat23.Name = "lblCat23"
        Me.lblCat23.Size = New System.Drawing.Size(112, 16)
        ' Every caption here has tab index 600 plus the number in its name, for example lblCat23
        ' gets 623 and lblCat4 gets 604. This holds even though the blocks appear out of numeric
        ' order.
        Me.lblCat23.TabIndex = 623
        Me.lblCat23.Text = "Runway Lights"
        Me.ToolTip1.SetToolTip(Me.lblCat23, "Click to browse textures within this category")
        '
        'lblCat17
        '
        Me.lblCat17.BackColor = System.Drawing.Color.Transparent
        Me.lblCat17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCat17.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCat17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ' Below the "Environment:" header at y 288, the rows run Sun 304, Moon 320, Haze Color
        ' 336, Haze Density 352, Raindrops 368, Snow 384 and Runway Lights 400. That is seven
        ' rows, since (400 - 288) / 16 = 7.
        Me.lblCat17.Location = New System.Drawing.Point(32, 304)
        Me.lblCat17.Name = "lblCat17"
        Me.lblCat17.Size = New System.Drawing.Size(112, 16)
        Me.lblCat17.TabIndex = 617
        Me.lblCat17.Text = "Sun"
        Me.ToolTip1.SetToolTip(Me.lblCat17, "Click to browse textures within this category")
        '
        'lblCat18
        '
        Me.lblCat18.BackColor = System.Drawing.Color.Transparent
        Me.lblCat18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCat18.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCat18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblCat18.Location = New System.Drawing.Point(32, 320)
        Me.lblCat18.Name = "lblCat18"
        Me.lblCat18.Size = New System.Drawing.Size(112, 16)
        Me.lblCat18.TabIndex = 618
        Me.lblCat18.Text = "Moon"
        Me.ToolTip1.SetToolTip(Me.lblCat18, "Click to browse textures within this category")
        '
        'lblCat22
        '
        Me.lblCat22.BackColor = System.Drawing.Color.Transparent
        Me.lblCat22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCat22.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCat22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ' Snow at y 384 sits one 16-pixel row above Runway Lights at 400. Inserting a row between
        ' them means moving every row below it down by 16.
        Me.lblCat22.Location = New System.Drawing.Point(32, 384)
        Me.lblCat22.Name = "lblCat22"
        Me.lblCat22.Size = New System.Drawing.Size(112, 16)
        Me.lblCat22.TabIndex = 622
        Me.lblCat22.Text = "Snow"
        Me.ToolTip1.SetToolTip(Me.lblCat22, "Click to browse textures within this category")
        '
        'lblCat21
        '
        Me.lblCat21.BackColor = System.Drawing.Color.Transparent
        Me.lblCat21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCat21.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCat21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblCat21.Location = New System.Drawing.Point(32, 368)
        Me.lblCat21.Name = "lblCat21"
        Me.lblCat21.Size = New System.Drawing.Size(112, 16)
        Me.lblCat21.TabIndex = 621
        Me.lblCat21.Text = "Raindrops"
        Me.ToolTip1.SetToolTip(Me.lblCat21, "Click to browse textures within this category")
        '
        'lblCat20
        '
        Me.lblCat20.BackColor = System.Drawing.Color.Transparent
        Me.lblCat20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCat20.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCat20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblCat20.Location = New System.Drawing.Point(32, 352)
        Me.lblCat20.Name = "lblCat20"
        Me.lblCat20.Size = New System.Drawing.Size(112, 16)
        Me.lblCat20.TabIndex = 620
        ' Captions carry their visible text directly. Changing a category's wording here changes
        ' only what is shown, not its tab index or its y position.
        Me.lblCat20.Text = "Haze Density"
        Me.ToolTip1.SetToolTip(Me.lblCat20, "Click to browse textures within this category")
        '
        'lblCat19
        '
        Me.lblCat19.BackColor = System.Drawing.Color.Transparent
        Me.lblCat19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCat19.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCat19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblCat19.Location = New System.Drawing.Point(32, 336)
        Me.lblCat19.Name = "lblCat19"
        Me.lblCat19.Size = New System.Drawing.Size(112, 16)
        Me.lblCat19.TabIndex = 619
        Me.lblCat19.Text = "Haze Color"
        Me.ToolTip1.SetToolTip(Me.lblCat19, "Click to browse textures within this category")
        '
        'lblCat4
        '
        Me.lblCat4.BackColor = System.Drawing.Color.Transparent
        Me.lblCat4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCat4.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' The headers lblCat1, lblCat3 and lblCat4 share this pale blue (192, 192, 255) and the x
        ' of 16. The indented items are grey (224) at x 32, which sets the two levels apart.
        Me.lblCat4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCat4.Location = New System.Drawing.Point(16, 288)
        Me.lblCat4.Name = "lblCat4"
        ' The header widths differ: lblCat4 is 128, lblCat3 is 136 and lblCat1 is 144. All three
        ' reach at least x 144, so each one covers the right edge of its row.
        Me.lblCat4.Size = New System.Drawing.Size(128, 16)
        Me.lblCat4.TabIndex = 604
        Me.lblCat4.Text = "Environment:"
        Me.ToolTip1.SetToolTip(Me.lblCat4, "Click to browse textures within this category")
        '
        'lblCat16
        '
        Me.lblCat16.BackColor = System.Drawing.Color.Transparent
        Me.lblCat16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCat16.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCat16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblCat16.Location = New System.Drawing.Point(32, 272)
        Me.lblCat16.Name = "lblCat16"
        Me.lblCat16.Size = New System.Drawing.Size(112, 16)
        Me.lblCat16.TabIndex = 616
        Me.lblCat16.Text = "Night"
        Me.ToolTip1.SetToolTip(Me.lblCat16, "Click to browse textures within this category")
        '
        'lblCat15
        '
        Me.lblCat15.BackColor = System.Drawing.Color.Transparent
        Me.lblCat15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCat15.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCat15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ' The sky colour rows run Dawn 224, Day 240, Dusk 256 and Night 272, each 16 below the
        ' last, starting one row under the "Sky Color:" header at 208. The "Environment:" header
        ' follows at 288.
        Me.lblCat15.Location = New System.Drawing.Point(32, 256)
        Me.lblCat15.Name = "lblCat15"
        Me.lblCat15.Size = New System.Drawing.Size(112, 16)
        Me.lblCat15.TabIndex = 615
        Me.lblCat15.Text = "Dusk"
        Me.ToolTip1.SetToolTip(Me.lblCat15, "Click to browse textures within this category")
        '
        'lblCat14
        '
        Me.lblCat14.BackColor = System.Drawing.Color.Transparent
        Me.lblCat14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCat14.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCat14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblCat14.Location = New System.Drawing.Point(32, 240)
        Me.lblCat14.Name = "lblCat14"
        Me.lblCat14.Size = New System.Drawing.Size(112, 16)
        Me.lblCat14.TabIndex = 614
        Me.lblCat14.Text = "Day"
        Me.ToolTip1.SetToolTip(Me.lblCat14, "Click to browse textures within this category")
        '
        'lblCat13
        '
        Me.lblCat13.BackColor = System.Drawing.Color.Transparent
        Me.lblCat13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCat13.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCat13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblCat13.Location = New System.Drawing.Point(32, 224)
        Me.lblCat13.Name = "lblCat13"
        Me.lblCat13.Size = New System.Drawing.Size(112, 16)
        Me.lblCat13.TabIndex = 613
        Me.lblCat13.Text = "Dawn"
        Me.ToolTip1.SetToolTip(Me.lblCat13, "Click to browse textures within this category")
        '
        'lblCat3
        '
        Me.lblCat3.BackColor = System.Drawing.Color.Transparent
        Me.lblCat3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCat3.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCat3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        ' The "Sky Color:" header at (16, 208) uses the same y as bb3. Its width of 136 spans x 16
        ' to 152, which covers bb3's range of 128 to 144 on that row.
        Me.lblCat3.Location = New System.Drawing.Point(16, 208)
        Me.lblCat3.Name = "lblCat3"
        Me.lblCat3.Size = New System.Drawing.Size(136, 16)
        Me.lblCat3.TabIndex = 603
        Me.lblCat3.Text = "Sky Color:"
        Me.ToolTip1.SetToolTip(Me.lblCat3, "Click to browse textures within this category")
        '
        'lblCat12
        '
        Me.lblCat12.BackColor = System.Drawing.Color.Transparent
        Me.lblCat12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCat12.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCat12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblCat12.Location = New System.Drawing.Point(32, 192)
        Me.lblCat12.Name = "lblCat12"
        Me.lblCat12.Size = New System.Drawing.Size(112, 16)
        Me.lblCat12.TabIndex = 612
        ' The four cirrus rows run FEW 144, SCT 160, BKN 176 and OVC 192. Their buttons bb9 to
        ' bb12 use the same y values.
        Me.lblCat12.Text = "Cirrus OVC"
        Me.ToolTip1.SetToolTip(Me.lblCat12, "Click to browse textures within this category")
        '
        'lblCat11
        '
        Me.lblCat11.BackColor = System.Drawing.Color.Transparent
        Me.lblCat11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCat11.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCat11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblCat11.Location = New System.Drawing.Point(32, 176)
        Me.lblCat11.Name = "lblCat11"
        Me.lblCat11.Size = New System.Drawing.Size(112, 16)
        Me.lblCat11.TabIndex = 611
        Me.lblCat11.Text = "Cirrus BKN"
        Me.ToolTip1.SetToolTip(Me.lblCat11, "Click to browse textures within this category")
        '
        'lblCat10
        '
        Me.lblCat10.BackColor = System.Drawing.Color.Transparent
        Me.lblCat10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCat10.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCat10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblCat10.Location = New System.Drawing.Point(32, 160)
        Me.lblCat10.Name = "lblCat10"
        Me.lblCat10.Size = New System.Drawing.Size(112, 16)
        Me.lblCat10.TabIndex = 610
        Me.lblCat10.Text = "Cirrus SCT"
        Me.ToolTip1.SetToolTip(Me.lblCat10, "Click to browse textures within this category")
        '
        'lblCat9
        '
        Me.lblCat9.BackColor = System.Drawing.Color.Transparent
        Me.lblCat9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCat9.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCat9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblCat9.Location = New System.Drawing.Point(32, 144)
        Me.lblCat9.Name = "lblCat9"
        Me.lblCat9.Size = New System.Drawing.Size(112, 16)
        Me.lblCat9.TabIndex = 609
        Me.lblCat9.Text = "Cirrus FEW"
        Me.ToolTip1.SetToolTip(Me.lblCat9, "Click to browse textures within this category")
        '
        'lblCat8
        '
        Me.lblCat8.BackColor = System.Drawing.Color.Transparent
        Me.lblCat8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCat8.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCat8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ' The shape rows run Stratus 80, Wispy 96 and Cumulus 112, between the Texture row at 64
        ' and the gap before the cirrus rows at 144.
        Me.lblCat8.Location = New System.Drawing.Point(32, 112)
        Me.lblCat8.Name = "lblCat8"
        Me.lblCat8.Size = New System.Drawing.Size(112, 16)
        Me.lblCat8.TabIndex = 608
        Me.lblCat8.Text = "Cumulus Shape"
        Me.ToolTip1.SetToolTip(Me.lblCat8, "Click to browse textures within this category")
        '
        'lblCat7
        '
        Me.lblCat7.BackColor = System.Drawing.Color.Transparent
        Me.lblCat7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCat7.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCat7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblCat7.Location = New System.Drawing.Point(32, 96)
        Me.lblCat7.Name = "lblCat7"
        Me.lblCat7.Size = New System.Drawing.Size(112, 16)
        Me.lblCat7.TabIndex = 607
        Me.lblCat7.Text = "Wispy Shape"
        Me.ToolTip1.SetToolTip(Me.lblCat7, "Click to browse textures within this category")
        '
        'lblCat6
        '
        Me.lblCat6.BackColor = System.Drawing.Color.Transparent
        Me.lblCat6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCat6.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCat6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblCat6.Location = New System.Drawing.Point(32, 80)
        Me.lblCat6.Name = "lblCat6"
        Me.lblCat6.Size = New System.Drawing.Size(112, 16)
        Me.lblCat6.TabIndex = 606
        Me.lblCat6.Text = "Stratus Shape"
        Me.ToolTip1.SetToolTip(Me.lblCat6, "Click to browse textures within this category")
        '
        'lblCat5
        '
        Me.lblCat5.BackColor = System.Drawing.Color.Transparent
        Me.lblCat5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCat5.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCat5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblCat5.Location = New System.Drawing.Point(32, 64)
        Me.lblCat5.Name = "lblCat5"
        Me.lblCat5.Size = New System.Drawing.Size(112, 16)
        Me.lblCat5.TabIndex = 605
        Me.lblCat5.Text = "Texture"
        Me.ToolTip1.SetToolTip(Me.lblCat5, "Click to browse textures within this category")
        '
        'bb1
        '
        Me.bb1.BackColor = System.Drawing.Color.Transparent
        Me.bb1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bb1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bb1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb1.ForeColor = System.Drawing.Color.Transparent
        Me.bb1.Image = CType(resources.GetObject("bb1.Image"), System.Drawing.Image)
        ' bb1 at (128, 48) shares its row with the "3D Clouds:" header.
        Me.bb1.Location = New System.Drawing.Point(128, 48)
        Me.bb1.Name = "bb1"
        Me.bb1.Size = New System.Drawing.Size(16, 16)
        Me.bb1.TabIndex = 105
        Me.bb1.Text = "B"
        Me.ToolTip1.SetToolTip(Me.bb1, "Click to browse textures within this category")
        '
        'lblCat1
        '
        Me.lblCat1.BackColor = System.Drawing.Color.Transparent
        Me.lblCat1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCat1.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCat1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        ' lblCat1 spans x 16 to 160 at y 48, which covers bb1's x range of 128 to 144. Which of
        ' the two is drawn on top depends on their z-order in the parent's Controls collection.
        Me.lblCat1.Location = New System.Drawing.Point(16, 48)
        Me.lblCat1.Name = "lblCat1"
        Me.lblCat1.Size = New System.Drawing.Size(144, 16)
        Me.lblCat1.TabIndex = 601
        Me.lblCat1.Text = "3D Clouds:"
        Me.ToolTip1.SetToolTip(Me.lblCat1, "Click to browse textures within this category")
        '
        'ib_rightarrowsmall
        '
        Me.ib_rightarrowsmall.BackColor = System.Drawing.Color.Transparent
        Me.ib_rightarrowsmall.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ib_rightarrowsmall.Image = CType(resources.GetObject("ib_rightarrowsmall.Image"), System.Drawing.Image)
        ' These arrows are added to ThemeGroup further down, so their locations are measured from
        ' ThemeGroup's corner. The small pair at y 46, x 72 and x 244, flanks lblThemeGroup, which
        ' spans x 88 to 248 at y 44.
        Me.ib_rightarrowsmall.Location = New System.Drawing.Point(244, 46)
        Me.ib_rightarrowsmall.Name = "ib_rightarrowsmall"
        Me.ib_rightarrowsmall.Size = New System.Drawing.Size(15, 15)
        Me.ib_rightarrowsmall.TabIndex = 113
        ' With TabStop False the Tab key skips this image, even though it has tab index 113. It
        ' responds to mouse clicks only.
        Me.ib_rightarrowsmall.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ib_rightarrowsmall, "Click to show the next category")
        '
        'ib_leftarrowsmall
        '
        Me.ib_leftarrowsmall.BackColor = System.Drawing.Color.Transparent
        Me.ib_leftarrowsmall.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ib_leftarrowsmall.Image = CType(resources.GetObject("ib_leftarrowsmall.Image"), System.Drawing.Image)
        Me.ib_leftarrowsmall.Location = New System.Drawing.Point(72, 46)
        Me.ib_leftarrowsmall.Name = "ib_leftarrowsmall"
        Me.ib_leftarrowsmall.Size = New System.Drawing.Size(15, 15)
        Me.ib_leftarrowsmall.TabIndex = 112
        Me.ib_leftarrowsmall.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ib_leftarrowsmall, "Click to show the previous category")
        '
        'ib_rightarrow
        '
        Me.ib_rightarrow.BackColor = System.Drawing.Color.Transparent
        Me.ib_rightarrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ib_rightarrow.Image = CType(resources.GetObject("ib_rightarrow.Image"), System.Drawing.Image)
        ' The larger 24 by 24 pair sits at y 76, one step below the small 15 by 15 category
        ' arrows, with the left one at x 48 and the right one at x 260. The right one ends at 284,
        ' inside ThemeGroup's width of 336.
        Me.ib_rightarrow.Location = New System.Drawing.Point(260, 76)
        Me.ib_rightarrow.Name = "ib_rightarrow"
        Me.ib_rightarrow.Size = New System.Drawing.Size(24, 24)
        Me.ib_rightarrow.TabIndex = 111
        Me.ib_rightarrow.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ib_rightarrow, "Click to show the next texture selection")
        '
        'ib_leftarrow
        '
        Me.ib_leftarrow.BackColor = System.Drawing.Color.Transparent
        Me.ib_leftarrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ib_leftarrow.Image = CType(resources.GetObject("ib_leftarrow.Image"), System.Drawing.Image)
        Me.ib_leftarrow.Location = New System.Drawing.Point(48, 76)
        Me.ib_leftarrow.Name = "ib_leftarrow"
        Me.ib_leftarrow.Size = New System.Drawing.Size(24, 24)
        Me.ib_leftarrow.TabIndex = 110
        Me.ib_leftarrow.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ib_leftarrow, "Click to show the previous texture selection")
        '
        'chk_preserve
        '
        Me.chk_preserve.BackColor = System.Drawing.Color.Transparent
        ' Checked and CheckState describe the same state on a two-state check box, and both are
        ' set to checked here, so the box starts ticked.
        Me.chk_preserve.Checked = True
        Me.chk_preserve.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_preserve.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_preserve.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_preserve.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.chk_preserve.Location = New System.Drawing.Point(72, 296)
        Me.chk_preserve.Name = "chk_preserve"
        Me.chk_preserve.Size = New System.Drawing.Size(192, 16)
        Me.chk_preserve.TabIndex = 134
        Me.chk_preserve.Text = "Preserve Random Selections"
        ' Inside the literal, "" is an escaped double quote, so the tooltip shows Random in
        ' quotes. The & _ pieces join the three source lines into one string.
        Me.ToolTip1.SetToolTip(Me.chk_preserve, "Uncheck this to save random items as ""Random"" so they will be re-randomized the ne" & _
                "xt time this theme is loaded - otherwise leave this checked and all items will be" & _
                " saved as currently selected")
        '
        'RadioButton4
        '
        Me.RadioButton4.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButton4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ' The four resolution options stack at x 80 from y 136 to 184 in 16-pixel steps, from
        ' 512x512 at the top down to 64x64 at the bottom. Tab indexes 114 to 117 follow the same
        ' top-to-bottom order.
        Me.RadioButton4.Location = New System.Drawing.Point(80, 184)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(176, 16)
        Me.RadioButton4.TabIndex = 117
        Me.RadioButton4.Text = "64x64 (Lowest Quality)"
        Me.ToolTip1.SetToolTip(Me.RadioButton4, "Select a 3D Cloud Texture Resolution Mode")
        '
        'RadioButton3
        '
        Me.RadioButton3.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButton3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RadioButton3.Location = New System.Drawing.Point(80, 168)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(176, 16)
        Me.RadioButton3.TabIndex = 116
        Me.RadioButton3.Text = "128x128 (Lower Quality)"
        Me.ToolTip1.SetToolTip(Me.RadioButton3, "Select a 3D Cloud Texture Resolution Mode")
        '
        'RadioButton2
        '
        Me.RadioButton2.BackColor = System.Drawing.Color.Transparent
        ' RadioButton2 is the only option set as checked here, so 256x256 is the starting choice.
        ' With the default AutoCheck behaviour, checking another option in the same container
        ' clears this one.
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButton2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RadioButton2.Location = New System.Drawing.Point(80, 152)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(176, 16)
        Me.RadioButton2.TabIndex = 115
        ' Only RadioButton2 gets TabStop True in this method, which matches it being the checked
        ' option in the group.
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "256x256 (Medium Quality)"
        Me.ToolTip1.SetToolTip(Me.RadioButton2, "Select a 3D Cloud Texture Resolution Mode")
        '
        'RadioButton1
        '
        Me.RadioButton1.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButton1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RadioButton1.Location = New System.Drawing.Point(80, 136)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(176, 16)
        Me.RadioButton1.TabIndex = 114
        Me.RadioButton1.Text = "512x512 (Highest Quality)"
        Me.ToolTip1.SetToolTip(Me.RadioButton1, "Select a 3D Cloud Texture Resolution Mode")
        '
        'chkodxt
        '
        Me.chkodxt.BackColor = System.Drawing.Color.Transparent
        Me.chkodxt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkodxt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkodxt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ' The DXT3 check box sits at y 216, 16 pixels below the last radio button, whose bottom
        ' edge is 184 + 16 = 200. At 20 pixels it is taller than the 16-pixel rows above.
        Me.chkodxt.Location = New System.Drawing.Point(80, 216)
        Me.chkodxt.Name = "chkodxt"
        Me.chkodxt.Size = New System.Drawing.Size(216, 20)
        ' Its tab index of 113 is lower than the radio buttons' 114 to 117. Where they share a
        ' container, the check box is reached by Tab before them even though it sits below them.
        Me.chkodxt.TabIndex = 113
        Me.chkodxt.Text = "Use DXT3 instead of 32bit Color"
        Me.ToolTip1.SetToolTip(Me.chkodxt, "Check this box to enable DXT3 mode, which can increase performance while slightly" & _
                " decreasing cloud texture color depth")
        '
        'ThemeGroup
        '
        Me.ThemeGroup.BackgroundImage = CType(resources.GetObject("ThemeGroup.BackgroundImage"), System.Drawing.Image)
        ' Controls.Add makes each control a child of ThemeGroup. The first child added,
        ' lbl_backtobrowse, gets index 0, which Windows Forms paints on top. Label25, added last,
        ' is painted beneath all the others. Changing the order of these Add calls changes which
        ' overlapping child is visible.
        Me.ThemeGroup.Controls.Add(Me.lbl_backtobrowse)
        Me.ThemeGroup.Controls.Add(Me.lbl_selectedinfo)
        Me.ThemeGroup.Controls.Add(Me.preview_picture)
        Me.ThemeGroup.Controls.Add(Me.lbl_select)
        Me.ThemeGroup.Controls.Add(Me.selectthisbutton)
        Me.ThemeGroup.Controls.Add(Me.lbl_properties)
        Me.ThemeGroup.Controls.Add(Me.ib_rightarrowsmall)
        Me.ThemeGroup.Controls.Add(Me.ib_leftarrowsmall)
        Me.ThemeGroup.Controls.Add(Me.ib_rightarrow)
        Me.ThemeGroup.Controls.Add(Me.ib_leftarrow)
        Me.ThemeGroup.Controls.Add(Me.lblThemeGroup)
        Me.ThemeGroup.Controls.Add(Me.Label26)
        Me.ThemeGroup.Controls.Add(Me.lblPreviewCap)
        Me.ThemeGroup.Controls.Add(Me.lblSelectionName)
        Me.ThemeGroup.Controls.Add(Me.PictureBox1)
        Me.ThemeGroup.Controls.Add(Me.propertiesbutton)
        Me.ThemeGroup.Controls.Add(Me.Label25)
        ' ThemeGroup's own position (200, 100) is relative to its parent, and its size is 336 by
        ' 424. The children's coordinates are measured from its corner. Several captions centre on
        ' x 168, half of 336: Label26 (120 + 48), lblThemeGroup (88 + 80) and lbl_backtobrowse (16
        ' + 152).
        Me.ThemeGroup.Location = New System.Drawing.Point(200, 100)
        Me.ThemeGroup.Name = "ThemeGroup"
        Me.ThemeGroup.Size = New System.Drawing.Size(336, 424)
        Me.ThemeGroup.TabIndex = 21
        '
        'lbl_backtobrowse
        '
        Me.lbl_backtobrowse.BackColor = System.Drawing.Color.Transparent
        Me.lbl_backtobrowse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_backtobrowse.Font = New System.Drawing.Font("Tahoma", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_backtobrowse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        ' At x 16 and 304 wide, lbl_backtobrowse spans x 16 to 320, with its centre at 168. The
        ' TopCenter alignment keeps its text centred in ThemeGroup.
        Me.lbl_backtobrowse.Location = New System.Drawing.Point(16, 112)
        Me.lbl_backtobrowse.Name = "lbl_backtobrowse"
        Me.lbl_backtobrowse.Size = New System.Drawing.Size(304, 16)
        Me.lbl_backtobrowse.TabIndex = 145
        Me.lbl_backtobrowse.Text = "Browse Category"
        Me.lbl_backtobrowse.TextAlign = System.Drawing.ContentAlignment.TopCenter
        ' lbl_backtobrowse and lbl_selectedinfo both start hidden. They are already children of
        ' ThemeGroup, so setting Visible to True is all it takes to show them.
        Me.lbl_backtobrowse.Visible = False
        '
        'lbl_selectedinfo
        '
        Me.lbl_selectedinfo.BackColor = System.Drawing.Color.Transparent
        Me.lbl_selectedinfo.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_selectedinfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_selectedinfo.Location = New System.Drawing.Point(24, 336)
        Me.lbl_selectedinfo.Name = "lbl_selectedinfo"
        Me.lbl_selectedinfo.Size = New System.Drawing.Size(296, 16)
        Me.lbl_selectedinfo.TabIndex = 144
        Me.lbl_selectedinfo.Text = "This item has been selected"
        Me.lbl_selectedinfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl_selectedinfo.Visible = False
        '
        'preview_picture
        '
        Me.preview_picture.BackColor = System.Drawing.Color.Transparent
        ' preview_picture keeps the default cursor, unlike the clickable images around it. At (4,
        ' 8) and 32 wide it ends at x 36, which leaves a 4-pixel gap before lblPreviewCap at x 40
        ' on the same y.
        Me.preview_picture.Cursor = System.Windows.Forms.Cursors.Default
        Me.preview_picture.Image = CType(resources.GetObject("preview_picture.Image"), System.Drawing.Image)
        Me.preview_picture.Location = New System.Drawing.Point(4, 8)
        Me.preview_picture.Name = "preview_picture"
        Me.preview_picture.Size = New System.Drawing.Size(32, 32)
        Me.preview_picture.TabIndex = 143
        Me.preview_picture.TabStop = False
        '
        'lbl_select
        '
        Me.lbl_select.BackColor = System.Drawing.Color.Transparent
        Me.lbl_select.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_select.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_select.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(236, Byte), Integer))
        ' lbl_select at x 180 and 96 wide has its centre at 228, the same as selectthisbutton (212
        ' + 16). The button's bottom edge, 352 + 32 = 384, equals the label's top, so the caption
        ' sits directly under the button.
        Me.lbl_select.Location = New System.Drawing.Point(180, 384)
        Me.lbl_select.Name = "lbl_select"
        Me.lbl_select.Size = New System.Drawing.Size(96, 16)
        Me.lbl_select.TabIndex = 137
        Me.lbl_select.Text = "Select This Item"
        Me.lbl_select.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'selectthisbutton
        '
        Me.selectthisbutton.BackColor = System.Drawing.Color.Transparent
        Me.selectthisbutton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.selectthisbutton.Image = CType(resources.GetObject("selectthisbutton.Image"), System.Drawing.Image)
        ' selectthisbutton is a 32 by 32 image with TabStop False, so only the mouse reaches it.
        ' Its position is tied to lbl_select above.
        Me.selectthisbutton.Location = New System.Drawing.Point(212, 352)
        Me.selectthisbutton.Name = "selectthisbutton"
        Me.selectthisbutton.Size = New System.Drawing.Size(32, 32)
        Me.selectthisbutton.TabIndex = 136
        Me.selectthisbutton.TabStop = False
        '
        'lbl_properties
        '
        Me.lbl_properties.BackColor = System.Drawing.Color.Transparent
        Me.lbl_properties.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_properties.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_properties.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(236, Byte), Integer))
        ' lbl_properties uses the same y of 384, the same 96 by 16 size, the same font and the
        ' same colour as lbl_select. Its centre is at 68 + 48 = 116.
        Me.lbl_properties.Location = New System.Drawing.Point(68, 384)
        Me.lbl_properties.Name = "lbl_properties"
        Me.lbl_properties.Size = New System.Drawing.Size(96, 16)
        Me.lbl_properties.TabIndex = 135
        Me.lbl_properties.Text = "Item Properties"
        Me.lbl_properties.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblThemeGroup
        '
        Me.lblThemeGroup.BackColor = System.Drawing.Color.Transparent
        ' Bold (1) Or Italic (2) gives the flag value 3. With MiddleCenter alignment and a width
        ' of 160 starting at x 88, the caption centres on x 168, between the two small category
        ' arrows.
        Me.lblThemeGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThemeGroup.ForeColor = System.Drawing.Color.White
        Me.lblThemeGroup.Location = New System.Drawing.Point(88, 44)
        Me.lblThemeGroup.Name = "lblThemeGroup"
        Me.lblThemeGroup.Size = New System.Drawing.Size(160, 16)
        Me.lblThemeGroup.TabIndex = 19
        Me.lblThemeGroup.Text = "Cloud Texture"
        Me.lblThemeGroup.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(236, Byte), Integer))
        ' Label26 ("Category") spans x 120 to 216 at y 32, which centres it on x 168 above
        ' lblThemeGroup at y 44.
        Me.Label26.Location = New System.Drawing.Point(120, 32)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(96, 16)
        Me.Label26.TabIndex = 109
        Me.Label26.Text = "Category"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPreviewCap
        '
        Me.lblPreviewCap.BackColor = System.Drawing.Color.Transparent
        ' At 9.75 points bold, this caption uses the largest font in the method. It shares the
        ' pale yellow (255, 255, 192) of the two hidden ThemeGroup labels.
        Me.lblPreviewCap.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreviewCap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        ' Placed at (40, 8), it sits beside preview_picture on the same top line, just right of
        ' the picture's edge at 36.
        Me.lblPreviewCap.Location = New System.Drawing.Point(40, 8)
        Me.lblPreviewCap.Name = "lblPreviewCap"
    End Sub

#End Region

End Class
