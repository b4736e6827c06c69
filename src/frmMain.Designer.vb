Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents lstCalc As System.Windows.Forms.ListBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lstCalc = New System.Windows.Forms.ListBox
        '
        'lstCalc
        '
        Me.lstCalc.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'frmMain
        '
        Me.ClientSize = New System.Drawing.Size(240, 270)
        Me.Controls.Add(Me.lstCalc)
        Me.MinimizeBox = False
        Me.Text = "EngCalc"

    End Sub

End Class
