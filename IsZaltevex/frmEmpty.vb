''' <summary>
''' Borderless empty form set up to fill a host container.
''' </summary>
Friend Class frmEmpty
    Friend Sub New()
        Me.InitializeComponent()

        ' Non-top-level lets it be added to another control's Controls.
        Me.TopLevel = False
        Me.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
    End Sub
End Class
