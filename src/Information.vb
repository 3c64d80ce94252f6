''' <summary>
''' The small progress window shown while textures are backed up, restored or submitted.
''' </summary>
Public Class Information
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The window's only control. No text is set here, so the label stays blank until code outside
    ''' the constructor assigns one.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label

    Public Sub New()
        Me.Label1 = New System.Windows.Forms.Label
        ' Layout is held back while size and position are set, and ResumeLayout(False) ends that
        ' hold without forcing an immediate layout pass.
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(408, 48)
        Me.Label1.TabIndex = 0
        Me.ClientSize = New System.Drawing.Size(440, 80)
        ' With no control box and a fixed dialog border, the title bar offers no close button and
        ' the window cannot be resized.
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Information"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Information"
        Me.ResumeLayout(False)
    End Sub
End Class
