Partial Public Class Form_Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkodxt As System.Windows.Forms.CheckBox
    Friend WithEvents ib_leftarrow As System.Windows.Forms.PictureBox
    Friend WithEvents ib_rightarrow As System.Windows.Forms.PictureBox
    Friend WithEvents ib_leftarrowsmall As System.Windows.Forms.PictureBox
    Friend WithEvents ib_rightarrowsmall As System.Windows.Forms.PictureBox
    Friend WithEvents chk23 As System.Windows.Forms.CheckBox
    Friend WithEvents chk22 As System.Windows.Forms.CheckBox
    Friend WithEvents chk21 As System.Windows.Forms.CheckBox
    Friend WithEvents chk20 As System.Windows.Forms.CheckBox
    Friend WithEvents chk19 As System.Windows.Forms.CheckBox
    Friend WithEvents chk18 As System.Windows.Forms.CheckBox
    Friend WithEvents chk17 As System.Windows.Forms.CheckBox
    Friend WithEvents chk16 As System.Windows.Forms.CheckBox
    Friend WithEvents chk15 As System.Windows.Forms.CheckBox
    Friend WithEvents chk14 As System.Windows.Forms.CheckBox
    Friend WithEvents chk13 As System.Windows.Forms.CheckBox
    Friend WithEvents chk12 As System.Windows.Forms.CheckBox
    Friend WithEvents chk11 As System.Windows.Forms.CheckBox
    Friend WithEvents chk10 As System.Windows.Forms.CheckBox
    Friend WithEvents chk9 As System.Windows.Forms.CheckBox
    Friend WithEvents chk8 As System.Windows.Forms.CheckBox
    Friend WithEvents chk7 As System.Windows.Forms.CheckBox
    Friend WithEvents chk6 As System.Windows.Forms.CheckBox
    Friend WithEvents chk5 As System.Windows.Forms.CheckBox
    Friend WithEvents bb0 As System.Windows.Forms.Button
    Friend WithEvents bb2 As System.Windows.Forms.Button
    Friend WithEvents bb4 As System.Windows.Forms.Button
    Friend WithEvents bb3 As System.Windows.Forms.Button
    Friend WithEvents bb7 As System.Windows.Forms.Button
    Friend WithEvents bb6 As System.Windows.Forms.Button
    Friend WithEvents bb5 As System.Windows.Forms.Button
    Friend WithEvents bb1 As System.Windows.Forms.Button
    Friend WithEvents bl2 As System.Windows.Forms.Button
    Friend WithEvents bl0 As System.Windows.Forms.Button
    Friend WithEvents bl23 As System.Windows.Forms.Button
    Friend WithEvents bl22 As System.Windows.Forms.Button
    Friend WithEvents bl21 As System.Windows.Forms.Button
    Friend WithEvents bl20 As System.Windows.Forms.Button
    Friend WithEvents bl19 As System.Windows.Forms.Button
    Friend WithEvents bl18 As System.Windows.Forms.Button
    Friend WithEvents bl17 As System.Windows.Forms.Button
    Friend WithEvents bl4 As System.Windows.Forms.Button
    Friend WithEvents bl16 As System.Windows.Forms.Button
    Friend WithEvents bl15 As System.Windows.Forms.Button
    Friend WithEvents bl14 As System.Windows.Forms.Button
    Friend WithEvents bl13 As System.Windows.Forms.Button
    Friend WithEvents bl3 As System.Windows.Forms.Button
    Friend WithEvents bl12 As System.Windows.Forms.Button
    Friend WithEvents bl11 As System.Windows.Forms.Button
    Friend WithEvents bl10 As System.Windows.Forms.Button
    Friend WithEvents bl9 As System.Windows.Forms.Button

End Class
