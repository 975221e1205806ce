<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pointcredit
    Inherits enchanted.credit

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pointcredit))
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.Text = "Points"
        '
        'pointcredit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(555, 265)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "pointcredit"
        Me.Text = "Add Rewards Points"
        Me.ResumeLayout(False)

    End Sub
End Class
