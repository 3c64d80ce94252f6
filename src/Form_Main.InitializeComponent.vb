Partial Public Class Form_Main

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Runs InitializeComponent, so the control fields are set only once construction finishes.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'The first form made becomes the default instance that DefInstance hands out.
        If m_vb6FormDefInstance Is Nothing Then m_vb6FormDefInstance = Me
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Only an explicit Dispose releases components, the container that holds ToolTip1; a call
        ' with Disposing False skips it.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' Base disposal runs in both cases.
        MyBase.Dispose(Disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label25 = New System.Windows.Forms.Label
        Me.lblSel5 = New System.Windows.Forms.Label
        Me.lblSel6 = New System.Windows.Forms.Label
        Me.lblSel7 = New System.Windows.Forms.Label
        Me.lblSel8 = New System.Windows.Forms.Label
        Me.lblSel9 = New System.Windows.Forms.Label
        Me.lblSel10 = New System.Windows.Forms.Label
        Me.lblSel11 = New System.Windows.Forms.Label
        Me.lblSel12 = New System.Windows.Forms.Label
        Me.bn6 = New System.Windows.Forms.Label
        Me.lblSel3 = New System.Windows.Forms.Label
        Me.lblSel13 = New System.Windows.Forms.Label
        Me.bn5 = New System.Windows.Forms.Label
        Me.lblSel14 = New System.Windows.Forms.Label
        Me.bn4 = New System.Windows.Forms.Label
        Me.bn3 = New System.Windows.Forms.Label
        Me.bn2 = New System.Windows.Forms.Label
        Me.lblSel15 = New System.Windows.Forms.Label
        Me.lblSel16 = New System.Windows.Forms.Label
        Me.lblSel4 = New System.Windows.Forms.Label
        Me.lblSel17 = New System.Windows.Forms.Label
        Me.bn1 = New System.Windows.Forms.Label
        Me.lblSel18 = New System.Windows.Forms.Label
        Me.bp6 = New System.Windows.Forms.PictureBox
        Me.lblSel19 = New System.Windows.Forms.Label
        Me.lblSel20 = New System.Windows.Forms.Label
        Me.bp5 = New System.Windows.Forms.PictureBox
        Me.lblSel21 = New System.Windows.Forms.Label
        Me.lblSel22 = New System.Windows.Forms.Label
        Me.lblSel23 = New System.Windows.Forms.Label
        Me.lblSelectionName = New System.Windows.Forms.Label
        Me.lblThemeGroup = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.bp4 = New System.Windows.Forms.PictureBox
        Me.bp3 = New System.Windows.Forms.PictureBox
        Me.bp2 = New System.Windows.Forms.PictureBox
        Me.bp1 = New System.Windows.Forms.PictureBox
        Me.bn9 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bn8 = New System.Windows.Forms.Label
        Me.bn7 = New System.Windows.Forms.Label
        Me.bp9 = New System.Windows.Forms.PictureBox
        Me.bp8 = New System.Windows.Forms.PictureBox
        Me.bp7 = New System.Windows.Forms.PictureBox
        Me.lblpageinfo = New System.Windows.Forms.Label
        Me.btnBlast = New System.Windows.Forms.Button
        Me.lbl_rtt = New System.Windows.Forms.Label
        Me.lbl_backtobrowse = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lbl_selectedinfo = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.chk_preserve = New System.Windows.Forms.CheckBox
        Me.preview_picture = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.bl8 = New System.Windows.Forms.Button
        Me.bl7 = New System.Windows.Forms.Button
        Me.bl6 = New System.Windows.Forms.Button
        Me.bl5 = New System.Windows.Forms.Button
        Me.bl1 = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.bb23 = New System.Windows.Forms.Button
        Me.bb22 = New System.Windows.Forms.Button
        Me.bb21 = New System.Windows.Forms.Button
        Me.bb20 = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.bb19 = New System.Windows.Forms.Button
        Me.bb18 = New System.Windows.Forms.Button
        Me.bb17 = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.bb16 = New System.Windows.Forms.Button
        Me.bb15 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.bb14 = New System.Windows.Forms.Button
        Me.bb13 = New System.Windows.Forms.Button
        Me.bb12 = New System.Windows.Forms.Button
        Me.bb11 = New System.Windows.Forms.Button
        Me.bb10 = New System.Windows.Forms.Button
        Me.bb9 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.bb8 = New System.Windows.Forms.Button
        Me.btnBfirst = New System.Windows.Forms.Button
        Me.btnBinc = New System.Windows.Forms.Button
        Me.btnBdec = New System.Windows.Forms.Button
        Me.lblSel0 = New System.Windows.Forms.Label
        Me.lblSel1 = New System.Windows.Forms.Label
        Me.lblSel2 = New System.Windows.Forms.Label
        Me.lblPreviewCap = New System.Windows.Forms.Label
        Me.Button108 = New System.Windows.Forms.Button
        Me.Button109 = New System.Windows.Forms.Button
        Me.Label29 = New System.Windows.Forms.Label
        Me.Button110 = New System.Windows.Forms.Button
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button111 = New System.Windows.Forms.Button
        Me.proppanel = New System.Windows.Forms.Panel
        Me.chkuseIGS = New System.Windows.Forms.CheckBox
        Me.lblCat2 = New System.Windows.Forms.Label
        Me.lblCat0 = New System.Windows.Forms.Label
        Me.lblCat23 = New System.Windows.Forms.Label
        Me.lblCat17 = New System.Windows.Forms.Label
        Me.lblCat18 = New System.Windows.Forms.Label
        Me.lblCat22 = New System.Windows.Forms.Label
        Me.lblCat21 = New System.Windows.Forms.Label
        Me.lblCat20 = New System.Windows.Forms.Label
        Me.lblCat19 = New System.Windows.Forms.Label
        Me.lblCat4 = New System.Windows.Forms.Label
        Me.lblCat16 = New System.Windows.Forms.Label
        Me.lblCat15 = New System.Windows.Forms.Label
        Me.lblCat14 = New System.Windows.Forms.Label
        Me.lblCat13 = New System.Windows.Forms.Label
        Me.lblCat3 = New System.Windows.Forms.Label
        Me.lblCat12 = New System.Windows.Forms.Label
        Me.lblCat11 = New System.Windows.Forms.Label
        Me.lblCat10 = New System.Windows.Forms.Label
        Me.lblCat9 = New System.Windows.Forms.Label
        Me.lblCat8 = New System.Windows.Forms.Label
        Me.lblCat7 = New System.Windows.Forms.Label
        Me.lblCat6 = New System.Windows.Forms.Label
        Me.lblCat5 = New System.Windows.Forms.Label
        Me.lblCat1 = New System.Windows.Forms.Label
        Me.Button112 = New System.Windows.Forms.Button
        Me.Button114 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button116 = New System.Windows.Forms.Button
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.optionpanel = New System.Windows.Forms.Panel
        Me.txto_fs9folder = New System.Windows.Forms.TextBox
        Me.chkodxt = New System.Windows.Forms.CheckBox
        Me.ib_leftarrow = New System.Windows.Forms.PictureBox
        Me.ib_rightarrow = New System.Windows.Forms.PictureBox
        Me.ib_leftarrowsmall = New System.Windows.Forms.PictureBox
        Me.ib_rightarrowsmall = New System.Windows.Forms.PictureBox
        Me.chk23 = New System.Windows.Forms.CheckBox
        Me.chk22 = New System.Windows.Forms.CheckBox
        Me.chk21 = New System.Windows.Forms.CheckBox
        Me.chk20 = New System.Windows.Forms.CheckBox
        Me.chk19 = New System.Windows.Forms.CheckBox
        Me.chk18 = New System.Windows.Forms.CheckBox
        Me.chk17 = New System.Windows.Forms.CheckBox
        Me.chk16 = New System.Windows.Forms.CheckBox
        Me.chk15 = New System.Windows.Forms.CheckBox
        Me.chk14 = New System.Windows.Forms.CheckBox
        Me.chk13 = New System.Windows.Forms.CheckBox
        Me.chk12 = New System.Windows.Forms.CheckBox
        Me.chk11 = New System.Windows.Forms.CheckBox
        Me.chk10 = New System.Windows.Forms.CheckBox
        Me.chk9 = New System.Windows.Forms.CheckBox
        Me.chk8 = New System.Windows.Forms.CheckBox
        Me.chk7 = New System.Windows.Forms.CheckBox
        Me.chk6 = New System.Windows.Forms.CheckBox
        Me.chk5 = New System.Windows.Forms.CheckBox
        Me.bb0 = New System.Windows.Forms.Button
        Me.bb2 = New System.Windows.Forms.Button
        Me.bb4 = New System.Windows.Forms.Button
        Me.bb3 = New System.Windows.Forms.Button
        Me.bb7 = New System.Windows.Forms.Button
        Me.bb6 = New System.Windows.Forms.Button
        Me.bb5 = New System.Windows.Forms.Button
        Me.bb1 = New System.Windows.Forms.Button
        Me.bl2 = New System.Windows.Forms.Button
        Me.bl0 = New System.Windows.Forms.Button
        Me.bl23 = New System.Windows.Forms.Button
        Me.bl22 = New System.Windows.Forms.Button
        Me.bl21 = New System.Windows.Forms.Button
        Me.bl20 = New System.Windows.Forms.Button
        Me.bl19 = New System.Windows.Forms.Button
        Me.bl18 = New System.Windows.Forms.Button
        Me.bl17 = New System.Windows.Forms.Button
        Me.bl4 = New System.Windows.Forms.Button
        Me.bl16 = New System.Windows.Forms.Button
        Me.bl15 = New System.Windows.Forms.Button
        Me.bl14 = New System.Windows.Forms.Button
        Me.bl13 = New System.Windows.Forms.Button
        Me.bl3 = New System.Windows.Forms.Button
        Me.bl12 = New System.Windows.Forms.Button
        Me.bl11 = New System.Windows.Forms.Button
        Me.bl10 = New System.Windows.Forms.Button
        Me.bl9 = New System.Windows.Forms.Button
        Me.DetailBox = New System.Windows.Forms.Panel
        Me.ThemeGroup = New System.Windows.Forms.Panel
        Me.BrowseBox = New System.Windows.Forms.Panel
        Me.savepanel = New System.Windows.Forms.Panel
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.tt3 = New System.Windows.Forms.RadioButton
        Me.tt2 = New System.Windows.Forms.RadioButton
        Me.tt1 = New System.Windows.Forms.RadioButton
        Me.tt0 = New System.Windows.Forms.RadioButton
        Me.tt4 = New System.Windows.Forms.RadioButton
        Me.ButtonBrowse = New System.Windows.Forms.PictureBox
        Me.ButtonSelection = New System.Windows.Forms.PictureBox
        Me.savebutton = New System.Windows.Forms.PictureBox
        Me.optionsbutton = New System.Windows.Forms.PictureBox
        Me.endbutton = New System.Windows.Forms.PictureBox
        Me.submitbutton = New System.Windows.Forms.PictureBox
        Me.propertiesbutton = New System.Windows.Forms.PictureBox
        Me.lbl_properties = New System.Windows.Forms.Label
        Me.selectthisbutton = New System.Windows.Forms.PictureBox
        Me.lbl_select = New System.Windows.Forms.Label
        Me.lbl_quicksel = New System.Windows.Forms.Label
        Me.quickselbutton = New System.Windows.Forms.PictureBox
        Me.lbl_options = New System.Windows.Forms.Label
        Me.lbl_save = New System.Windows.Forms.Label
        Me.lbl_seldetails = New System.Windows.Forms.Label
        Me.lbl_browse = New System.Windows.Forms.Label
        Me.lbl_submit = New System.Windows.Forms.Label
        Me.lbl_end = New System.Windows.Forms.Label
        Me.DetailBox.SuspendLayout()
        Me.ThemeGroup.SuspendLayout()
        Me.BrowseBox.SuspendLayout()
        Me.proppanel.SuspendLayout()
        Me.optionpanel.SuspendLayout()
        Me.savepanel.SuspendLayout()
        Me.SuspendLayout()
        'The layout and its animations are in pixels of the design; Mono's default font would
        'otherwise scale the form and its panels apart.
        Me.AutoScale = False
        '
        'DetailBox
        '
        Me.DetailBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.DetailBox.Controls.Add(Me.Label56)
        Me.DetailBox.Controls.Add(Me.PictureBox7)
        Me.DetailBox.Controls.Add(Me.bb0)
        Me.DetailBox.Controls.Add(Me.bb1)
        Me.DetailBox.Controls.Add(Me.bb2)
        Me.DetailBox.Controls.Add(Me.bb3)
        Me.DetailBox.Controls.Add(Me.bb4)
        Me.DetailBox.Controls.Add(Me.bb5)
        Me.DetailBox.Controls.Add(Me.bb6)
        Me.DetailBox.Controls.Add(Me.bb7)
        Me.DetailBox.Controls.Add(Me.bb8)
        Me.DetailBox.Controls.Add(Me.bb9)
        Me.DetailBox.Controls.Add(Me.bb10)
        Me.DetailBox.Controls.Add(Me.bb11)
        Me.DetailBox.Controls.Add(Me.bb12)
        Me.DetailBox.Controls.Add(Me.bb13)
        Me.DetailBox.Controls.Add(Me.bb14)
        Me.DetailBox.Controls.Add(Me.bb15)
        Me.DetailBox.Controls.Add(Me.bb16)
        Me.DetailBox.Controls.Add(Me.bb17)
        Me.DetailBox.Controls.Add(Me.bb18)
        Me.DetailBox.Controls.Add(Me.bb19)
        Me.DetailBox.Controls.Add(Me.bb20)
        Me.DetailBox.Controls.Add(Me.bb21)
        Me.DetailBox.Controls.Add(Me.bb22)
        Me.DetailBox.Controls.Add(Me.bb23)
        Me.DetailBox.Controls.Add(Me.bl0)
        Me.DetailBox.Controls.Add(Me.bl1)
        Me.DetailBox.Controls.Add(Me.bl2)
        Me.DetailBox.Controls.Add(Me.bl3)
        Me.DetailBox.Controls.Add(Me.bl4)
        Me.DetailBox.Controls.Add(Me.bl5)
        Me.DetailBox.Controls.Add(Me.bl6)
        Me.DetailBox.Controls.Add(Me.bl7)
        Me.DetailBox.Controls.Add(Me.bl8)
        Me.DetailBox.Controls.Add(Me.bl9)
        Me.DetailBox.Controls.Add(Me.bl10)
        Me.DetailBox.Controls.Add(Me.bl11)
        Me.DetailBox.Controls.Add(Me.bl12)
        Me.DetailBox.Controls.Add(Me.bl13)
        Me.DetailBox.Controls.Add(Me.bl14)
        Me.DetailBox.Controls.Add(Me.bl15)
        Me.DetailBox.Controls.Add(Me.bl16)
        Me.DetailBox.Controls.Add(Me.bl17)
        Me.DetailBox.Controls.Add(Me.bl18)
        Me.DetailBox.Controls.Add(Me.bl19)
        Me.DetailBox.Controls.Add(Me.bl20)
        Me.DetailBox.Controls.Add(Me.bl21)
        Me.DetailBox.Controls.Add(Me.bl22)
        Me.DetailBox.Controls.Add(Me.bl23)
        Me.DetailBox.Controls.Add(Me.chk5)
        Me.DetailBox.Controls.Add(Me.chk6)
        Me.DetailBox.Controls.Add(Me.chk7)
        Me.DetailBox.Controls.Add(Me.chk8)
        Me.DetailBox.Controls.Add(Me.chk9)
        Me.DetailBox.Controls.Add(Me.chk10)
        Me.DetailBox.Controls.Add(Me.chk11)
        Me.DetailBox.Controls.Add(Me.chk12)
        Me.DetailBox.Controls.Add(Me.chk13)
        Me.DetailBox.Controls.Add(Me.chk14)
        Me.DetailBox.Controls.Add(Me.chk15)
        Me.DetailBox.Controls.Add(Me.chk16)
        Me.DetailBox.Controls.Add(Me.chk17)
        Me.DetailBox.Controls.Add(Me.chk18)
        Me.DetailBox.Controls.Add(Me.chk19)
        Me.DetailBox.Controls.Add(Me.chk20)
        Me.DetailBox.Controls.Add(Me.chk21)
        Me.DetailBox.Controls.Add(Me.chk22)
        Me.DetailBox.Controls.Add(Me.chk23)
        Me.DetailBox.Controls.Add(Me.lblCat0)
        Me.DetailBox.Controls.Add(Me.lblCat1)
        Me.DetailBox.Controls.Add(Me.lblCat2)
        Me.DetailBox.Controls.Add(Me.lblCat3)
        Me.DetailBox.Controls.Add(Me.lblCat4)
        Me.DetailBox.Controls.Add(Me.lblCat5)
        Me.DetailBox.Controls.Add(Me.lblCat6)
        Me.DetailBox.Controls.Add(Me.lblCat7)
        Me.DetailBox.Controls.Add(Me.lblCat8)
        Me.DetailBox.Controls.Add(Me.lblCat9)
        Me.DetailBox.Controls.Add(Me.lblCat10)
        Me.DetailBox.Controls.Add(Me.lblCat11)
        Me.DetailBox.Controls.Add(Me.lblCat12)
        Me.DetailBox.Controls.Add(Me.lblCat13)
        Me.DetailBox.Controls.Add(Me.lblCat14)
        Me.DetailBox.Controls.Add(Me.lblCat15)
        Me.DetailBox.Controls.Add(Me.lblCat16)
        Me.DetailBox.Controls.Add(Me.lblCat17)
        Me.DetailBox.Controls.Add(Me.lblCat18)
        Me.DetailBox.Controls.Add(Me.lblCat19)
        Me.DetailBox.Controls.Add(Me.lblCat20)
        Me.DetailBox.Controls.Add(Me.lblCat21)
        Me.DetailBox.Controls.Add(Me.lblCat22)
        Me.DetailBox.Controls.Add(Me.lblCat23)
        Me.DetailBox.Controls.Add(Me.lblSel0)
        Me.DetailBox.Controls.Add(Me.lblSel1)
        Me.DetailBox.Controls.Add(Me.lblSel2)
        Me.DetailBox.Controls.Add(Me.lblSel3)
        Me.DetailBox.Controls.Add(Me.lblSel4)
        Me.DetailBox.Controls.Add(Me.lblSel5)
        Me.DetailBox.Controls.Add(Me.lblSel6)
        Me.DetailBox.Controls.Add(Me.lblSel7)
        Me.DetailBox.Controls.Add(Me.lblSel8)
        Me.DetailBox.Controls.Add(Me.lblSel9)
        Me.DetailBox.Controls.Add(Me.lblSel10)
        Me.DetailBox.Controls.Add(Me.lblSel11)
        Me.DetailBox.Controls.Add(Me.lblSel12)
        Me.DetailBox.Controls.Add(Me.lblSel13)
        Me.DetailBox.Controls.Add(Me.lblSel14)
        Me.DetailBox.Controls.Add(Me.lblSel15)
        Me.DetailBox.Controls.Add(Me.lblSel16)
        Me.DetailBox.Controls.Add(Me.lblSel17)
        Me.DetailBox.Controls.Add(Me.lblSel18)
        Me.DetailBox.Controls.Add(Me.lblSel19)
        Me.DetailBox.Controls.Add(Me.lblSel20)
        Me.DetailBox.Controls.Add(Me.lblSel21)
        Me.DetailBox.Controls.Add(Me.lblSel22)
        Me.DetailBox.Controls.Add(Me.lblSel23)
        Me.DetailBox.ForeColor = System.Drawing.Color.White
        Me.DetailBox.Location = New System.Drawing.Point(364, 100)
        Me.DetailBox.Name = "DetailBox"
        Me.DetailBox.Size = New System.Drawing.Size(336, 424)
        Me.DetailBox.TabIndex = 30
        Me.DetailBox.Visible = False
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox7.Location = New System.Drawing.Point(8, 8)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox7.TabIndex = 135
        Me.PictureBox7.TabStop = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 300
        Me.ToolTip1.ShowAlways = True
        '
        'chk18
        '
        Me.chk18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk18.Location = New System.Drawing.Point(16, 320)
        Me.chk18.Name = "chk18"
        Me.chk18.Size = New System.Drawing.Size(16, 16)
        Me.chk18.TabIndex = 918
        Me.ToolTip1.SetToolTip(Me.chk18, "When checked, this texture category is active meaning it will be submitted to FS9" & _
                " and/or used in Random/IGS selections.  When unchecked, this category is complete" & _
                "ly inhibited.")
        '
        'chk19
        '
        Me.chk19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk19.Location = New System.Drawing.Point(16, 336)
        Me.chk19.Name = "chk19"
        Me.chk19.Size = New System.Drawing.Size(16, 16)
        Me.chk19.TabIndex = 919
        Me.ToolTip1.SetToolTip(Me.chk19, "When checked, this texture category is active meaning it will be submitted to FS9" & _
                " and/or used in Random/IGS selections.  When unchecked, this category is complete" & _
                "ly inhibited.")
        '
        'chk20
        '
        Me.chk20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk20.Location = New System.Drawing.Point(16, 352)
        Me.chk20.Name = "chk20"
        Me.chk20.Size = New System.Drawing.Size(16, 16)
        Me.chk20.TabIndex = 920
        Me.ToolTip1.SetToolTip(Me.chk20, "When checked, this texture category is active meaning it will be submitted to FS9" & _
                " and/or used in Random/IGS selections.  When unchecked, this category is complete" & _
                "ly inhibited.")
        '
        'chk21
        '
        Me.chk21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk21.Location = New System.Drawing.Point(16, 368)
        Me.chk21.Name = "chk21"
        Me.chk21.Size = New System.Drawing.Size(16, 16)
        Me.chk21.TabIndex = 921
        Me.ToolTip1.SetToolTip(Me.chk21, "When checked, this texture category is active meaning it will be submitted to FS9" & _
                " and/or used in Random/IGS selections.  When unchecked, this category is complete" & _
                "ly inhibited.")
        '
        'chk22
        '
        Me.chk22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk22.Location = New System.Drawing.Point(16, 384)
        Me.chk22.Name = "chk22"
        Me.chk22.Size = New System.Drawing.Size(16, 16)
        Me.chk22.TabIndex = 922
        Me.ToolTip1.SetToolTip(Me.chk22, "When checked, this texture category is active meaning it will be submitted to FS9" & _
                " and/or used in Random/IGS selections.  When unchecked, this category is complete" & _
                "ly inhibited.")
        '
        'chk23
        '
        Me.chk23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk23.Location = New System.Drawing.Point(16, 400)
        Me.chk23.Name = "chk23"
        Me.chk23.Size = New System.Drawing.Size(16, 16)
        Me.chk23.TabIndex = 923
        Me.ToolTip1.SetToolTip(Me.chk23, "When checked, this texture category is active meaning it will be submitted to FS9" & _
                " and/or used in Random/IGS selections.  When unchecked, this category is complete" & _
                "ly inhibited.")
        '
        'lblCat0
        '
        Me.lblCat0.BackColor = System.Drawing.Color.Transparent
        Me.lblCat0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCat0.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCat0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCat0.Location = New System.Drawing.Point(16, 32)
        Me.lblCat0.Name = "lblCat0"
        Me.lblCat0.Size = New System.Drawing.Size(112, 16)
        Me.lblCat0.TabIndex = 600
        Me.lblCat0.Text = "Sky Theme:"
        '
        'lblSel0
        '
        Me.lblSel0.BackColor = System.Drawing.Color.Transparent
        Me.lblSel0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSel0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSel0.ForeColor = System.Drawing.Color.White
        Me.lblSel0.Location = New System.Drawing.Point(160, 32)
        Me.lblSel0.Name = "lblSel0"
        Me.lblSel0.Size = New System.Drawing.Size(144, 16)
        Me.lblSel0.TabIndex = 500
        Me.ToolTip1.SetToolTip(Me.lblSel0, "Click to preview this selection")
        '
        'lblSel1
        '
        Me.lblSel1.BackColor = System.Drawing.Color.Transparent
        Me.lblSel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSel1.ForeColor = System.Drawing.Color.White
        Me.lblSel1.Location = New System.Drawing.Point(160, 48)
        Me.lblSel1.Name = "lblSel1"
        Me.lblSel1.Size = New System.Drawing.Size(144, 16)
        Me.lblSel1.TabIndex = 501
        Me.ToolTip1.SetToolTip(Me.lblSel1, "Click to preview this selection")
        '
        'lblSel2
        '
        Me.lblSel2.BackColor = System.Drawing.Color.Transparent
        Me.lblSel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSel2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSel2.ForeColor = System.Drawing.Color.White
        Me.lblSel2.Location = New System.Drawing.Point(160, 128)
        Me.lblSel2.Name = "lblSel2"
        Me.lblSel2.Size = New System.Drawing.Size(144, 16)
        Me.lblSel2.TabIndex = 502
        Me.ToolTip1.SetToolTip(Me.lblSel2, "Click to preview this selection")
        '
        'lblSel3
        '
        Me.lblSel3.BackColor = System.Drawing.Color.Transparent
        Me.lblSel3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSel3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSel3.ForeColor = System.Drawing.Color.White
        Me.lblSel3.Location = New System.Drawing.Point(160, 208)
        Me.lblSel3.Name = "lblSel3"
        Me.lblSel3.Size = New System.Drawing.Size(144, 16)
        Me.lblSel3.TabIndex = 503
        Me.ToolTip1.SetToolTip(Me.lblSel3, "Click to preview this selection")
        '
        'lblSel4
        '
        Me.lblSel4.BackColor = System.Drawing.Color.Transparent
        Me.lblSel4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSel4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSel4.ForeColor = System.Drawing.Color.White
        Me.lblSel4.Location = New System.Drawing.Point(160, 288)
        Me.lblSel4.Name = "lblSel4"
        Me.lblSel4.Size = New System.Drawing.Size(144, 16)
        Me.lblSel4.TabIndex = 504
        Me.ToolTip1.SetToolTip(Me.lblSel4, "Click to preview this selection")
        '
        'lblSel5
        '
        Me.lblSel5.BackColor = System.Drawing.Color.Transparent
        Me.lblSel5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSel5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSel5.ForeColor = System.Drawing.Color.White
        Me.lblSel5.Location = New System.Drawing.Point(160, 64)
        Me.lblSel5.Name = "lblSel5"
        Me.lblSel5.Size = New System.Drawing.Size(144, 16)
        Me.lblSel5.TabIndex = 505
        Me.ToolTip1.SetToolTip(Me.lblSel5, "Click to preview this selection")
        '
        'lblSel6
        '
        Me.lblSel6.BackColor = System.Drawing.Color.Transparent
        Me.lblSel6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSel6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSel6.ForeColor = System.Drawing.Color.White
        Me.lblSel6.Location = New System.Drawing.Point(160, 80)
        Me.lblSel6.Name = "lblSel6"
        Me.lblSel6.Size = New System.Drawing.Size(144, 16)
        Me.lblSel6.TabIndex = 506
        Me.ToolTip1.SetToolTip(Me.lblSel6, "Click to preview this selection")
        '
        'lblSel7
        '
        Me.lblSel7.BackColor = System.Drawing.Color.Transparent
        Me.lblSel7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSel7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSel7.ForeColor = System.Drawing.Color.White
        Me.lblSel7.Location = New System.Drawing.Point(160, 96)
        Me.lblSel7.Name = "lblSel7"
        Me.lblSel7.Size = New System.Drawing.Size(144, 16)
        Me.lblSel7.TabIndex = 507
        Me.ToolTip1.SetToolTip(Me.lblSel7, "Click to preview this selection")
        '
        'lblSel8
        '
        Me.lblSel8.BackColor = System.Drawing.Color.Transparent
        Me.lblSel8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSel8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSel8.ForeColor = System.Drawing.Color.White
        Me.lblSel8.Location = New System.Drawing.Point(160, 112)
        Me.lblSel8.Name = "lblSel8"
        Me.lblSel8.Size = New System.Drawing.Size(144, 16)
        Me.lblSel8.TabIndex = 508
        Me.ToolTip1.SetToolTip(Me.lblSel8, "Click to preview this selection")
        '
        'lblSel9
        '
        Me.lblSel9.BackColor = System.Drawing.Color.Transparent
        Me.lblSel9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSel9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSel9.ForeColor = System.Drawing.Color.White
        Me.lblSel9.Location = New System.Drawing.Point(160, 144)
        Me.lblSel9.Name = "lblSel9"
        Me.lblSel9.Size = New System.Drawing.Size(144, 16)
        Me.lblSel9.TabIndex = 509
        Me.ToolTip1.SetToolTip(Me.lblSel9, "Click to preview this selection")
        '
        'lblSel10
        '
        Me.lblSel10.BackColor = System.Drawing.Color.Transparent
        Me.lblSel10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSel10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSel10.ForeColor = System.Drawing.Color.White
        Me.lblSel10.Location = New System.Drawing.Point(160, 160)
        Me.lblSel10.Name = "lblSel10"
        Me.lblSel10.Size = New System.Drawing.Size(144, 16)
        Me.lblSel10.TabIndex = 510
        Me.ToolTip1.SetToolTip(Me.lblSel10, "Click to preview this selection")
        '
        'lblSel11
        '
        Me.lblSel11.BackColor = System.Drawing.Color.Transparent
        Me.lblSel11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSel11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSel11.ForeColor = System.Drawing.Color.White
        Me.lblSel11.Location = New System.Drawing.Point(160, 176)
        Me.lblSel11.Name = "lblSel11"
        Me.lblSel11.Size = New System.Drawing.Size(144, 16)
        Me.lblSel11.TabIndex = 511
        Me.ToolTip1.SetToolTip(Me.lblSel11, "Click to preview this selection")
        '
        'lblSel12
        '
        Me.lblSel12.BackColor = System.Drawing.Color.Transparent
        Me.lblSel12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSel12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSel12.ForeColor = System.Drawing.Color.White
        Me.lblSel12.Location = New System.Drawing.Point(160, 192)
        Me.lblSel12.Name = "lblSel12"
        Me.lblSel12.Size = New System.Drawing.Size(144, 16)
        Me.lblSel12.TabIndex = 512
        Me.ToolTip1.SetToolTip(Me.lblSel12, "Click to preview this selection")
        '
        'lblSel13
        '
        Me.lblSel13.BackColor = System.Drawing.Color.Transparent
        Me.lblSel13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSel13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSel13.ForeColor = System.Drawing.Color.White
        Me.lblSel13.Location = New System.Drawing.Point(160, 224)
        Me.lblSel13.Name = "lblSel13"
        Me.lblSel13.Size = New System.Drawing.Size(144, 16)
        Me.lblSel13.TabIndex = 513
        Me.ToolTip1.SetToolTip(Me.lblSel13, "Click to preview this selection")
        '
        'lblSel14
        '
        Me.lblSel14.BackColor = System.Drawing.Color.Transparent
        Me.lblSel14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSel14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSel14.ForeColor = System.Drawing.Color.White
        Me.lblSel14.Location = New System.Drawing.Point(160, 240)
        Me.lblSel14.Name = "lblSel14"
        Me.lblSel14.Size = New System.Drawing.Size(144, 16)
        Me.lblSel14.TabIndex = 514
        Me.ToolTip1.SetToolTip(Me.lblSel14, "Click to preview this selection")
        '
        'lblSel15
        '
        Me.lblSel15.BackColor = System.Drawing.Color.Transparent
        Me.lblSel15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSel15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSel15.ForeColor = System.Drawing.Color.White
        Me.lblSel15.Location = New System.Drawing.Point(160, 256)
        Me.lblSel15.Name = "lblSel15"
        Me.lblSel15.Size = New System.Drawing.Size(144, 16)
        Me.lblSel15.TabIndex = 515
        Me.ToolTip1.SetToolTip(Me.lblSel15, "Click to preview this selection")
        '
        'lblSel16
        '
        Me.lblSel16.BackColor = System.Drawing.Color.Transparent
        Me.lblSel16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSel16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSel16.ForeColor = System.Drawing.Color.White
        Me.lblSel16.Location = New System.Drawing.Point(160, 272)
        Me.lblSel16.Name = "lblSel16"
        Me.lblSel16.Size = New System.Drawing.Size(144, 16)
        Me.lblSel16.TabIndex = 516
        Me.ToolTip1.SetToolTip(Me.lblSel16, "Click to preview this selection")
        '
        'lblSel17
        '
        Me.lblSel17.BackColor = System.Drawing.Color.Transparent
        Me.lblSel17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSel17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSel17.ForeColor = System.Drawing.Color.White
        Me.lblSel17.Location = New System.Drawing.Point(160, 304)
        Me.lblSel17.Name = "lblSel17"
        Me.lblSel17.Size = New System.Drawing.Size(144, 16)
        Me.lblSel17.TabIndex = 517
        Me.ToolTip1.SetToolTip(Me.lblSel17, "Click to preview this selection")
        '
        'lblSel18
        '
        Me.lblSel18.BackColor = System.Drawing.Color.Transparent
        Me.lblSel18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSel18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSel18.ForeColor = System.Drawing.Color.White
        Me.lblSel18.Location = New System.Drawing.Point(160, 320)
        Me.lblSel18.Name = "lblSel18"
        Me.lblSel18.Size = New System.Drawing.Size(144, 16)
        Me.lblSel18.TabIndex = 518
        Me.ToolTip1.SetToolTip(Me.lblSel18, "Click to preview this selection")
        '
        'lblSel19
        '
        Me.lblSel19.BackColor = System.Drawing.Color.Transparent
        Me.lblSel19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSel19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSel19.ForeColor = System.Drawing.Color.White
        Me.lblSel19.Location = New System.Drawing.Point(160, 336)
        Me.lblSel19.Name = "lblSel19"
        Me.lblSel19.Size = New System.Drawing.Size(144, 16)
        Me.lblSel19.TabIndex = 519
        Me.ToolTip1.SetToolTip(Me.lblSel19, "Click to preview this selection")
        '
        'lblSel20
        '
        Me.lblSel20.BackColor = System.Drawing.Color.Transparent
        Me.lblSel20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSel20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSel20.ForeColor = System.Drawing.Color.White
        Me.lblSel20.Location = New System.Drawing.Point(160, 352)
        Me.lblSel20.Name = "lblSel20"
        Me.lblSel20.Size = New System.Drawing.Size(144, 16)
        Me.lblSel20.TabIndex = 520
        Me.ToolTip1.SetToolTip(Me.lblSel20, "Click to preview this selection")
        '
        'lblSel21
        '
        Me.lblSel21.BackColor = System.Drawing.Color.Transparent
        Me.lblSel21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSel21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSel21.ForeColor = System.Drawing.Color.White
        Me.lblSel21.Location = New System.Drawing.Point(160, 368)
        Me.lblSel21.Name = "lblSel21"
        Me.lblSel21.Size = New System.Drawing.Size(144, 16)
        Me.lblSel21.TabIndex = 521
        Me.ToolTip1.SetToolTip(Me.lblSel21, "Click to preview this selection")
        '
        'lblSel22
        '
        Me.lblSel22.BackColor = System.Drawing.Color.Transparent
        Me.lblSel22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSel22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSel22.ForeColor = System.Drawing.Color.White
        Me.lblSel22.Location = New System.Drawing.Point(160, 384)
        Me.lblSel22.Name = "lblSel22"
        Me.lblSel22.Size = New System.Drawing.Size(144, 16)
        Me.lblSel22.TabIndex = 522
        Me.ToolTip1.SetToolTip(Me.lblSel22, "Click to preview this selection")
        '
        'lblSel23
        '
        Me.lblSel23.BackColor = System.Drawing.Color.Transparent
        Me.lblSel23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSel23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSel23.ForeColor = System.Drawing.Color.White
        Me.lblSel23.Location = New System.Drawing.Point(160, 400)
        Me.lblSel23.Name = "lblSel23"
        Me.lblSel23.Size = New System.Drawing.Size(144, 16)
        Me.lblSel23.TabIndex = 523
        Me.ToolTip1.SetToolTip(Me.lblSel23, "Click to preview this selection")
        LayoutDetails()
        LayoutCategories()
        LayoutPanels()
        LayoutMenu()
    End Sub

#End Region

End Class
