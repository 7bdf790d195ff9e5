<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PressureInputDialog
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
        Me.Label00 = New System.Windows.Forms.Label()
        Me.Label01 = New System.Windows.Forms.Label()
        Me.TextBox00 = New System.Windows.Forms.TextBox()
        Me.TextBox01 = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.colComponent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFraction = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdOK = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label00
        '
        Me.Label00.Location = New System.Drawing.Point(12, 15)
        Me.Label00.Name = "Label00"
        Me.Label00.Size = New System.Drawing.Size(170, 20)
        Me.Label00.TabIndex = 0
        Me.Label00.Text = "Ratio of specific heats (k):"
        '
        'Label01
        '
        Me.Label01.Location = New System.Drawing.Point(12, 45)
        Me.Label01.Name = "Label01"
        Me.Label01.Size = New System.Drawing.Size(170, 20)
        Me.Label01.TabIndex = 2
        Me.Label01.Text = "Specific gravity:"
        '
        'TextBox00
        '
        Me.TextBox00.Location = New System.Drawing.Point(190, 12)
        Me.TextBox00.Name = "TextBox00"
        Me.TextBox00.Size = New System.Drawing.Size(80, 20)
        Me.TextBox00.TabIndex = 1
        Me.TextBox00.Text = "1.302"
        '
        'TextBox01
        '
        Me.TextBox01.Location = New System.Drawing.Point(190, 42)
        Me.TextBox01.Name = "TextBox01"
        Me.TextBox01.Size = New System.Drawing.Size(80, 20)
        Me.TextBox01.TabIndex = 3
        Me.TextBox01.Text = "0.583"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colComponent, Me.colFraction})
        Me.DataGridView1.Location = New System.Drawing.Point(12, 75)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(258, 490)
        Me.DataGridView1.TabIndex = 4
        '
        'colComponent
        '
        Me.colComponent.HeaderText = "Component"
        Me.colComponent.Name = "colComponent"
        Me.colComponent.ReadOnly = True
        Me.colComponent.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colFraction
        '
        Me.colFraction.HeaderText = "Mole fraction"
        Me.colFraction.Name = "colFraction"
        Me.colFraction.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(195, 575)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 25)
        Me.cmdOK.TabIndex = 5
        Me.cmdOK.Text = "OK"
        '
        'PressureInputDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 612)
        Me.Controls.Add(Me.Label00)
        Me.Controls.Add(Me.TextBox00)
        Me.Controls.Add(Me.Label01)
        Me.Controls.Add(Me.TextBox01)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.cmdOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PressureInputDialog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gas Composition (AGA-8)"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label00 As System.Windows.Forms.Label
    Friend WithEvents Label01 As System.Windows.Forms.Label
    Friend WithEvents TextBox00 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox01 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents colComponent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFraction As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdOK As System.Windows.Forms.Button
End Class
