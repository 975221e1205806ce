<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class editoffers
    Inherits enchanted.newoffers

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(editoffers))
        Me.SuspendLayout()
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Text = "CANCEL"
        '
        'editoffers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(560, 330)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "editoffers"
        Me.Text = "Edit the Offer"
        Me.ResumeLayout(False)

    End Sub
End Class
