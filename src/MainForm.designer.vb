<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        _resources = New Resources.ResourceManager(GetType(MainForm))
        InitializeComponent()
    End Sub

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Combo1 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblBadFlowRate = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Grid2 = New System.Windows.Forms.DataGridView()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblPredictedBJP = New System.Windows.Forms.Label()
        Me.lblEstimatedFlow = New System.Windows.Forms.Label()
        Me.lblLoadRequired = New System.Windows.Forms.Label()
        Me.lblNumStages = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.chkDACylinders = New System.Windows.Forms.CheckBox()
        Me.chkAutoUpdate = New System.Windows.Forms.CheckBox()
        Me.lblBadZs = New System.Windows.Forms.Label()
        Me.lblHighFPM = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Combo4 = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Combo2 = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Combo3 = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuLoad = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpenLegacy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnueRCM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPressureDrops = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuChangeLanguage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMetricUnits = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUpdates = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuShowHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuLicense = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCompRes = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.UnitConvert7 = New UnitConversion.UnitConvert()
        Me.UnitConvert6 = New UnitConversion.UnitConvert()
        Me.UnitConvert5 = New UnitConversion.UnitConvert()
        Me.UnitConvert4 = New UnitConversion.UnitConvert()
        Me.UnitConvert3 = New UnitConversion.UnitConvert()
        Me.UnitConvert2 = New UnitConversion.UnitConvert()
        Me.UnitConvert1 = New UnitConversion.UnitConvert()
        Me.AutomaticUpdater1 = New wyDay.Controls.AutomaticUpdater()
        Me.LoadFD = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFD = New System.Windows.Forms.SaveFileDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AutomaticUpdater1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Name = "Label2"
        '
        'Combo1
        '
        Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.Combo1, "Combo1")
        Me.Combo1.FormattingEnabled = True
        Me.Combo1.Items.AddRange(New Object() {resources.GetString("Combo1.Items"), resources.GetString("Combo1.Items1"), resources.GetString("Combo1.Items2")})
        Me.Combo1.Name = "Combo1"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Name = "Label6"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Name = "Label7"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Name = "Label8"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label18)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Name = "Label14"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Name = "Label13"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Name = "Label25"
        Me.ToolTip1.SetToolTip(Me.Label25, resources.GetString("Label25.ToolTip"))
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Name = "Label24"
        Me.ToolTip1.SetToolTip(Me.Label24, resources.GetString("Label24.ToolTip"))
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Name = "Label23"
        Me.ToolTip1.SetToolTip(Me.Label23, resources.GetString("Label23.ToolTip"))
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Name = "Label22"
        Me.ToolTip1.SetToolTip(Me.Label22, resources.GetString("Label22.ToolTip"))
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Name = "Label21"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Name = "Label20"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Name = "Label19"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Name = "Label18"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.lblBadFlowRate)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Grid2)
        Me.GroupBox2.Controls.Add(Me.Grid1)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.lblPredictedBJP)
        Me.GroupBox2.Controls.Add(Me.lblEstimatedFlow)
        Me.GroupBox2.Controls.Add(Me.lblLoadRequired)
        Me.GroupBox2.Controls.Add(Me.lblNumStages)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.chkDACylinders)
        Me.GroupBox2.Controls.Add(Me.chkAutoUpdate)
        Me.GroupBox2.Controls.Add(Me.lblBadZs)
        Me.GroupBox2.Controls.Add(Me.lblHighFPM)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Combo4)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.Combo2)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.Label27)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'lblBadFlowRate
        '
        Me.lblBadFlowRate.BackColor = System.Drawing.Color.Firebrick
        resources.ApplyResources(Me.lblBadFlowRate, "lblBadFlowRate")
        Me.lblBadFlowRate.ForeColor = System.Drawing.Color.White
        Me.lblBadFlowRate.Name = "lblBadFlowRate"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Lavender
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Name = "Label12"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Name = "Label11"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Lavender
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Name = "Label10"
        '
        'Grid2
        '
        Me.Grid2.AllowUserToAddRows = False
        Me.Grid2.AllowUserToDeleteRows = False
        Me.Grid2.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid2.ColumnHeadersVisible = False
        Me.Grid2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column13, Me.Column14})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid2.DefaultCellStyle = DataGridViewCellStyle2
        Me.Grid2.EnableHeadersVisualStyles = False
        Me.Grid2.GridColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Grid2, "Grid2")
        Me.Grid2.Name = "Grid2"
        Me.Grid2.RowHeadersVisible = False
        Me.Grid2.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid2.ShowCellToolTips = False
        '
        'Column8
        '
        resources.ApplyResources(Me.Column8, "Column8")
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        '
        'Column9
        '
        resources.ApplyResources(Me.Column9, "Column9")
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        '
        'Column10
        '
        resources.ApplyResources(Me.Column10, "Column10")
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        '
        'Column11
        '
        resources.ApplyResources(Me.Column11, "Column11")
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        '
        'Column12
        '
        resources.ApplyResources(Me.Column12, "Column12")
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        '
        'Column13
        '
        resources.ApplyResources(Me.Column13, "Column13")
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        '
        'Column14
        '
        resources.ApplyResources(Me.Column14, "Column14")
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.AllowUserToResizeRows = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.Grid1, "Grid1")
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid1.DefaultCellStyle = DataGridViewCellStyle4
        Me.Grid1.EnableHeadersVisualStyles = False
        Me.Grid1.GridColor = System.Drawing.Color.Black
        Me.Grid1.Name = "Grid1"
        Me.Grid1.RowHeadersVisible = False
        Me.Grid1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid1.ShowCellToolTips = False
        '
        'Column1
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.Column1, "Column1")
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column2
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.Column2, "Column2")
        Me.Column2.Name = "Column2"
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column3
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.Column3, "Column3")
        Me.Column3.Name = "Column3"
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column4
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.Column4, "Column4")
        Me.Column4.Name = "Column4"
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column5
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.Column5, "Column5")
        Me.Column5.Name = "Column5"
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column6
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.Column6, "Column6")
        Me.Column6.Name = "Column6"
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column7
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.Column7, "Column7")
        Me.Column7.Name = "Column7"
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.SeaShell
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.ForeColor = System.Drawing.Color.Firebrick
        Me.Label34.Name = "Label34"
        '
        'lblPredictedBJP
        '
        Me.lblPredictedBJP.BackColor = System.Drawing.Color.SeaShell
        resources.ApplyResources(Me.lblPredictedBJP, "lblPredictedBJP")
        Me.lblPredictedBJP.Name = "lblPredictedBJP"
        '
        'lblEstimatedFlow
        '
        Me.lblEstimatedFlow.BackColor = System.Drawing.Color.Lavender
        resources.ApplyResources(Me.lblEstimatedFlow, "lblEstimatedFlow")
        Me.lblEstimatedFlow.Name = "lblEstimatedFlow"
        '
        'lblLoadRequired
        '
        Me.lblLoadRequired.BackColor = System.Drawing.Color.Lavender
        resources.ApplyResources(Me.lblLoadRequired, "lblLoadRequired")
        Me.lblLoadRequired.Name = "lblLoadRequired"
        '
        'lblNumStages
        '
        Me.lblNumStages.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblNumStages, "lblNumStages")
        Me.lblNumStages.Name = "lblNumStages"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.ForeColor = System.Drawing.Color.Blue
        Me.Label33.Name = "Label33"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.ForeColor = System.Drawing.Color.Blue
        Me.Label32.Name = "Label32"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.ForeColor = System.Drawing.Color.Blue
        Me.Label31.Name = "Label31"
        '
        'chkDACylinders
        '
        resources.ApplyResources(Me.chkDACylinders, "chkDACylinders")
        Me.chkDACylinders.BackColor = System.Drawing.Color.Transparent
        Me.chkDACylinders.Name = "chkDACylinders"
        Me.ToolTip1.SetToolTip(Me.chkDACylinders, resources.GetString("chkDACylinders.ToolTip"))
        Me.chkDACylinders.UseVisualStyleBackColor = False
        '
        'chkAutoUpdate
        '
        resources.ApplyResources(Me.chkAutoUpdate, "chkAutoUpdate")
        Me.chkAutoUpdate.BackColor = System.Drawing.Color.LightBlue
        Me.chkAutoUpdate.Checked = True
        Me.chkAutoUpdate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoUpdate.Name = "chkAutoUpdate"
        Me.chkAutoUpdate.UseVisualStyleBackColor = False
        '
        'lblBadZs
        '
        Me.lblBadZs.BackColor = System.Drawing.Color.Firebrick
        resources.ApplyResources(Me.lblBadZs, "lblBadZs")
        Me.lblBadZs.ForeColor = System.Drawing.Color.White
        Me.lblBadZs.Name = "lblBadZs"
        '
        'lblHighFPM
        '
        Me.lblHighFPM.BackColor = System.Drawing.Color.Firebrick
        resources.ApplyResources(Me.lblHighFPM, "lblHighFPM")
        Me.lblHighFPM.ForeColor = System.Drawing.Color.White
        Me.lblHighFPM.Name = "lblHighFPM"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.ForeColor = System.Drawing.Color.Blue
        Me.Label30.Name = "Label30"
        Me.ToolTip1.SetToolTip(Me.Label30, resources.GetString("Label30.ToolTip"))
        '
        'Combo4
        '
        Me.Combo4.DropDownWidth = 85
        resources.ApplyResources(Me.Combo4, "Combo4")
        Me.Combo4.FormattingEnabled = True
        Me.Combo4.Name = "Combo4"
        Me.ToolTip1.SetToolTip(Me.Combo4, resources.GetString("Combo4.ToolTip"))
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.ForeColor = System.Drawing.Color.Blue
        Me.Label29.Name = "Label29"
        '
        'Combo2
        '
        resources.ApplyResources(Me.Combo2, "Combo2")
        Me.Combo2.FormattingEnabled = True
        Me.Combo2.Items.AddRange(New Object() {resources.GetString("Combo2.Items"), resources.GetString("Combo2.Items1"), resources.GetString("Combo2.Items2"), resources.GetString("Combo2.Items3"), resources.GetString("Combo2.Items4"), resources.GetString("Combo2.Items5"), resources.GetString("Combo2.Items6"), resources.GetString("Combo2.Items7"), resources.GetString("Combo2.Items8"), resources.GetString("Combo2.Items9"), resources.GetString("Combo2.Items10"), resources.GetString("Combo2.Items11"), resources.GetString("Combo2.Items12"), resources.GetString("Combo2.Items13")})
        Me.Combo2.Name = "Combo2"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.ForeColor = System.Drawing.Color.Blue
        Me.Label28.Name = "Label28"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.ForeColor = System.Drawing.Color.Blue
        Me.Label27.Name = "Label27"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(208, Byte), Integer))
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BackgroundImage = ProjectResources.NORLETEC_logo_average_size
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, resources.GetString("PictureBox1.ToolTip"))
        '
        'Combo3
        '
        Me.Combo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.Combo3, "Combo3")
        Me.Combo3.FormattingEnabled = True
        Me.Combo3.Name = "Combo3"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = ProjectResources.CompressorTypes
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox3, resources.GetString("PictureBox3.ToolTip"))
        '
        'MenuStrip
        '
        resources.ApplyResources(Me.MenuStrip, "MenuStrip")
        Me.MenuStrip.BackColor = System.Drawing.Color.White
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions, Me.mnuHelp, Me.mnuCompRes})
        Me.MenuStrip.Name = "MenuStrip"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNew, Me.ToolStripSeparator1, Me.mnuLoad, Me.mnuOpenLegacy, Me.ToolStripSeparator2, Me.mnuSave, Me.mnuSaveAs, Me.ToolStripSeparator3, Me.mnuPrint, Me.ToolStripSeparator4, Me.mnuExit})
        resources.ApplyResources(Me.mnuFile, "mnuFile")
        Me.mnuFile.Name = "mnuFile"
        '
        'mnuNew
        '
        Me.mnuNew.Image = ProjectResources.new_file_icon
        resources.ApplyResources(Me.mnuNew, "mnuNew")
        Me.mnuNew.Name = "mnuNew"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'mnuLoad
        '
        Me.mnuLoad.Image = ProjectResources.Load
        resources.ApplyResources(Me.mnuLoad, "mnuLoad")
        Me.mnuLoad.Name = "mnuLoad"
        '
        'mnuOpenLegacy
        '
        Me.mnuOpenLegacy.Name = "mnuOpenLegacy"
        resources.ApplyResources(Me.mnuOpenLegacy, "mnuOpenLegacy")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'mnuSave
        '
        Me.mnuSave.Image = ProjectResources.Save
        resources.ApplyResources(Me.mnuSave, "mnuSave")
        Me.mnuSave.Name = "mnuSave"
        '
        'mnuSaveAs
        '
        Me.mnuSaveAs.Image = ProjectResources.Save_As
        resources.ApplyResources(Me.mnuSaveAs, "mnuSaveAs")
        Me.mnuSaveAs.Name = "mnuSaveAs"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'mnuPrint
        '
        Me.mnuPrint.Image = ProjectResources.Print
        resources.ApplyResources(Me.mnuPrint, "mnuPrint")
        Me.mnuPrint.Name = "mnuPrint"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'mnuExit
        '
        Me.mnuExit.Image = ProjectResources.Close
        resources.ApplyResources(Me.mnuExit, "mnuExit")
        Me.mnuExit.Name = "mnuExit"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnueRCM, Me.mnuPressureDrops, Me.ToolStripSeparator5, Me.mnuChangeLanguage, Me.mnuMetricUnits})
        Me.mnuOptions.Name = "mnuOptions"
        resources.ApplyResources(Me.mnuOptions, "mnuOptions")
        '
        'mnueRCM
        '
        Me.mnueRCM.Name = "mnueRCM"
        resources.ApplyResources(Me.mnueRCM, "mnueRCM")
        '
        'mnuPressureDrops
        '
        Me.mnuPressureDrops.Name = "mnuPressureDrops"
        resources.ApplyResources(Me.mnuPressureDrops, "mnuPressureDrops")
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'mnuChangeLanguage
        '
        resources.ApplyResources(Me.mnuChangeLanguage, "mnuChangeLanguage")
        Me.mnuChangeLanguage.Name = "mnuChangeLanguage"
        '
        'mnuMetricUnits
        '
        Me.mnuMetricUnits.CheckOnClick = True
        Me.mnuMetricUnits.Name = "mnuMetricUnits"
        resources.ApplyResources(Me.mnuMetricUnits, "mnuMetricUnits")
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUpdates, Me.ToolStripSeparator7, Me.mnuShowHelp, Me.ToolStripSeparator8, Me.mnuLicense, Me.mnuAbout})
        Me.mnuHelp.Name = "mnuHelp"
        resources.ApplyResources(Me.mnuHelp, "mnuHelp")
        '
        'mnuUpdates
        '
        Me.mnuUpdates.Name = "mnuUpdates"
        resources.ApplyResources(Me.mnuUpdates, "mnuUpdates")
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'mnuShowHelp
        '
        Me.mnuShowHelp.Name = "mnuShowHelp"
        resources.ApplyResources(Me.mnuShowHelp, "mnuShowHelp")
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'mnuLicense
        '
        Me.mnuLicense.Name = "mnuLicense"
        resources.ApplyResources(Me.mnuLicense, "mnuLicense")
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        resources.ApplyResources(Me.mnuAbout, "mnuAbout")
        '
        'mnuCompRes
        '
        Me.mnuCompRes.Name = "mnuCompRes"
        resources.ApplyResources(Me.mnuCompRes, "mnuCompRes")
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = ProjectResources.Sizes
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'UnitConvert7
        '
        Me.UnitConvert7.ActualText = "-99999"
        Me.UnitConvert7.AtmPressure = 14.696!
        Me.UnitConvert7.AutoAdjustMinMax = False
        Me.UnitConvert7.BackColor = System.Drawing.Color.Transparent
        Me.UnitConvert7.BasePressurePSIA = 14.696!
        Me.UnitConvert7.BaseTemperatureR = 519.67!
        Me.UnitConvert7.BaseZ = 0.9971!
        Me.UnitConvert7.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.UnitConvert7.Density_g_cm3 = 1.0!
        Me.UnitConvert7.DisplayUnit = "in"
        Me.UnitConvert7.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert7.DisplayValue = -99999.0!
        resources.ApplyResources(Me.UnitConvert7, "UnitConvert7")
        Me.UnitConvert7.FormatNumber = Nothing
        Me.UnitConvert7.HideRightSide = False
        Me.UnitConvert7.HideSlider = False
        Me.UnitConvert7.HideTooltipOnTextbox = False
        Me.UnitConvert7.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert7.LockText = False
        Me.UnitConvert7.LockUnits = False
        Me.UnitConvert7.Max = 99999.0!
        Me.UnitConvert7.Min = -99999.0!
        Me.UnitConvert7.MoleWeight = 16.94745!
        Me.UnitConvert7.Name = "UnitConvert7"
        Me.UnitConvert7.Redraw = True
        Me.UnitConvert7.ReturnUnit = "in"
        Me.UnitConvert7.ReturnValue = -99999.0!
        Me.UnitConvert7.ScrollBarLargeChange = 100
        Me.UnitConvert7.ScrollBarMax = 10099
        Me.UnitConvert7.ScrollBarMin = 0
        Me.UnitConvert7.ScrollBarSmallChange = 10
        Me.UnitConvert7.ShowOnlyUnits = False
        Me.UnitConvert7.SpecificGravity = 0.585!
        Me.UnitConvert7.SuppressMsgs = True
        Me.UnitConvert7.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert7.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UnitConvert7.TextBoxWidth = CType(80, Long)
        Me.UnitConvert7.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert7.TurnsPerInch = 8.0!
        Me.UnitConvert7.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert7.UnitsForeColor = System.Drawing.SystemColors.ControlText
        '
        'UnitConvert6
        '
        Me.UnitConvert6.ActualText = "-99999"
        Me.UnitConvert6.AtmPressure = 14.696!
        Me.UnitConvert6.AutoAdjustMinMax = False
        Me.UnitConvert6.BackColor = System.Drawing.Color.Transparent
        Me.UnitConvert6.BasePressurePSIA = 14.696!
        Me.UnitConvert6.BaseTemperatureR = 519.67!
        Me.UnitConvert6.BaseZ = 0.9971!
        Me.UnitConvert6.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.UnitConvert6.Density_g_cm3 = 1.0!
        Me.UnitConvert6.DisplayUnit = "in"
        Me.UnitConvert6.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert6.DisplayValue = -99999.0!
        resources.ApplyResources(Me.UnitConvert6, "UnitConvert6")
        Me.UnitConvert6.FormatNumber = Nothing
        Me.UnitConvert6.HideRightSide = False
        Me.UnitConvert6.HideSlider = False
        Me.UnitConvert6.HideTooltipOnTextbox = False
        Me.UnitConvert6.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert6.LockText = False
        Me.UnitConvert6.LockUnits = False
        Me.UnitConvert6.Max = 99999.0!
        Me.UnitConvert6.Min = -99999.0!
        Me.UnitConvert6.MoleWeight = 16.94745!
        Me.UnitConvert6.Name = "UnitConvert6"
        Me.UnitConvert6.Redraw = True
        Me.UnitConvert6.ReturnUnit = "in"
        Me.UnitConvert6.ReturnValue = -99999.0!
        Me.UnitConvert6.ScrollBarLargeChange = 100
        Me.UnitConvert6.ScrollBarMax = 10099
        Me.UnitConvert6.ScrollBarMin = 0
        Me.UnitConvert6.ScrollBarSmallChange = 10
        Me.UnitConvert6.ShowOnlyUnits = False
        Me.UnitConvert6.SpecificGravity = 0.585!
        Me.UnitConvert6.SuppressMsgs = True
        Me.UnitConvert6.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert6.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UnitConvert6.TextBoxWidth = CType(80, Long)
        Me.UnitConvert6.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert6.TurnsPerInch = 8.0!
        Me.UnitConvert6.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert6.UnitsForeColor = System.Drawing.SystemColors.ControlText
        '
        'UnitConvert5
        '
        Me.UnitConvert5.ActualText = "-99999"
        Me.UnitConvert5.AtmPressure = 14.696!
        Me.UnitConvert5.AutoAdjustMinMax = False
        Me.UnitConvert5.BackColor = System.Drawing.Color.Transparent
        Me.UnitConvert5.BasePressurePSIA = 14.696!
        Me.UnitConvert5.BaseTemperatureR = 519.67!
        Me.UnitConvert5.BaseZ = 0.9971!
        Me.UnitConvert5.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.UnitConvert5.Density_g_cm3 = 1.0!
        Me.UnitConvert5.DisplayUnit = "in"
        Me.UnitConvert5.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert5.DisplayValue = -99999.0!
        resources.ApplyResources(Me.UnitConvert5, "UnitConvert5")
        Me.UnitConvert5.FormatNumber = Nothing
        Me.UnitConvert5.HideRightSide = False
        Me.UnitConvert5.HideSlider = False
        Me.UnitConvert5.HideTooltipOnTextbox = False
        Me.UnitConvert5.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert5.LockText = False
        Me.UnitConvert5.LockUnits = False
        Me.UnitConvert5.Max = 99999.0!
        Me.UnitConvert5.Min = -99999.0!
        Me.UnitConvert5.MoleWeight = 16.94745!
        Me.UnitConvert5.Name = "UnitConvert5"
        Me.UnitConvert5.Redraw = True
        Me.UnitConvert5.ReturnUnit = "in"
        Me.UnitConvert5.ReturnValue = -99999.0!
        Me.UnitConvert5.ScrollBarLargeChange = 100
        Me.UnitConvert5.ScrollBarMax = 10099
        Me.UnitConvert5.ScrollBarMin = 0
        Me.UnitConvert5.ScrollBarSmallChange = 10
        Me.UnitConvert5.ShowOnlyUnits = False
        Me.UnitConvert5.SpecificGravity = 0.585!
        Me.UnitConvert5.SuppressMsgs = True
        Me.UnitConvert5.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert5.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UnitConvert5.TextBoxWidth = CType(80, Long)
        Me.UnitConvert5.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert5.TurnsPerInch = 8.0!
        Me.UnitConvert5.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert5.UnitsForeColor = System.Drawing.SystemColors.ControlText
        '
        'UnitConvert4
        '
        Me.UnitConvert4.ActualText = "-99999"
        Me.UnitConvert4.AtmPressure = 14.696!
        Me.UnitConvert4.AutoAdjustMinMax = False
        Me.UnitConvert4.BackColor = System.Drawing.Color.Transparent
        Me.UnitConvert4.BasePressurePSIA = 14.696!
        Me.UnitConvert4.BaseTemperatureR = 519.67!
        Me.UnitConvert4.BaseZ = 0.9971!
        Me.UnitConvert4.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.UnitConvert4.Density_g_cm3 = 1.0!
        Me.UnitConvert4.DisplayUnit = "in"
        Me.UnitConvert4.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert4.DisplayValue = -99999.0!
        resources.ApplyResources(Me.UnitConvert4, "UnitConvert4")
        Me.UnitConvert4.FormatNumber = Nothing
        Me.UnitConvert4.HideRightSide = False
        Me.UnitConvert4.HideSlider = False
        Me.UnitConvert4.HideTooltipOnTextbox = False
        Me.UnitConvert4.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert4.LockText = False
        Me.UnitConvert4.LockUnits = False
        Me.UnitConvert4.Max = 99999.0!
        Me.UnitConvert4.Min = -99999.0!
        Me.UnitConvert4.MoleWeight = 16.94745!
        Me.UnitConvert4.Name = "UnitConvert4"
        Me.UnitConvert4.Redraw = True
        Me.UnitConvert4.ReturnUnit = "in"
        Me.UnitConvert4.ReturnValue = -99999.0!
        Me.UnitConvert4.ScrollBarLargeChange = 100
        Me.UnitConvert4.ScrollBarMax = 10099
        Me.UnitConvert4.ScrollBarMin = 0
        Me.UnitConvert4.ScrollBarSmallChange = 10
        Me.UnitConvert4.ShowOnlyUnits = False
        Me.UnitConvert4.SpecificGravity = 0.585!
        Me.UnitConvert4.SuppressMsgs = True
        Me.UnitConvert4.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert4.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UnitConvert4.TextBoxWidth = CType(80, Long)
        Me.UnitConvert4.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert4.TurnsPerInch = 8.0!
        Me.UnitConvert4.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert4.UnitsForeColor = System.Drawing.SystemColors.ControlText
        '
        'UnitConvert3
        '
        Me.UnitConvert3.ActualText = "-99999"
        Me.UnitConvert3.AtmPressure = 14.696!
        Me.UnitConvert3.AutoAdjustMinMax = False
        Me.UnitConvert3.BackColor = System.Drawing.Color.Transparent
        Me.UnitConvert3.BasePressurePSIA = 14.696!
        Me.UnitConvert3.BaseTemperatureR = 519.67!
        Me.UnitConvert3.BaseZ = 0.9971!
        Me.UnitConvert3.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.UnitConvert3.Density_g_cm3 = 1.0!
        Me.UnitConvert3.DisplayUnit = "in"
        Me.UnitConvert3.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert3.DisplayValue = -99999.0!
        resources.ApplyResources(Me.UnitConvert3, "UnitConvert3")
        Me.UnitConvert3.FormatNumber = Nothing
        Me.UnitConvert3.HideRightSide = False
        Me.UnitConvert3.HideSlider = False
        Me.UnitConvert3.HideTooltipOnTextbox = False
        Me.UnitConvert3.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert3.LockText = False
        Me.UnitConvert3.LockUnits = False
        Me.UnitConvert3.Max = 99999.0!
        Me.UnitConvert3.Min = -99999.0!
        Me.UnitConvert3.MoleWeight = 16.94745!
        Me.UnitConvert3.Name = "UnitConvert3"
        Me.UnitConvert3.Redraw = True
        Me.UnitConvert3.ReturnUnit = "in"
        Me.UnitConvert3.ReturnValue = -99999.0!
        Me.UnitConvert3.ScrollBarLargeChange = 100
        Me.UnitConvert3.ScrollBarMax = 10099
        Me.UnitConvert3.ScrollBarMin = 0
        Me.UnitConvert3.ScrollBarSmallChange = 10
        Me.UnitConvert3.ShowOnlyUnits = False
        Me.UnitConvert3.SpecificGravity = 0.585!
        Me.UnitConvert3.SuppressMsgs = True
        Me.UnitConvert3.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert3.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UnitConvert3.TextBoxWidth = CType(80, Long)
        Me.UnitConvert3.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert3.TurnsPerInch = 8.0!
        Me.UnitConvert3.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert3.UnitsForeColor = System.Drawing.SystemColors.ControlText
        '
        'UnitConvert2
        '
        Me.UnitConvert2.ActualText = "-99999"
        Me.UnitConvert2.AtmPressure = 14.696!
        Me.UnitConvert2.AutoAdjustMinMax = False
        Me.UnitConvert2.BackColor = System.Drawing.Color.Transparent
        Me.UnitConvert2.BasePressurePSIA = 14.696!
        Me.UnitConvert2.BaseTemperatureR = 519.67!
        Me.UnitConvert2.BaseZ = 0.9971!
        Me.UnitConvert2.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.UnitConvert2.Density_g_cm3 = 1.0!
        Me.UnitConvert2.DisplayUnit = "in"
        Me.UnitConvert2.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert2.DisplayValue = -99999.0!
        resources.ApplyResources(Me.UnitConvert2, "UnitConvert2")
        Me.UnitConvert2.FormatNumber = Nothing
        Me.UnitConvert2.HideRightSide = False
        Me.UnitConvert2.HideSlider = False
        Me.UnitConvert2.HideTooltipOnTextbox = False
        Me.UnitConvert2.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert2.LockText = False
        Me.UnitConvert2.LockUnits = False
        Me.UnitConvert2.Max = 99999.0!
        Me.UnitConvert2.Min = -99999.0!
        Me.UnitConvert2.MoleWeight = 16.94745!
        Me.UnitConvert2.Name = "UnitConvert2"
        Me.UnitConvert2.Redraw = True
        Me.UnitConvert2.ReturnUnit = "in"
        Me.UnitConvert2.ReturnValue = -99999.0!
        Me.UnitConvert2.ScrollBarLargeChange = 100
        Me.UnitConvert2.ScrollBarMax = 10099
        Me.UnitConvert2.ScrollBarMin = 0
        Me.UnitConvert2.ScrollBarSmallChange = 10
        Me.UnitConvert2.ShowOnlyUnits = False
        Me.UnitConvert2.SpecificGravity = 0.585!
        Me.UnitConvert2.SuppressMsgs = True
        Me.UnitConvert2.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert2.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UnitConvert2.TextBoxWidth = CType(80, Long)
        Me.UnitConvert2.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert2.TurnsPerInch = 8.0!
        Me.UnitConvert2.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert2.UnitsForeColor = System.Drawing.SystemColors.ControlText
        '
        'UnitConvert1
        '
        Me.UnitConvert1.ActualText = "-99999"
        Me.UnitConvert1.AtmPressure = 14.696!
        Me.UnitConvert1.AutoAdjustMinMax = False
        Me.UnitConvert1.BackColor = System.Drawing.Color.Transparent
        Me.UnitConvert1.BasePressurePSIA = 14.696!
        Me.UnitConvert1.BaseTemperatureR = 519.67!
        Me.UnitConvert1.BaseZ = 0.9971!
        Me.UnitConvert1.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.UnitConvert1.Density_g_cm3 = 1.0!
        Me.UnitConvert1.DisplayUnit = "in"
        Me.UnitConvert1.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.UnitConvert1.DisplayValue = -99999.0!
        resources.ApplyResources(Me.UnitConvert1, "UnitConvert1")
        Me.UnitConvert1.FormatNumber = Nothing
        Me.UnitConvert1.HideRightSide = False
        Me.UnitConvert1.HideSlider = False
        Me.UnitConvert1.HideTooltipOnTextbox = False
        Me.UnitConvert1.LockedUnitBackColor = System.Drawing.Color.Red
        Me.UnitConvert1.LockText = False
        Me.UnitConvert1.LockUnits = False
        Me.UnitConvert1.Max = 99999.0!
        Me.UnitConvert1.Min = -99999.0!
        Me.UnitConvert1.MoleWeight = 16.94745!
        Me.UnitConvert1.Name = "UnitConvert1"
        Me.UnitConvert1.Redraw = True
        Me.UnitConvert1.ReturnUnit = "in"
        Me.UnitConvert1.ReturnValue = -99999.0!
        Me.UnitConvert1.ScrollBarLargeChange = 100
        Me.UnitConvert1.ScrollBarMax = 10099
        Me.UnitConvert1.ScrollBarMin = 0
        Me.UnitConvert1.ScrollBarSmallChange = 10
        Me.UnitConvert1.ShowOnlyUnits = False
        Me.UnitConvert1.SpecificGravity = 0.585!
        Me.UnitConvert1.SuppressMsgs = True
        Me.UnitConvert1.TextBackColor = System.Drawing.SystemColors.Window
        Me.UnitConvert1.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UnitConvert1.TextBoxWidth = CType(80, Long)
        Me.UnitConvert1.TextForeColor = System.Drawing.SystemColors.WindowText
        Me.UnitConvert1.TurnsPerInch = 8.0!
        Me.UnitConvert1.UnitsBackColor = System.Drawing.Color.LightBlue
        Me.UnitConvert1.UnitsForeColor = System.Drawing.SystemColors.ControlText
        '
        'AutomaticUpdater1
        '
        Me.AutomaticUpdater1.BackColor = System.Drawing.Color.White
        Me.AutomaticUpdater1.ContainerForm = Me
        Me.AutomaticUpdater1.DaysBetweenChecks = 7
        Me.AutomaticUpdater1.GUID = "59e2e951-3ef5-4cb9-9da0-9f031e3cf5c9"
        resources.ApplyResources(Me.AutomaticUpdater1, "AutomaticUpdater1")
        Me.AutomaticUpdater1.Name = "AutomaticUpdater1"
        Me.AutomaticUpdater1.ToolStripItem = Me.mnuUpdates
        Me.AutomaticUpdater1.UpdateType = wyDay.Controls.UpdateType.DoNothing
        Me.AutomaticUpdater1.WaitBeforeCheckSecs = 300
        Me.AutomaticUpdater1.wyUpdateCommandline = Nothing
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'MainForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.Controls.Add(Me.AutomaticUpdater1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.UnitConvert7)
        Me.Controls.Add(Me.UnitConvert6)
        Me.Controls.Add(Me.UnitConvert5)
        Me.Controls.Add(Me.UnitConvert4)
        Me.Controls.Add(Me.UnitConvert3)
        Me.Controls.Add(Me.UnitConvert2)
        Me.Controls.Add(Me.UnitConvert1)
        Me.Controls.Add(Me.Combo3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Combo1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MenuStrip)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AutomaticUpdater1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
