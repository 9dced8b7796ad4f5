''' <summary>
''' The progress box shown while the ECU is read, written or initialised.
''' </summary>
Public Class PPI
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar

    ''' <summary>
    ''' Builds the layout in code rather than in a designer file. Callers only set Label1.Text and
    ''' ProgressBar1.Visible, as WriteButton_Click does, and show or close the box.
    ''' </summary>
    Public Sub New()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(296, 36)
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 52)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(296, 18)
        ' Marquee animates without a Value, so nothing has to step the bar while the ECU works.
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ClientSize = New System.Drawing.Size(320, 82)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "PPI"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Please wait"
        ' TopMost and CenterScreen keep the box in front of the main window for the whole wait.
        Me.TopMost = True
        Me.ResumeLayout(False)
    End Sub
End Class
