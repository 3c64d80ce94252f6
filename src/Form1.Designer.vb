<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PictureBox256 = New System.Windows.Forms.PictureBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClear = New System.Windows.Forms.Button()
        Me.btnend = New System.Windows.Forms.Button()
        Me.PictureBox128 = New System.Windows.Forms.PictureBox()
        Me.PictureBox64 = New System.Windows.Forms.PictureBox()
        Me.Picture512 = New System.Windows.Forms.PictureBox()
        Me.PictureMap = New System.Windows.Forms.PictureBox()
        Me.PictureStratus = New System.Windows.Forms.PictureBox()
        Me.PictureWhisp = New System.Windows.Forms.PictureBox()
        Me.PictureSolid = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PictureCombined = New System.Windows.Forms.PictureBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'PictureBox256
        '
        Me.PictureBox256.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureBox256.BackColor = System.Drawing.Color.White
        Me.PictureBox256.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox256.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox256.Location = New System.Drawing.Point(248, 544)
        Me.PictureBox256.Name = "PictureBox256"
        Me.PictureBox256.Size = New System.Drawing.Size(248, 256)
        Me.PictureBox256.TabIndex = 0
        Me.PictureBox256.TabStop = False
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnSave.Location = New System.Drawing.Point(880, 632)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(64, 24)
        Me.BtnSave.TabIndex = 1
        Me.BtnSave.Text = "Save"
        '
        'BtnClear
        '
        Me.BtnClear.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BtnClear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnClear.Location = New System.Drawing.Point(880, 664)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(64, 24)
        Me.BtnClear.TabIndex = 6
        Me.BtnClear.Text = "Clear"
        '
        'btnend
        '
        Me.btnend.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnend.BackColor = System.Drawing.Color.Red
        Me.btnend.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnend.Location = New System.Drawing.Point(880, 696)
        Me.btnend.Name = "btnend"
        Me.btnend.Size = New System.Drawing.Size(64, 24)
        Me.btnend.TabIndex = 7
        Me.btnend.Text = "End"
        '
        'PictureBox128
        '
        Me.PictureBox128.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureBox128.BackColor = System.Drawing.Color.White
        Me.PictureBox128.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox128.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox128.Location = New System.Drawing.Point(601, 598)
        Me.PictureBox128.Name = "PictureBox128"
        Me.PictureBox128.Size = New System.Drawing.Size(119, 128)
        Me.PictureBox128.TabIndex = 9
        Me.PictureBox128.TabStop = False
        '
        'PictureBox64
        '
        Me.PictureBox64.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureBox64.BackColor = System.Drawing.Color.White
        Me.PictureBox64.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox64.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox64.Location = New System.Drawing.Point(737, 622)
        Me.PictureBox64.Name = "PictureBox64"
        Me.PictureBox64.Size = New System.Drawing.Size(55, 64)
        Me.PictureBox64.TabIndex = 11
        Me.PictureBox64.TabStop = False
        '
        'Picture512
        '
        Me.Picture512.BackColor = System.Drawing.Color.White
        Me.Picture512.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture512.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture512.Location = New System.Drawing.Point(0, 16)
        Me.Picture512.Name = "Picture512"
        Me.Picture512.Size = New System.Drawing.Size(496, 512)
        Me.Picture512.TabIndex = 10
        Me.Picture512.TabStop = False
        '
        'PictureMap
        '
        Me.PictureMap.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PictureMap.BackColor = System.Drawing.Color.White
        Me.PictureMap.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureMap.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureMap.Location = New System.Drawing.Point(504, 16)
        Me.PictureMap.Name = "PictureMap"
        Me.PictureMap.Size = New System.Drawing.Size(247, 256)
        Me.PictureMap.TabIndex = 12
        Me.PictureMap.TabStop = False
        '
        'PictureStratus
        '
        Me.PictureStratus.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PictureStratus.BackColor = System.Drawing.Color.White
        Me.PictureStratus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureStratus.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureStratus.Location = New System.Drawing.Point(752, 16)
        Me.PictureStratus.Name = "PictureStratus"
        Me.PictureStratus.Size = New System.Drawing.Size(248, 256)
        Me.PictureStratus.TabIndex = 13
        Me.PictureStratus.TabStop = False
        '
        'PictureWhisp
        '
        Me.PictureWhisp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureWhisp.BackColor = System.Drawing.Color.White
        Me.PictureWhisp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureWhisp.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureWhisp.Location = New System.Drawing.Point(505, 288)
        Me.PictureWhisp.Name = "PictureWhisp"
        Me.PictureWhisp.Size = New System.Drawing.Size(247, 256)
        Me.PictureWhisp.TabIndex = 14
        Me.PictureWhisp.TabStop = False
        '
        'PictureSolid
        '
        Me.PictureSolid.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureSolid.BackColor = System.Drawing.Color.White
        Me.PictureSolid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureSolid.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureSolid.Location = New System.Drawing.Point(752, 288)
        Me.PictureSolid.Name = "PictureSolid"
        Me.PictureSolid.Size = New System.Drawing.Size(248, 256)
        Me.PictureSolid.TabIndex = 15
        Me.PictureSolid.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(752, 272)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(248, 16)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Solid"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(505, 272)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(247, 16)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Whisp"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(496, 16)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Final Image Map + Alpha 512x512"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(248, 528)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(248, 16)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "256x256"
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(601, 582)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(119, 16)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "128x128"
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(737, 606)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 16)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "64x64"
        '
        'PictureCombined
        '
        Me.PictureCombined.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureCombined.BackColor = System.Drawing.Color.White
        Me.PictureCombined.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureCombined.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureCombined.Location = New System.Drawing.Point(0, 544)
        Me.PictureCombined.Name = "PictureCombined"
        Me.PictureCombined.Size = New System.Drawing.Size(248, 256)
        Me.PictureCombined.TabIndex = 25
        Me.PictureCombined.TabStop = False
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(0, 528)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(248, 16)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "Combined Alpha Source"
        '
        'Button1
        '
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Location = New System.Drawing.Point(712, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(40, 24)
        Me.Button1.TabIndex = 27
        Me.Button1.Text = "Load"
        '
        'Button2
        '
        Me.Button2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Location = New System.Drawing.Point(960, 16)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(40, 24)
        Me.Button2.TabIndex = 28
        Me.Button2.Text = "Load"
        '
        'Button3
        '
        Me.Button3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Location = New System.Drawing.Point(712, 288)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(40, 24)
        Me.Button3.TabIndex = 29
        Me.Button3.Text = "Load"
        '
        'Button4
        '
        Me.Button4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button4.Location = New System.Drawing.Point(960, 288)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(40, 24)
        Me.Button4.TabIndex = 30
        Me.Button4.Text = "Load"
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBox1.BackColor = System.Drawing.Color.Navy
        Me.ComboBox1.ForeColor = System.Drawing.Color.White
        Me.ComboBox1.Items.AddRange(New Object() {"512x512", "256x256", "128x128", "64x64"})
        Me.ComboBox1.Location = New System.Drawing.Point(880, 600)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(64, 21)
        Me.ComboBox1.TabIndex = 31
        Me.ComboBox1.Text = "Res"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(505, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(247, 16)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Map"
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(752, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(248, 16)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Stratus"
        '
        'Button5
        '
        Me.Button5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button5.Location = New System.Drawing.Point(504, 552)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(248, 24)
        Me.Button5.TabIndex = 32
        Me.Button5.Text = "SG Prelim Interface"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1008, 798)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.PictureCombined)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PictureSolid)
        Me.Controls.Add(Me.PictureWhisp)
        Me.Controls.Add(Me.PictureStratus)
        Me.Controls.Add(Me.PictureMap)
        Me.Controls.Add(Me.PictureBox64)
        Me.Controls.Add(Me.Picture512)
        Me.Controls.Add(Me.PictureBox128)
        Me.Controls.Add(Me.btnend)
        Me.Controls.Add(Me.BtnClear)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.PictureBox256)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Name = "Form1"
        Me.Text = "FS SkyGraphics 2006 Design Utilities"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents btnend As System.Windows.Forms.Button
    Friend WithEvents PictureBox256 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox128 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox64 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Picture512 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureMap As System.Windows.Forms.PictureBox
    Friend WithEvents PictureStratus As System.Windows.Forms.PictureBox
    Friend WithEvents PictureWhisp As System.Windows.Forms.PictureBox
    Friend WithEvents PictureSolid As System.Windows.Forms.PictureBox
    Friend WithEvents PictureCombined As System.Windows.Forms.PictureBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button

End Class
