<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionsForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.optVol1 = New System.Windows.Forms.RadioButton()
        Me.optVol2 = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'optVol1
        '
        Me.optVol1.Checked = True
        Me.optVol1.Location = New System.Drawing.Point(12, 12)
        Me.optVol1.Name = "optVol1"
        Me.optVol1.Size = New System.Drawing.Size(160, 20)
        Me.optVol1.TabIndex = 0
        Me.optVol1.TabStop = True
        Me.optVol1.Text = "Standard volume"
        '
        'optVol2
        '
        Me.optVol2.Location = New System.Drawing.Point(12, 38)
        Me.optVol2.Name = "optVol2"
        Me.optVol2.Size = New System.Drawing.Size(160, 20)
        Me.optVol2.TabIndex = 1
        Me.optVol2.Text = "Actual volume"
        '
        'OptionsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(184, 70)
        Me.Controls.Add(Me.optVol1)
        Me.Controls.Add(Me.optVol2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptionsForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents optVol1 As System.Windows.Forms.RadioButton
    Friend WithEvents optVol2 As System.Windows.Forms.RadioButton
End Class
