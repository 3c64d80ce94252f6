Partial Public Class Form_Main

    ''' <summary>
    ''' Fills the four panels BrowseBox, proppanel, optionpanel and savepanel. Each panel gets its
    ''' children added, then its background, position and size, and starts hidden; after that each
    ''' child is styled. It also styles the selection caption, the preview picture and the
    ''' properties icon, and starts tt4, whose remaining properties come from LayoutMenu. The panels
    ''' are added to the form, and their layout resumed, in LayoutMenu. As there,
    ''' DebuggerStepThrough keeps the debugger from stopping inside.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub LayoutPanels()
        ' A second ResourceManager over the same Form_Main resource set that LayoutMenu reads.
        ' Panel backgrounds and header icons are fetched by key, so each key string such as
        ' "BrowseBox.BackgroundImage" must match an entry in that set.
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form_Main))
        '
        'lblPreviewCap
        '
        Me.lblPreviewCap.Size = New System.Drawing.Size(144, 16)
        Me.lblPreviewCap.TabIndex = 105
        Me.lblPreviewCap.Text = "Preview and Select"
        '
        'lblSelectionName
        '
        Me.lblSelectionName.BackColor = System.Drawing.Color.Transparent
        ' Bold and Italic are combined with Or and cast back to FontStyle, because the Font
        ' constructor takes a single FontStyle value. At 12 pt, the 188×40 box holds a name
        ' wrapped onto a second line.
        Me.lblSelectionName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectionName.ForeColor = System.Drawing.Color.White
        Me.lblSelectionName.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblSelectionName.Location = New System.Drawing.Point(72, 76)
        Me.lblSelectionName.Name = "lblSelectionName"
        Me.lblSelectionName.Size = New System.Drawing.Size(188, 40)
        Me.lblSelectionName.TabIndex = 22
        Me.lblSelectionName.Text = "White and Puffy 1"
        ' TopCenter keeps a one-line name centred at the top of the 40-pixel box rather than
        ' vertically centred.
        Me.lblSelectionName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        ' The 300×216 preview is the same size as PictureBox2 on proppanel, so one image occupies
        ' both alike. Its bottom edge at 116+216=332 leaves 20 pixels above propertiesbutton at
        ' y=352.
        Me.PictureBox1.Location = New System.Drawing.Point(20, 116)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(300, 216)
        Me.PictureBox1.TabIndex = 18
        Me.PictureBox1.TabStop = False
        '
        'propertiesbutton
        '
        Me.propertiesbutton.BackColor = System.Drawing.Color.Transparent
        ' Like the toolbar icons, it is 32×32 with a Hand cursor and TabStop=False, so Tab skips
        ' it.
        Me.propertiesbutton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.propertiesbutton.Image = CType(resources.GetObject("propertiesbutton.Image"), System.Drawing.Image)
        Me.propertiesbutton.Location = New System.Drawing.Point(100, 352)
        Me.propertiesbutton.Name = "propertiesbutton"
        Me.propertiesbutton.Size = New System.Drawing.Size(32, 32)
        Me.propertiesbutton.TabIndex = 134
        Me.propertiesbutton.TabStop = False
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(236, Byte), Integer))
        ' The caption starts at x=72 and is 192 wide (centre 168); lblSelectionName starts at the
        ' same x and is 188 wide (centre 166). Both are TopCenter, so caption and name line up
        ' within two pixels.
        Me.Label25.Location = New System.Drawing.Point(72, 67)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(192, 16)
        Me.Label25.TabIndex = 108
        Me.Label25.Text = "Selection"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'BrowseBox
        '
        Me.BrowseBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(217, Byte), Integer))
        ' BrowseBox sets a BackColor as well as a background image. The color shows only through
        ' transparent parts of the image.
        Me.BrowseBox.BackgroundImage = CType(resources.GetObject("BrowseBox.BackgroundImage"), System.Drawing.Image)
        ' The order of these Add calls fixes z-order inside BrowseBox. Label18 and PictureBox5,
        ' added first, are in front; btnBdec, added last, is at the back.
        Me.BrowseBox.Controls.Add(Me.Label18)
        Me.BrowseBox.Controls.Add(Me.PictureBox5)
        Me.BrowseBox.Controls.Add(Me.bn9)
        Me.BrowseBox.Controls.Add(Me.bn8)
        Me.BrowseBox.Controls.Add(Me.bn7)
        Me.BrowseBox.Controls.Add(Me.bp9)
        Me.BrowseBox.Controls.Add(Me.bp8)
        Me.BrowseBox.Controls.Add(Me.bp7)
        Me.BrowseBox.Controls.Add(Me.Label54)
        Me.BrowseBox.Controls.Add(Me.ComboBox1)
        Me.BrowseBox.Controls.Add(Me.btnBlast)
        Me.BrowseBox.Controls.Add(Me.btnBfirst)
        Me.BrowseBox.Controls.Add(Me.btnBinc)
        Me.BrowseBox.Controls.Add(Me.lblpageinfo)
        Me.BrowseBox.Controls.Add(Me.bn6)
        Me.BrowseBox.Controls.Add(Me.bn5)
        Me.BrowseBox.Controls.Add(Me.bn4)
        Me.BrowseBox.Controls.Add(Me.bn3)
        Me.BrowseBox.Controls.Add(Me.bn2)
        Me.BrowseBox.Controls.Add(Me.bn1)
        Me.BrowseBox.Controls.Add(Me.bp6)
        Me.BrowseBox.Controls.Add(Me.bp5)
        Me.BrowseBox.Controls.Add(Me.bp4)
        Me.BrowseBox.Controls.Add(Me.bp3)
        Me.BrowseBox.Controls.Add(Me.bp2)
        Me.BrowseBox.Controls.Add(Me.bp1)
        Me.BrowseBox.Controls.Add(Me.btnBdec)
        Me.BrowseBox.ForeColor = System.Drawing.Color.White
        ' At x=1056, the panel lies entirely outside the 728-wide client area set in LayoutMenu.
        ' It is 336×424, the same size as proppanel, optionpanel and savepanel, so any panel can
        ' be moved into another's place without resizing.
        Me.BrowseBox.Location = New System.Drawing.Point(1056, 136)
        Me.BrowseBox.Name = "BrowseBox"
        Me.BrowseBox.Size = New System.Drawing.Size(336, 424)
        Me.BrowseBox.TabIndex = 29
        ' Hidden at start, like the other three panels here, so on first display none of them
        ' covers the form's own controls.
        Me.BrowseBox.Visible = False
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        ' Panel header style is Tahoma 9.75 pt bold in 255,255,192, shared with Label29, Label3
        ' and Label9. This header starts at x=36, right after the icon at x=4 (4+32=36), so it
        ' sits four pixels left of the other panels' headers, whose icons are at x=8.
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(36, 4)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(144, 16)
        Me.Label18.TabIndex = 132
        Me.Label18.Text = "Browse"
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.Cursor = System.Windows.Forms.Cursors.Default
        ' PictureBox5 is the panel's 32×32 header icon at (4,4). Its cursor is Default, unlike the
        ' Hand cursor on the thumbnails and captions.
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(4, 4)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox5.TabIndex = 131
        Me.PictureBox5.TabStop = False
        '
        'bn9
        '
        Me.bn9.BackColor = System.Drawing.Color.Transparent
        Me.bn9.Cursor = System.Windows.Forms.Cursors.Hand
        ' The bold, underlined 6.75 pt caption in a 72×32 box, aligned top-centre, leaves room for
        ' a name on two short lines under each thumbnail.
        Me.bn9.Font = New System.Drawing.Font("Tahoma", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.bn9.Location = New System.Drawing.Point(228, 352)
        Me.bn9.Name = "bn9"
        Me.bn9.Size = New System.Drawing.Size(72, 32)
        Me.bn9.TabIndex = 129
        Me.bn9.Text = "White and Puffy 1"
        Me.bn9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        ' Every caption and thumbnail starts hidden, so none of the nine slots shows anything
        ' until its Visible is set.
        Me.bn9.Visible = False
        '
        'bn8
        '
        Me.bn8.BackColor = System.Drawing.Color.Transparent
        Me.bn8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bn8.Font = New System.Drawing.Font("Tahoma", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.bn8.Location = New System.Drawing.Point(128, 352)
        Me.bn8.Name = "bn8"
        Me.bn8.Size = New System.Drawing.Size(72, 32)
        Me.bn8.TabIndex = 128
        Me.bn8.Text = "White and Puffy 1"
        Me.bn8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bn8.Visible = False
        '
        'bn7
        '
        Me.bn7.BackColor = System.Drawing.Color.Transparent
        Me.bn7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bn7.Font = New System.Drawing.Font("Tahoma", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.bn7.Location = New System.Drawing.Point(28, 352)
        Me.bn7.Name = "bn7"
        Me.bn7.Size = New System.Drawing.Size(72, 32)
        Me.bn7.TabIndex = 127
        Me.bn7.Text = "White and Puffy 1"
        Me.bn7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bn7.Visible = False
        '
        'bp9
        '
        Me.bp9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bp9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bp9.Location = New System.Drawing.Point(228, 272)
        Me.bp9.Name = "bp9"
        ' The right column ends at 228+75=303, leaving 33 pixels inside the 336-wide panel. The
        ' left column starts at 28, so the grid is slightly off-centre to the left.
        Me.bp9.Size = New System.Drawing.Size(75, 75)
        Me.bp9.TabIndex = 126
        Me.bp9.TabStop = False
        Me.bp9.Visible = False
        '
        'bp8
        '
        Me.bp8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bp8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bp8.Location = New System.Drawing.Point(128, 272)
        Me.bp8.Name = "bp8"
        Me.bp8.Size = New System.Drawing.Size(75, 75)
        Me.bp8.TabIndex = 125
        Me.bp8.TabStop = False
        Me.bp8.Visible = False
        '
        'bp7
        '
        Me.bp7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bp7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bp7.Location = New System.Drawing.Point(28, 272)
        Me.bp7.Name = "bp7"
        Me.bp7.Size = New System.Drawing.Size(75, 75)
        Me.bp7.TabIndex = 124
        Me.bp7.TabStop = False
        Me.bp7.Visible = False
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        ' Label54 labels ComboBox1 to its right. The label ends at 36+60=96, and the combo box
        ' starts at x=128.
        Me.Label54.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label54.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label54.Location = New System.Drawing.Point(36, 20)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(60, 24)
        Me.Label54.TabIndex = 122
        Me.Label54.Text = "Category:"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox1
        '
        Me.ComboBox1.AllowDrop = True
        Me.ComboBox1.BackColor = System.Drawing.Color.Navy
        Me.ComboBox1.Cursor = System.Windows.Forms.Cursors.Hand
        ' DropDownList allows choosing only among the listed entries, with no free typing. After a
        ' user choice, SelectedIndex is one of 0 ("Full Sky Themes") to 23 ("Runway Lights
        ' Textures").
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        ' The 24 entries are grouped in order: five whole-theme groups first (indices 0 to 4),
        ' then textures, shapes and colors by kind. The first five name the same theme kinds, in
        ' the same order, as tt0 to tt4 on savepanel. Inserting or reordering an entry shifts the
        ' index of every entry after it.
        Me.ComboBox1.Items.AddRange(New Object() {"Full Sky Themes", "3D Cloud Group", "Cirrus Cloud Group", "Sky Color Group", "Environment Group", "3D Cloud Textures", "3D Cloud Stratus Shapes", "3D Cloud Wispy Shapes", "3D Cloud Solid Shapes", "Cirrus FEW Textures", "Cirrus SCT Textures", "Cirrus BKN Textures", "Cirrus OVC Textures", "Dawn Color Textures", "Day Color Textures", "Dusk Color Textures", "Night Color Textures", "Sun Textures", "Moon Textures", "Haze Colors", "Haze Thicknesses", "RainDrops Textures", "Snow Textures", "Runway Lights Textures"})
        ' The box runs from x=128 to 128+176=304, lining up with the right edge of the thumbnail
        ' grid at 303.
        Me.ComboBox1.Location = New System.Drawing.Point(128, 20)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(176, 24)
        Me.ComboBox1.TabIndex = 121
        '
        'btnBlast
        '
        Me.btnBlast.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        ' All four paging buttons start disabled. Left to right at y=396 they are << (28), < (68),
        ' the page label (112 to 224), > (228) and >> (268). Each button is 36×16, with 4-pixel
        ' gaps between neighbours and 8 pixels before the label.
        Me.btnBlast.Enabled = False
        Me.btnBlast.ForeColor = System.Drawing.Color.Black
        Me.btnBlast.Location = New System.Drawing.Point(268, 396)
        Me.btnBlast.Name = "btnBlast"
        Me.btnBlast.Size = New System.Drawing.Size(36, 16)
        Me.btnBlast.TabIndex = 116
        Me.btnBlast.Text = ">>"
        '
        'btnBfirst
        '
        Me.btnBfirst.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnBfirst.Enabled = False
        Me.btnBfirst.ForeColor = System.Drawing.Color.Black
        Me.btnBfirst.Location = New System.Drawing.Point(28, 396)
        Me.btnBfirst.Name = "btnBfirst"
        Me.btnBfirst.Size = New System.Drawing.Size(36, 16)
        Me.btnBfirst.TabIndex = 115
        Me.btnBfirst.Text = "<<"
        '
        'btnBinc
        '
        Me.btnBinc.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnBinc.Enabled = False
        Me.btnBinc.ForeColor = System.Drawing.Color.Black
        Me.btnBinc.Location = New System.Drawing.Point(228, 396)
        Me.btnBinc.Name = "btnBinc"
        Me.btnBinc.Size = New System.Drawing.Size(36, 16)
        Me.btnBinc.TabIndex = 114
        Me.btnBinc.Text = ">"
        '
        'lblpageinfo
        '
        Me.lblpageinfo.BackColor = System.Drawing.Color.Transparent
        Me.lblpageinfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpageinfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ' 112 wide and centred both ways, so page text of any length stays centred between the <
        ' and > buttons.
        Me.lblpageinfo.Location = New System.Drawing.Point(112, 396)
        Me.lblpageinfo.Name = "lblpageinfo"
        Me.lblpageinfo.Size = New System.Drawing.Size(112, 16)
        Me.lblpageinfo.TabIndex = 113
        Me.lblpageinfo.Text = "Page 3 of 12"
        Me.lblpageinfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bn6
        '
        Me.bn6.BackColor = System.Drawing.Color.Transparent
        Me.bn6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bn6.Font = New System.Drawing.Font("Tahoma", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.bn6.Location = New System.Drawing.Point(228, 240)
        Me.bn6.Name = "bn6"
        Me.bn6.Size = New System.Drawing.Size(72, 32)
        Me.bn6.TabIndex = 112
        Me.bn6.Text = "White and Puffy 1"
        Me.bn6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bn6.Visible = False
        '
        'bn5
        '
        Me.bn5.BackColor = System.Drawing.Color.Transparent
        Me.bn5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bn5.Font = New System.Drawing.Font("Tahoma", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.bn5.Location = New System.Drawing.Point(128, 240)
        Me.bn5.Name = "bn5"
        Me.bn5.Size = New System.Drawing.Size(72, 32)
        Me.bn5.TabIndex = 111
        Me.bn5.Text = "White and Puffy 1"
        Me.bn5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bn5.Visible = False
        '
        'bn4
        '
        Me.bn4.BackColor = System.Drawing.Color.Transparent
        Me.bn4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bn4.Font = New System.Drawing.Font("Tahoma", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.bn4.Location = New System.Drawing.Point(28, 240)
        Me.bn4.Name = "bn4"
        Me.bn4.Size = New System.Drawing.Size(72, 32)
        Me.bn4.TabIndex = 110
        Me.bn4.Text = "White and Puffy 1"
        Me.bn4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bn4.Visible = False
        '
        'bn3
        '
        Me.bn3.BackColor = System.Drawing.Color.Transparent
        Me.bn3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bn3.Font = New System.Drawing.Font("Tahoma", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.bn3.Location = New System.Drawing.Point(228, 128)
        Me.bn3.Name = "bn3"
        Me.bn3.Size = New System.Drawing.Size(72, 32)
        Me.bn3.TabIndex = 109
        Me.bn3.Text = "White and Puffy 1"
        Me.bn3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bn3.Visible = False
        '
        'bn2
        '
        Me.bn2.BackColor = System.Drawing.Color.Transparent
        Me.bn2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bn2.Font = New System.Drawing.Font("Tahoma", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.bn2.Location = New System.Drawing.Point(128, 128)
        Me.bn2.Name = "bn2"
        Me.bn2.Size = New System.Drawing.Size(72, 32)
        Me.bn2.TabIndex = 108
        Me.bn2.Text = "White and Puffy 1"
        Me.bn2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bn2.Visible = False
        '
        'bn1
        '
        Me.bn1.BackColor = System.Drawing.Color.Transparent
        Me.bn1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bn1.Font = New System.Drawing.Font("Tahoma", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.bn1.Location = New System.Drawing.Point(28, 128)
        Me.bn1.Name = "bn1"
        Me.bn1.Size = New System.Drawing.Size(72, 32)
        Me.bn1.TabIndex = 107
        Me.bn1.Text = "White and Puffy 1"
        Me.bn1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bn1.Visible = False
        '
        'bp6
        '
        Me.bp6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bp6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bp6.Location = New System.Drawing.Point(228, 160)
        Me.bp6.Name = "bp6"
        Me.bp6.Size = New System.Drawing.Size(75, 75)
        ' The thumbnails have TabStop=False, so their scattered TabIndex values (18, 29 to 33, 124
        ' to 126) do not affect Tab order.
        Me.bp6.TabIndex = 33
        Me.bp6.TabStop = False
        Me.bp6.Visible = False
        '
        'bp5
        '
        Me.bp5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bp5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bp5.Location = New System.Drawing.Point(128, 160)
        Me.bp5.Name = "bp5"
        Me.bp5.Size = New System.Drawing.Size(75, 75)
        Me.bp5.TabIndex = 32
        Me.bp5.TabStop = False
        Me.bp5.Visible = False
        '
        'bp4
        '
        Me.bp4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bp4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bp4.Location = New System.Drawing.Point(28, 160)
        Me.bp4.Name = "bp4"
        Me.bp4.Size = New System.Drawing.Size(75, 75)
        Me.bp4.TabIndex = 31
        Me.bp4.TabStop = False
        Me.bp4.Visible = False
        '
        'bp3
        '
        Me.bp3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bp3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bp3.Location = New System.Drawing.Point(228, 48)
        Me.bp3.Name = "bp3"
        Me.bp3.Size = New System.Drawing.Size(75, 75)
        Me.bp3.TabIndex = 30
        Me.bp3.TabStop = False
        Me.bp3.Visible = False
        '
        'bp2
        '
        Me.bp2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bp2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bp2.Location = New System.Drawing.Point(128, 48)
        Me.bp2.Name = "bp2"
        Me.bp2.Size = New System.Drawing.Size(75, 75)
        Me.bp2.TabIndex = 29
        Me.bp2.TabStop = False
        Me.bp2.Visible = False
        '
        'bp1
        '
        Me.bp1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bp1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bp1.Location = New System.Drawing.Point(28, 48)
        Me.bp1.Name = "bp1"
        Me.bp1.Size = New System.Drawing.Size(75, 75)
        Me.bp1.TabIndex = 18
        Me.bp1.TabStop = False
        Me.bp1.Visible = False
        '
        'btnBdec
        '
        Me.btnBdec.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnBdec.Enabled = False
        Me.btnBdec.ForeColor = System.Drawing.Color.Black
        Me.btnBdec.Location = New System.Drawing.Point(68, 396)
        Me.btnBdec.Name = "btnBdec"
        Me.btnBdec.Size = New System.Drawing.Size(36, 16)
        ' btnBdec has TabIndex 30 while the other paging buttons use 114 to 116. Once enabled, Tab
        ' reaches it well before them.
        Me.btnBdec.TabIndex = 30
        Me.btnBdec.Text = "<"
        '
        'proppanel
        '
        Me.proppanel.BackgroundImage = CType(resources.GetObject("proppanel.BackgroundImage"), System.Drawing.Image)
        ' proppanel holds a name field, a 300×216 screenshot preview with clipboard and file
        ' import buttons, a check box, and a Cancel/Save pair. The header icon PictureBox4 is
        ' added last, so it sits behind every sibling it overlaps.
        Me.proppanel.Controls.Add(Me.chkuseIGS)
        Me.proppanel.Controls.Add(Me.Button111)
        Me.proppanel.Controls.Add(Me.PictureBox2)
        Me.proppanel.Controls.Add(Me.Label2)
        Me.proppanel.Controls.Add(Me.TextBox1)
        Me.proppanel.Controls.Add(Me.Button108)
        Me.proppanel.Controls.Add(Me.Button109)
        Me.proppanel.Controls.Add(Me.Label29)
        Me.proppanel.Controls.Add(Me.Button110)
        Me.proppanel.Controls.Add(Me.Label31)
        Me.proppanel.Controls.Add(Me.PictureBox4)
        ' At x=800, proppanel lies wholly to the right of the 728-pixel client area. Its y=104 is
        ' four pixels lower than the 100 used by optionpanel and savepanel.
        Me.proppanel.Location = New System.Drawing.Point(800, 104)
        Me.proppanel.Name = "proppanel"
        Me.proppanel.Size = New System.Drawing.Size(336, 424)
        Me.proppanel.TabIndex = 110
        Me.proppanel.Visible = False
        '
        'chkuseIGS
        '
        Me.chkuseIGS.BackColor = System.Drawing.Color.Transparent
        ' Checked and CheckState describe the same value and are assigned in this order. If only
        ' one were changed here, the later CheckState assignment would decide the starting state.
        Me.chkuseIGS.Checked = True
        Me.chkuseIGS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkuseIGS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkuseIGS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkuseIGS.ForeColor = System.Drawing.Color.Silver
        ' 296 wide from x=24 with centred text, so it spans 24 to 320 of the 336-pixel panel. At
        ' y=312 it sits just below the preview, whose bottom is at 91+216=307.
        Me.chkuseIGS.Location = New System.Drawing.Point(24, 312)
        Me.chkuseIGS.Name = "chkuseIGS"
        Me.chkuseIGS.Size = New System.Drawing.Size(296, 24)
        Me.chkuseIGS.TabIndex = 112
        Me.chkuseIGS.Text = "Use this item in Random/IGS Selections"
        Me.chkuseIGS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button111
        '
        Me.Button111.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button111.Location = New System.Drawing.Point(24, 384)
        Me.Button111.Name = "Button111"
        Me.Button111.Size = New System.Drawing.Size(128, 24)
        ' Tab order in proppanel follows TabIndex: Button110 (28), Button109 (106), Button108
        ' (107), TextBox1 (109), Button111 (111), chkuseIGS (112). Tab therefore goes from the
        ' clipboard import to Save before reaching the name field.
        Me.Button111.TabIndex = 111
        Me.Button111.Text = "Cancel Changes"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        ' PictureBox2 at x=18 ends at 318, leaving 18 pixels on each side of the 336-wide panel.
        ' Its caption, Label2, starts just above it at y=80.
        Me.PictureBox2.Location = New System.Drawing.Point(18, 91)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(300, 216)
        Me.PictureBox2.TabIndex = 18
        Me.PictureBox2.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(24, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 16)
        Me.Label2.TabIndex = 110
        Me.Label2.Text = "Screenshot Preview"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TextBox1.ForeColor = System.Drawing.Color.White
        Me.TextBox1.Location = New System.Drawing.Point(16, 56)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(152, 20)
        Me.TextBox1.TabIndex = 109
        Me.TextBox1.Text = ""
        '
        'Button108
        '
        Me.Button108.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button108.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' The two import buttons are 32 high, giving their longer text room to wrap onto two
        ' lines. They sit side by side at y=344, ending at 376, 8 pixels above the Cancel/Save
        ' pair at y=384.
        Me.Button108.Location = New System.Drawing.Point(184, 344)
        Me.Button108.Name = "Button108"
        Me.Button108.Size = New System.Drawing.Size(128, 32)
        Me.Button108.TabIndex = 107
        Me.Button108.Text = "Import Screenshot from File"
        '
        'Button109
        '
        Me.Button109.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button109.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button109.Location = New System.Drawing.Point(184, 384)
        Me.Button109.Name = "Button109"
        Me.Button109.Size = New System.Drawing.Size(128, 24)
        Me.Button109.TabIndex = 106
        Me.Button109.Text = "Save Changes"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(40, 8)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(144, 16)
        Me.Label29.TabIndex = 105
        Me.Label29.Text = "Properties"
        '
        'Button110
        '
        Me.Button110.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button110.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button110.Location = New System.Drawing.Point(24, 344)
        Me.Button110.Name = "Button110"
        Me.Button110.Size = New System.Drawing.Size(128, 32)
        Me.Button110.TabIndex = 28
        Me.Button110.Text = "Import Screenshot from Clipboard"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(24, 40)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(144, 16)
        Me.Label31.TabIndex = 108
        Me.Label31.Text = "Name"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(8, 8)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox4.TabIndex = 136
        Me.PictureBox4.TabStop = False
        '
        'optionpanel
        '
        Me.optionpanel.BackgroundImage = CType(resources.GetObject("optionpanel.BackgroundImage"), System.Drawing.Image)
        ' The order of these Add calls fixes z-order in optionpanel. lbl_rtt, added first, is in
        ' front of any sibling it overlaps, including RadioButton1 to RadioButton4 and chkodxt,
        ' which are added later.
        Me.optionpanel.Controls.Add(Me.lbl_rtt)
        Me.optionpanel.Controls.Add(Me.Button1)
        Me.optionpanel.Controls.Add(Me.PictureBox6)
        Me.optionpanel.Controls.Add(Me.Label6)
        Me.optionpanel.Controls.Add(Me.Label5)
        Me.optionpanel.Controls.Add(Me.Label1)
        Me.optionpanel.Controls.Add(Me.RadioButton4)
        Me.optionpanel.Controls.Add(Me.RadioButton3)
        Me.optionpanel.Controls.Add(Me.RadioButton2)
        Me.optionpanel.Controls.Add(Me.RadioButton1)
        Me.optionpanel.Controls.Add(Me.chkodxt)
        Me.optionpanel.Controls.Add(Me.Button116)
        Me.optionpanel.Controls.Add(Me.Button112)
        Me.optionpanel.Controls.Add(Me.txto_fs9folder)
        Me.optionpanel.Controls.Add(Me.Button114)
        Me.optionpanel.Controls.Add(Me.Label3)
        Me.optionpanel.Controls.Add(Me.Label4)
        ' At (24,100), optionpanel is the only one of the four panels placed entirely inside the
        ' 728×584 client area (24+336=360, 100+424=524).
        Me.optionpanel.Location = New System.Drawing.Point(24, 100)
        Me.optionpanel.Name = "optionpanel"
        Me.optionpanel.Size = New System.Drawing.Size(336, 424)
        Me.optionpanel.TabIndex = 113
        Me.optionpanel.Visible = False
        '
        'lbl_rtt
        '
        Me.lbl_rtt.BackColor = System.Drawing.Color.Transparent
        Me.lbl_rtt.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_rtt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_rtt.Location = New System.Drawing.Point(100, 232)
        Me.lbl_rtt.Name = "lbl_rtt"
        Me.lbl_rtt.Size = New System.Drawing.Size(188, 108)
        Me.lbl_rtt.TabIndex = 136
        ' The 188×108 box gives the warning room to wrap over several lines at 6.75 pt. Being
        ' hidden at start and frontmost in optionpanel, it covers whatever lies beneath it only
        ' once made visible.
        Me.lbl_rtt.Text = "Render to Texture is OFF in FS - Change this to ON in order to use DXT3 mode"
        Me.lbl_rtt.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' Button1 spans x=24 to 312 (24+288), matching the left edge of Cancel at 24 and the right
        ' edge of Save at 184+128=312. At y=352 it ends at 376, 8 pixels above that pair.
        Me.Button1.Location = New System.Drawing.Point(24, 352)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(288, 24)
        Me.Button1.TabIndex = 135
        Me.Button1.Text = "Restore Original Pre-JALVOTRO FS9 Texture Folder"
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(8, 8)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox6.TabIndex = 134
        Me.PictureBox6.TabStop = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(80, 200)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(144, 16)
        Me.Label6.TabIndex = 120
        Me.Label6.Text = "Performance"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(80, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 16)
        Me.Label5.TabIndex = 119
        Me.Label5.Text = "Resolution"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(236, Byte), Integer))
        ' The section captions are indented in two levels: Label1 at x=32 heads the cloud texture
        ' group, and Label5 and Label6 sit 48 pixels further in at x=80.
        Me.Label1.Location = New System.Drawing.Point(32, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 16)
        Me.Label1.TabIndex = 118
        Me.Label1.Text = "Cloud Texture Settings"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Button116
        '
        Me.Button116.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button116.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button116.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' The Browse button starts 8 pixels after the folder field's end (16+240=256). It shares
        ' the field's y=56 and 20-pixel height, so the two form one row.
        Me.Button116.Location = New System.Drawing.Point(264, 56)
        Me.Button116.Name = "Button116"
        Me.Button116.Size = New System.Drawing.Size(56, 20)
        Me.Button116.TabIndex = 112
        Me.Button116.Text = "Browse"
        '
        'Button112
        '
        Me.Button112.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button112.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button112.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' Cancel and Save sit at the same x=24 and x=184, y=384, as on proppanel and savepanel, so
        ' each panel shows the pair in the same place.
        Me.Button112.Location = New System.Drawing.Point(24, 384)
        Me.Button112.Name = "Button112"
        Me.Button112.Size = New System.Drawing.Size(128, 24)
        Me.Button112.TabIndex = 111
        Me.Button112.Text = "Cancel Changes"
        '
        'txto_fs9folder
        '
        Me.txto_fs9folder.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txto_fs9folder.ForeColor = System.Drawing.Color.White
        Me.txto_fs9folder.Location = New System.Drawing.Point(16, 56)
        Me.txto_fs9folder.Name = "txto_fs9folder"
        ' ReadOnly stops the user from typing a path, while code can still assign Text. The
        ' explicit dark background and White text are kept.
        Me.txto_fs9folder.ReadOnly = True
        Me.txto_fs9folder.Size = New System.Drawing.Size(240, 20)
        Me.txto_fs9folder.TabIndex = 109
        Me.txto_fs9folder.Text = ""
        '
        'Button114
        '
        Me.Button114.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button114.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button114.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button114.Location = New System.Drawing.Point(184, 384)
        Me.Button114.Name = "Button114"
        Me.Button114.Size = New System.Drawing.Size(128, 24)
        Me.Button114.TabIndex = 106
        Me.Button114.Text = "Save Changes"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(40, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(144, 16)
        Me.Label3.TabIndex = 105
        Me.Label3.Text = "Options"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(236, Byte), Integer))
        ' This caption sits at (24,40), the same spot as the "Name" caption Label31 on proppanel,
        ' so those two panels line up when shown in the same place.
        Me.Label4.Location = New System.Drawing.Point(24, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 16)
        Me.Label4.TabIndex = 108
        Me.Label4.Text = "FS9 Folder Location"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'savepanel
        '
        Me.savepanel.BackgroundImage = CType(resources.GetObject("savepanel.BackgroundImage"), System.Drawing.Image)
        ' chk_preserve is added first and so is frontmost. The type choices are added from tt4
        ' down to tt0, so tt4 is in front of tt0.
        Me.savepanel.Controls.Add(Me.chk_preserve)
        Me.savepanel.Controls.Add(Me.PictureBox3)
        Me.savepanel.Controls.Add(Me.Label8)
        Me.savepanel.Controls.Add(Me.tt4)
        Me.savepanel.Controls.Add(Me.Label11)
        Me.savepanel.Controls.Add(Me.tt3)
        Me.savepanel.Controls.Add(Me.tt2)
        Me.savepanel.Controls.Add(Me.tt1)
        Me.savepanel.Controls.Add(Me.tt0)
        Me.savepanel.Controls.Add(Me.Button2)
        Me.savepanel.Controls.Add(Me.TextBox2)
        Me.savepanel.Controls.Add(Me.Button4)
        Me.savepanel.Controls.Add(Me.Label9)
        Me.savepanel.Controls.Add(Me.Label10)
        ' At x=536, savepanel reaches 536+336=872, so at this position its right 144 pixels fall
        ' past the 728-pixel client edge. Like the other panels, it starts hidden.
        Me.savepanel.Location = New System.Drawing.Point(536, 100)
        Me.savepanel.Name = "savepanel"
        Me.savepanel.Size = New System.Drawing.Size(336, 424)
        Me.savepanel.TabIndex = 113
        Me.savepanel.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Default
        ' Header icon at (8,8). The Label9 header, positioned in LayoutMenu, starts at x=40, right
        ' after it.
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(8, 8)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.TabIndex = 133
        Me.PictureBox3.TabStop = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(236, Byte), Integer))
        ' The note at y=240 sits 8 pixels below tt4, whose 16-pixel row at y=216 ends at 232. It
        ' is 40 high and centred, so the sentence wraps over several lines.
        Me.Label8.Location = New System.Drawing.Point(96, 240)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(144, 40)
        Me.Label8.TabIndex = 126
        ' Inside a string literal, "" stands for one quote character, so the label shows the word
        ' Properties in quotes.
        Me.Label8.Text = "You can specify a screenshot for this theme later using the ""Properties"" feature!" & ""
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tt4
        '
        Me.tt4.BackColor = System.Drawing.Color.Transparent
        Me.tt4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tt4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub
End Class
