<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'To modify it, use the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim Series7 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series
        Dim DataPoint5 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 0.0R)
        Dim Series8 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series
        Dim Series9 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series
        Me.VPD1 = New System.Windows.Forms.GroupBox
        Me.Lbcurrent1 = New System.Windows.Forms.Label
        Me.lbl_volt_pd2 = New System.Windows.Forms.Label
        Me.Vol_pd2 = New System.Windows.Forms.ProgressBar
        Me.Label4 = New System.Windows.Forms.Label
        Me.lbl_volt_pd1 = New System.Windows.Forms.Label
        Me.Vol_pd1 = New System.Windows.Forms.ProgressBar
        Me.lbl_volt_bias_mod = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.HG_pd1_INC = New System.Windows.Forms.NumericUpDown
        Me.GB_PD2 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.HG_PD2_INC = New System.Windows.Forms.NumericUpDown
        Me.LG_PD2_INC = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.LG_PD1_inc = New System.Windows.Forms.NumericUpDown
        Me.GB_PD1 = New System.Windows.Forms.GroupBox
        Me.VPD2 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Reset_Auto = New System.Windows.Forms.CheckBox
        Me.Scan = New System.Windows.Forms.Button
        Me.Reset_bt = New System.Windows.Forms.Button
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.GB_DAC = New System.Windows.Forms.GroupBox
        Me.Standard = New System.Windows.Forms.RadioButton
        Me.Ext_las = New System.Windows.Forms.RadioButton
        Me.Virt_PD = New System.Windows.Forms.RadioButton
        Me.CNA_Val = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.CNA_val_bias = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.Aut_man_button = New System.Windows.Forms.CheckBox
        Me.GB_Feedback = New System.Windows.Forms.GroupBox
        Me.Sens_reg = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.Pol_pd = New System.Windows.Forms.GroupBox
        Me.quad_m = New System.Windows.Forms.RadioButton
        Me.quad_p = New System.Windows.Forms.RadioButton
        Me.Saturation = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.vsat_pos = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.vsat_neg = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.Gain_CR = New System.Windows.Forms.NumericUpDown
        Me.Asservissement = New System.Windows.Forms.RadioButton
        Me.manuel = New System.Windows.Forms.RadioButton
        Me.LG_text = New System.Windows.Forms.Label
        Me.ToolTip_Main = New System.Windows.Forms.ToolTip(Me.components)
        Me.ReadWriteThread = New System.ComponentModel.BackgroundWorker
        Me.GB_SAVE = New System.Windows.Forms.GroupBox
        Me.Savebt = New System.Windows.Forms.Button
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LoadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CalibrationToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutUsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FWVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog2 = New System.Windows.Forms.SaveFileDialog
        Me.Info_panel = New System.Windows.Forms.Panel
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.Led_FB = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.Led_Signal = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.PDL_Box = New System.Windows.Forms.CheckBox
        Me.PDM_box = New System.Windows.Forms.CheckBox
        Me.TotalTime = New System.Windows.Forms.NumericUpDown
        Me.start_bt = New System.Windows.Forms.Button
        Me.recordtxt = New System.Windows.Forms.Label
        Me.Records = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.TimeVal = New System.Windows.Forms.NumericUpDown
        Me.LblDB = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.stopR = New System.Windows.Forms.Button
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.TimeOutScan = New System.Windows.Forms.Timer(Me.components)
        Me.Logo = New System.Windows.Forms.PictureBox
        Me.VPD1.SuspendLayout()
        CType(Me.HG_pd1_INC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB_PD2.SuspendLayout()
        CType(Me.HG_PD2_INC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LG_PD2_INC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LG_PD1_inc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB_PD1.SuspendLayout()
        Me.VPD2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB_DAC.SuspendLayout()
        CType(Me.CNA_Val, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CNA_val_bias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB_Feedback.SuspendLayout()
        CType(Me.Sens_reg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pol_pd.SuspendLayout()
        Me.Saturation.SuspendLayout()
        CType(Me.Gain_CR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB_SAVE.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.Info_panel.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.TotalTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeVal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'VPD1
        '
        Me.VPD1.Controls.Add(Me.Lbcurrent1)
        Me.VPD1.Controls.Add(Me.lbl_volt_pd2)
        Me.VPD1.Controls.Add(Me.Vol_pd2)
        Me.VPD1.Location = New System.Drawing.Point(233, 186)
        Me.VPD1.Name = "VPD1"
        Me.VPD1.Size = New System.Drawing.Size(215, 64)
        Me.VPD1.TabIndex = 6
        Me.VPD1.TabStop = False
        Me.VPD1.Text = "PDM Voltage"
        '
        'Lbcurrent1
        '
        Me.Lbcurrent1.Location = New System.Drawing.Point(12, 40)
        Me.Lbcurrent1.Name = "Lbcurrent1"
        Me.Lbcurrent1.Size = New System.Drawing.Size(80, 16)
        Me.Lbcurrent1.TabIndex = 2
        Me.Lbcurrent1.Text = "Voltage PDM:"
        '
        'lbl_volt_pd2
        '
        Me.lbl_volt_pd2.Location = New System.Drawing.Point(119, 40)
        Me.lbl_volt_pd2.Name = "lbl_volt_pd2"
        Me.lbl_volt_pd2.Size = New System.Drawing.Size(40, 16)
        Me.lbl_volt_pd2.TabIndex = 3
        Me.lbl_volt_pd2.Text = "0"
        '
        'Vol_pd2
        '
        Me.Vol_pd2.Enabled = False
        Me.Vol_pd2.Location = New System.Drawing.Point(11, 19)
        Me.Vol_pd2.Maximum = 1024
        Me.Vol_pd2.Name = "Vol_pd2"
        Me.Vol_pd2.Size = New System.Drawing.Size(193, 10)
        Me.Vol_pd2.Step = 1
        Me.Vol_pd2.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.Vol_pd2.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(14, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 16)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Voltage PDL:"
        '
        'lbl_volt_pd1
        '
        Me.lbl_volt_pd1.Location = New System.Drawing.Point(119, 40)
        Me.lbl_volt_pd1.Name = "lbl_volt_pd1"
        Me.lbl_volt_pd1.Size = New System.Drawing.Size(40, 16)
        Me.lbl_volt_pd1.TabIndex = 3
        Me.lbl_volt_pd1.Text = "0"
        '
        'Vol_pd1
        '
        Me.Vol_pd1.Enabled = False
        Me.Vol_pd1.Location = New System.Drawing.Point(12, 19)
        Me.Vol_pd1.Maximum = 1024
        Me.Vol_pd1.Name = "Vol_pd1"
        Me.Vol_pd1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Vol_pd1.Size = New System.Drawing.Size(190, 10)
        Me.Vol_pd1.Step = 1
        Me.Vol_pd1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.Vol_pd1.TabIndex = 0
        '
        'lbl_volt_bias_mod
        '
        Me.lbl_volt_bias_mod.Location = New System.Drawing.Point(349, 49)
        Me.lbl_volt_bias_mod.Name = "lbl_volt_bias_mod"
        Me.lbl_volt_bias_mod.Size = New System.Drawing.Size(56, 20)
        Me.lbl_volt_bias_mod.TabIndex = 4
        Me.lbl_volt_bias_mod.Text = "0"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'HG_pd1_INC
        '
        Me.HG_pd1_INC.DecimalPlaces = 1
        Me.HG_pd1_INC.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.HG_pd1_INC.Location = New System.Drawing.Point(116, 35)
        Me.HG_pd1_INC.Name = "HG_pd1_INC"
        Me.HG_pd1_INC.Size = New System.Drawing.Size(58, 20)
        Me.HG_pd1_INC.TabIndex = 90
        Me.HG_pd1_INC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GB_PD2
        '
        Me.GB_PD2.Controls.Add(Me.Label9)
        Me.GB_PD2.Controls.Add(Me.HG_PD2_INC)
        Me.GB_PD2.Controls.Add(Me.LG_PD2_INC)
        Me.GB_PD2.Controls.Add(Me.Label10)
        Me.GB_PD2.Location = New System.Drawing.Point(233, 108)
        Me.GB_PD2.Name = "GB_PD2"
        Me.GB_PD2.Size = New System.Drawing.Size(215, 72)
        Me.GB_PD2.TabIndex = 10
        Me.GB_PD2.TabStop = False
        Me.GB_PD2.Text = "PDM Gain Settings"
        Me.GB_PD2.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(41, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 13)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Coarse"
        '
        'HG_PD2_INC
        '
        Me.HG_PD2_INC.DecimalPlaces = 1
        Me.HG_PD2_INC.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.HG_PD2_INC.Location = New System.Drawing.Point(122, 38)
        Me.HG_PD2_INC.Name = "HG_PD2_INC"
        Me.HG_PD2_INC.Size = New System.Drawing.Size(58, 20)
        Me.HG_PD2_INC.TabIndex = 9
        Me.HG_PD2_INC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LG_PD2_INC
        '
        Me.LG_PD2_INC.DecimalPlaces = 1
        Me.LG_PD2_INC.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.LG_PD2_INC.Location = New System.Drawing.Point(34, 38)
        Me.LG_PD2_INC.Name = "LG_PD2_INC"
        Me.LG_PD2_INC.Size = New System.Drawing.Size(58, 20)
        Me.LG_PD2_INC.TabIndex = 10
        Me.LG_PD2_INC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(129, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(27, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Fine"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(39, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Coarse"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(129, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(27, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Fine"
        '
        'LG_PD1_inc
        '
        Me.LG_PD1_inc.DecimalPlaces = 1
        Me.LG_PD1_inc.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.LG_PD1_inc.Location = New System.Drawing.Point(36, 35)
        Me.LG_PD1_inc.Name = "LG_PD1_inc"
        Me.LG_PD1_inc.Size = New System.Drawing.Size(58, 20)
        Me.LG_PD1_inc.TabIndex = 10
        Me.LG_PD1_inc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GB_PD1
        '
        Me.GB_PD1.Controls.Add(Me.Label7)
        Me.GB_PD1.Controls.Add(Me.HG_pd1_INC)
        Me.GB_PD1.Controls.Add(Me.LG_PD1_inc)
        Me.GB_PD1.Controls.Add(Me.Label8)
        Me.GB_PD1.Location = New System.Drawing.Point(12, 108)
        Me.GB_PD1.Name = "GB_PD1"
        Me.GB_PD1.Size = New System.Drawing.Size(215, 72)
        Me.GB_PD1.TabIndex = 11
        Me.GB_PD1.TabStop = False
        Me.GB_PD1.Text = "PDL Gain Settings"
        Me.GB_PD1.Visible = False
        '
        'VPD2
        '
        Me.VPD2.Controls.Add(Me.Label4)
        Me.VPD2.Controls.Add(Me.Vol_pd1)
        Me.VPD2.Controls.Add(Me.lbl_volt_pd1)
        Me.VPD2.Cursor = System.Windows.Forms.Cursors.Default
        Me.VPD2.Location = New System.Drawing.Point(12, 186)
        Me.VPD2.Name = "VPD2"
        Me.VPD2.Size = New System.Drawing.Size(215, 64)
        Me.VPD2.TabIndex = 12
        Me.VPD2.TabStop = False
        Me.VPD2.Text = "PDL Voltage"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Reset_Auto)
        Me.GroupBox2.Controls.Add(Me.Scan)
        Me.GroupBox2.Controls.Add(Me.Reset_bt)
        Me.GroupBox2.Location = New System.Drawing.Point(137, 92)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(105, 97)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Feedback Scan"
        '
        'Reset_Auto
        '
        Me.Reset_Auto.AutoSize = True
        Me.Reset_Auto.Location = New System.Drawing.Point(13, 47)
        Me.Reset_Auto.Name = "Reset_Auto"
        Me.Reset_Auto.Size = New System.Drawing.Size(79, 17)
        Me.Reset_Auto.TabIndex = 21
        Me.Reset_Auto.Text = "Auto Reset"
        Me.Reset_Auto.UseVisualStyleBackColor = True
        '
        'Scan
        '
        Me.Scan.Location = New System.Drawing.Point(13, 68)
        Me.Scan.Name = "Scan"
        Me.Scan.Size = New System.Drawing.Size(75, 23)
        Me.Scan.TabIndex = 20
        Me.Scan.Text = "Scan"
        Me.Scan.UseVisualStyleBackColor = True
        '
        'Reset_bt
        '
        Me.Reset_bt.Location = New System.Drawing.Point(13, 19)
        Me.Reset_bt.Name = "Reset_bt"
        Me.Reset_bt.Size = New System.Drawing.Size(75, 23)
        Me.Reset_bt.TabIndex = 0
        Me.Reset_bt.Text = "Reset"
        Me.Reset_bt.UseVisualStyleBackColor = True
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        Me.ErrorProvider1.RightToLeft = True
        '
        'GB_DAC
        '
        Me.GB_DAC.Controls.Add(Me.Standard)
        Me.GB_DAC.Controls.Add(Me.Ext_las)
        Me.GB_DAC.Controls.Add(Me.Virt_PD)
        Me.GB_DAC.Controls.Add(Me.CNA_Val)
        Me.GB_DAC.Location = New System.Drawing.Point(14, 256)
        Me.GB_DAC.Name = "GB_DAC"
        Me.GB_DAC.Size = New System.Drawing.Size(112, 126)
        Me.GB_DAC.TabIndex = 16
        Me.GB_DAC.TabStop = False
        Me.GB_DAC.Text = "Set Point"
        Me.GB_DAC.Visible = False
        '
        'Standard
        '
        Me.Standard.AutoSize = True
        Me.Standard.Checked = True
        Me.Standard.Location = New System.Drawing.Point(13, 19)
        Me.Standard.Name = "Standard"
        Me.Standard.Size = New System.Drawing.Size(46, 17)
        Me.Standard.TabIndex = 25
        Me.Standard.TabStop = True
        Me.Standard.Text = "PDL"
        Me.Standard.UseVisualStyleBackColor = True
        '
        'Ext_las
        '
        Me.Ext_las.AutoSize = True
        Me.Ext_las.Location = New System.Drawing.Point(13, 48)
        Me.Ext_las.Name = "Ext_las"
        Me.Ext_las.Size = New System.Drawing.Size(88, 17)
        Me.Ext_las.TabIndex = 24
        Me.Ext_las.Text = "Ext. Laser (V)"
        Me.Ext_las.UseVisualStyleBackColor = True
        '
        'Virt_PD
        '
        Me.Virt_PD.AutoSize = True
        Me.Virt_PD.Location = New System.Drawing.Point(13, 77)
        Me.Virt_PD.Name = "Virt_PD"
        Me.Virt_PD.Size = New System.Drawing.Size(69, 17)
        Me.Virt_PD.TabIndex = 23
        Me.Virt_PD.Text = "Vitual PD"
        Me.Virt_PD.UseVisualStyleBackColor = True
        '
        'CNA_Val
        '
        Me.CNA_Val.DecimalPlaces = 2
        Me.CNA_Val.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.CNA_Val.Location = New System.Drawing.Point(34, 101)
        Me.CNA_Val.Maximum = New Decimal(New Integer() {45, 0, 0, 65536})
        Me.CNA_Val.Name = "CNA_Val"
        Me.CNA_Val.Size = New System.Drawing.Size(58, 20)
        Me.CNA_Val.TabIndex = 9
        Me.CNA_Val.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(13, 156)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(21, 13)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "+/-"
        '
        'CNA_val_bias
        '
        Me.CNA_val_bias.DecimalPlaces = 2
        Me.CNA_val_bias.Increment = New Decimal(New Integer() {2, 0, 0, 131072})
        Me.CNA_val_bias.Location = New System.Drawing.Point(36, 154)
        Me.CNA_val_bias.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.CNA_val_bias.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.CNA_val_bias.Name = "CNA_val_bias"
        Me.CNA_val_bias.Size = New System.Drawing.Size(58, 20)
        Me.CNA_val_bias.TabIndex = 13
        Me.CNA_val_bias.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(25, 136)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 13)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Vbias Mod (V)"
        '
        'Aut_man_button
        '
        Me.Aut_man_button.AutoSize = True
        Me.Aut_man_button.BackColor = System.Drawing.SystemColors.Control
        Me.Aut_man_button.Checked = True
        Me.Aut_man_button.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Aut_man_button.ForeColor = System.Drawing.Color.Black
        Me.Aut_man_button.Location = New System.Drawing.Point(6, 83)
        Me.Aut_man_button.MinimumSize = New System.Drawing.Size(80, 23)
        Me.Aut_man_button.Name = "Aut_man_button"
        Me.Aut_man_button.Size = New System.Drawing.Size(80, 23)
        Me.Aut_man_button.TabIndex = 16
        Me.Aut_man_button.Text = "Auto / Man"
        Me.Aut_man_button.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Aut_man_button.UseVisualStyleBackColor = True
        '
        'GB_Feedback
        '
        Me.GB_Feedback.Controls.Add(Me.Sens_reg)
        Me.GB_Feedback.Controls.Add(Me.Label1)
        Me.GB_Feedback.Controls.Add(Me.Pol_pd)
        Me.GB_Feedback.Controls.Add(Me.Saturation)
        Me.GB_Feedback.Controls.Add(Me.Gain_CR)
        Me.GB_Feedback.Controls.Add(Me.Asservissement)
        Me.GB_Feedback.Controls.Add(Me.manuel)
        Me.GB_Feedback.Controls.Add(Me.Label11)
        Me.GB_Feedback.Controls.Add(Me.LG_text)
        Me.GB_Feedback.Controls.Add(Me.GroupBox2)
        Me.GB_Feedback.Controls.Add(Me.CNA_val_bias)
        Me.GB_Feedback.Controls.Add(Me.Label12)
        Me.GB_Feedback.Location = New System.Drawing.Point(14, 256)
        Me.GB_Feedback.Name = "GB_Feedback"
        Me.GB_Feedback.Size = New System.Drawing.Size(434, 192)
        Me.GB_Feedback.TabIndex = 19
        Me.GB_Feedback.TabStop = False
        Me.GB_Feedback.Text = "Feedback Mode"
        '
        'Sens_reg
        '
        Me.Sens_reg.Location = New System.Drawing.Point(75, 74)
        Me.Sens_reg.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.Sens_reg.Minimum = New Decimal(New Integer() {60, 0, 0, -2147483648})
        Me.Sens_reg.Name = "Sens_reg"
        Me.Sens_reg.Size = New System.Drawing.Size(58, 20)
        Me.Sens_reg.TabIndex = 28
        Me.Sens_reg.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Sens_reg.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(89, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Sens"
        Me.Label1.Visible = False
        '
        'Pol_pd
        '
        Me.Pol_pd.Controls.Add(Me.quad_m)
        Me.Pol_pd.Controls.Add(Me.quad_p)
        Me.Pol_pd.Location = New System.Drawing.Point(138, 16)
        Me.Pol_pd.Name = "Pol_pd"
        Me.Pol_pd.Size = New System.Drawing.Size(105, 76)
        Me.Pol_pd.TabIndex = 26
        Me.Pol_pd.TabStop = False
        Me.Pol_pd.Text = "Polarity"
        '
        'quad_m
        '
        Me.quad_m.AutoSize = True
        Me.quad_m.Location = New System.Drawing.Point(23, 42)
        Me.quad_m.Name = "quad_m"
        Me.quad_m.Size = New System.Drawing.Size(57, 17)
        Me.quad_m.TabIndex = 1
        Me.quad_m.Text = "Quad -"
        Me.quad_m.UseVisualStyleBackColor = True
        '
        'quad_p
        '
        Me.quad_p.AutoSize = True
        Me.quad_p.Checked = True
        Me.quad_p.Location = New System.Drawing.Point(23, 19)
        Me.quad_p.Name = "quad_p"
        Me.quad_p.Size = New System.Drawing.Size(60, 17)
        Me.quad_p.TabIndex = 0
        Me.quad_p.TabStop = True
        Me.quad_p.Text = "Quad +"
        Me.quad_p.UseVisualStyleBackColor = True
        '
        'Saturation
        '
        Me.Saturation.Controls.Add(Me.Label6)
        Me.Saturation.Controls.Add(Me.Label5)
        Me.Saturation.Controls.Add(Me.ShapeContainer2)
        Me.Saturation.Location = New System.Drawing.Point(248, 16)
        Me.Saturation.Name = "Saturation"
        Me.Saturation.Size = New System.Drawing.Size(61, 170)
        Me.Saturation.TabIndex = 25
        Me.Saturation.TabStop = False
        Me.Saturation.Text = "Alarm"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 93)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "SAT+"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "SAT-"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.vsat_pos, Me.vsat_neg})
        Me.ShapeContainer2.Size = New System.Drawing.Size(55, 151)
        Me.ShapeContainer2.TabIndex = 25
        Me.ShapeContainer2.TabStop = False
        '
        'vsat_pos
        '
        Me.vsat_pos.BackColor = System.Drawing.Color.DarkRed
        Me.vsat_pos.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.vsat_pos.Location = New System.Drawing.Point(20, 94)
        Me.vsat_pos.Name = "vsat_pos"
        Me.vsat_pos.Size = New System.Drawing.Size(15, 14)
        '
        'vsat_neg
        '
        Me.vsat_neg.BackColor = System.Drawing.Color.DarkRed
        Me.vsat_neg.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.vsat_neg.Location = New System.Drawing.Point(20, 45)
        Me.vsat_neg.Name = "vsat_neg"
        Me.vsat_neg.Size = New System.Drawing.Size(15, 14)
        '
        'Gain_CR
        '
        Me.Gain_CR.Location = New System.Drawing.Point(6, 74)
        Me.Gain_CR.Name = "Gain_CR"
        Me.Gain_CR.Size = New System.Drawing.Size(58, 20)
        Me.Gain_CR.TabIndex = 9
        Me.Gain_CR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Gain_CR.Visible = False
        '
        'Asservissement
        '
        Me.Asservissement.AutoSize = True
        Me.Asservissement.Checked = True
        Me.Asservissement.Location = New System.Drawing.Point(38, 27)
        Me.Asservissement.Name = "Asservissement"
        Me.Asservissement.Size = New System.Drawing.Size(72, 17)
        Me.Asservissement.TabIndex = 18
        Me.Asservissement.TabStop = True
        Me.Asservissement.Text = "Automatic"
        Me.Asservissement.UseVisualStyleBackColor = True
        '
        'manuel
        '
        Me.manuel.AutoSize = True
        Me.manuel.Location = New System.Drawing.Point(38, 109)
        Me.manuel.Name = "manuel"
        Me.manuel.Size = New System.Drawing.Size(60, 17)
        Me.manuel.TabIndex = 19
        Me.manuel.Text = "Manual"
        Me.manuel.UseVisualStyleBackColor = True
        '
        'LG_text
        '
        Me.LG_text.AutoSize = True
        Me.LG_text.Location = New System.Drawing.Point(8, 57)
        Me.LG_text.Name = "LG_text"
        Me.LG_text.Size = New System.Drawing.Size(56, 13)
        Me.LG_text.TabIndex = 0
        Me.LG_text.Text = "Loop Gain"
        Me.LG_text.Visible = False
        '
        'ToolTip_Main
        '
        Me.ToolTip_Main.AutoPopDelay = 5000
        Me.ToolTip_Main.InitialDelay = 500
        Me.ToolTip_Main.ReshowDelay = 500
        '
        'ReadWriteThread
        '
        Me.ReadWriteThread.WorkerReportsProgress = True
        '
        'GB_SAVE
        '
        Me.GB_SAVE.Controls.Add(Me.Savebt)
        Me.GB_SAVE.Location = New System.Drawing.Point(14, 383)
        Me.GB_SAVE.Name = "GB_SAVE"
        Me.GB_SAVE.Size = New System.Drawing.Size(112, 62)
        Me.GB_SAVE.TabIndex = 16
        Me.GB_SAVE.TabStop = False
        Me.GB_SAVE.Text = "Eeprom"
        Me.GB_SAVE.Visible = False
        '
        'Savebt
        '
        Me.Savebt.Location = New System.Drawing.Point(26, 21)
        Me.Savebt.Name = "Savebt"
        Me.Savebt.Size = New System.Drawing.Size(56, 28)
        Me.Savebt.TabIndex = 0
        Me.Savebt.Text = "Save"
        Me.Savebt.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.CalibrationToolStripMenuItem1, Me.AboutUsToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(903, 24)
        Me.MenuStrip1.TabIndex = 21
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadToolStripMenuItem, Me.SaveToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'LoadToolStripMenuItem
        '
        Me.LoadToolStripMenuItem.Name = "LoadToolStripMenuItem"
        Me.LoadToolStripMenuItem.Size = New System.Drawing.Size(109, 22)
        Me.LoadToolStripMenuItem.Text = "Load..."
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(109, 22)
        Me.SaveToolStripMenuItem.Text = "Save..."
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(109, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'CalibrationToolStripMenuItem1
        '
        Me.CalibrationToolStripMenuItem1.Name = "CalibrationToolStripMenuItem1"
        Me.CalibrationToolStripMenuItem1.Size = New System.Drawing.Size(77, 20)
        Me.CalibrationToolStripMenuItem1.Text = "Calibration"
        '
        'AboutUsToolStripMenuItem
        '
        Me.AboutUsToolStripMenuItem.Name = "AboutUsToolStripMenuItem"
        Me.AboutUsToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.AboutUsToolStripMenuItem.Text = "About Us"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FWVToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem1.Text = "?"
        Me.ToolStripMenuItem1.Visible = False
        '
        'FWVToolStripMenuItem
        '
        Me.FWVToolStripMenuItem.Name = "FWVToolStripMenuItem"
        Me.FWVToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.FWVToolStripMenuItem.Text = "FW v."
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Info_panel
        '
        Me.Info_panel.Controls.Add(Me.Label16)
        Me.Info_panel.Controls.Add(Me.Label14)
        Me.Info_panel.Controls.Add(Me.ShapeContainer1)
        Me.Info_panel.Location = New System.Drawing.Point(177, 108)
        Me.Info_panel.Name = "Info_panel"
        Me.Info_panel.Size = New System.Drawing.Size(106, 66)
        Me.Info_panel.TabIndex = 22
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(15, 40)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 13)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Feedback:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(14, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(39, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Signal:"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.Led_FB, Me.Led_Signal})
        Me.ShapeContainer1.Size = New System.Drawing.Size(106, 66)
        Me.ShapeContainer1.TabIndex = 2
        Me.ShapeContainer1.TabStop = False
        '
        'Led_FB
        '
        Me.Led_FB.BackColor = System.Drawing.Color.Red
        Me.Led_FB.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.Led_FB.Location = New System.Drawing.Point(77, 40)
        Me.Led_FB.Name = "Led_FB"
        Me.Led_FB.Size = New System.Drawing.Size(15, 14)
        '
        'Led_Signal
        '
        Me.Led_Signal.BackColor = System.Drawing.Color.Red
        Me.Led_Signal.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.Led_Signal.Location = New System.Drawing.Point(77, 13)
        Me.Led_Signal.Name = "Led_Signal"
        Me.Led_Signal.Size = New System.Drawing.Size(15, 14)
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.PDL_Box)
        Me.GroupBox3.Controls.Add(Me.PDM_box)
        Me.GroupBox3.Controls.Add(Me.TotalTime)
        Me.GroupBox3.Controls.Add(Me.start_bt)
        Me.GroupBox3.Controls.Add(Me.recordtxt)
        Me.GroupBox3.Controls.Add(Me.lbl_volt_bias_mod)
        Me.GroupBox3.Controls.Add(Me.Records)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.TimeVal)
        Me.GroupBox3.Controls.Add(Me.LblDB)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.stopR)
        Me.GroupBox3.Location = New System.Drawing.Point(456, 348)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(437, 100)
        Me.GroupBox3.TabIndex = 63
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Graphic controls"
        '
        'PDL_Box
        '
        Me.PDL_Box.AutoSize = True
        Me.PDL_Box.Location = New System.Drawing.Point(117, 60)
        Me.PDL_Box.Name = "PDL_Box"
        Me.PDL_Box.Size = New System.Drawing.Size(54, 17)
        Me.PDL_Box.TabIndex = 74
        Me.PDL_Box.Text = "VPDL"
        Me.PDL_Box.UseVisualStyleBackColor = True
        '
        'PDM_box
        '
        Me.PDM_box.AutoSize = True
        Me.PDM_box.Location = New System.Drawing.Point(117, 37)
        Me.PDM_box.Name = "PDM_box"
        Me.PDM_box.Size = New System.Drawing.Size(57, 17)
        Me.PDM_box.TabIndex = 73
        Me.PDM_box.Text = "VPDM"
        Me.PDM_box.UseVisualStyleBackColor = True
        '
        'TotalTime
        '
        Me.TotalTime.Location = New System.Drawing.Point(207, 75)
        Me.TotalTime.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.TotalTime.Name = "TotalTime"
        Me.TotalTime.Size = New System.Drawing.Size(73, 20)
        Me.TotalTime.TabIndex = 72
        Me.TotalTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'start_bt
        '
        Me.start_bt.AccessibleRole = System.Windows.Forms.AccessibleRole.CheckButton
        Me.start_bt.Location = New System.Drawing.Point(15, 19)
        Me.start_bt.Name = "start_bt"
        Me.start_bt.Size = New System.Drawing.Size(75, 23)
        Me.start_bt.TabIndex = 71
        Me.start_bt.Text = "Start"
        Me.start_bt.UseVisualStyleBackColor = True
        '
        'recordtxt
        '
        Me.recordtxt.AutoSize = True
        Me.recordtxt.Location = New System.Drawing.Point(320, 75)
        Me.recordtxt.Name = "recordtxt"
        Me.recordtxt.Size = New System.Drawing.Size(86, 13)
        Me.recordtxt.TabIndex = 71
        Me.recordtxt.Text = "Recording Mode"
        Me.recordtxt.Visible = False
        '
        'Records
        '
        Me.Records.AccessibleRole = System.Windows.Forms.AccessibleRole.CheckButton
        Me.Records.Enabled = False
        Me.Records.Location = New System.Drawing.Point(15, 45)
        Me.Records.Name = "Records"
        Me.Records.Size = New System.Drawing.Size(75, 23)
        Me.Records.TabIndex = 70
        Me.Records.Text = "Records"
        Me.Records.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(204, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = "Total Time (hour):"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(204, 11)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 13)
        Me.Label13.TabIndex = 66
        Me.Label13.Text = "Step time (sec):"
        '
        'TimeVal
        '
        Me.TimeVal.Location = New System.Drawing.Point(207, 30)
        Me.TimeVal.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.TimeVal.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.TimeVal.Name = "TimeVal"
        Me.TimeVal.Size = New System.Drawing.Size(73, 20)
        Me.TimeVal.TabIndex = 65
        Me.TimeVal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TimeVal.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LblDB
        '
        Me.LblDB.AutoSize = True
        Me.LblDB.Location = New System.Drawing.Point(431, 29)
        Me.LblDB.Name = "LblDB"
        Me.LblDB.Size = New System.Drawing.Size(0, 13)
        Me.LblDB.TabIndex = 64
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(320, 29)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(85, 13)
        Me.Label15.TabIndex = 63
        Me.Label15.Text = "Current DC Bias:"
        '
        'stopR
        '
        Me.stopR.AccessibleRole = System.Windows.Forms.AccessibleRole.CheckButton
        Me.stopR.Enabled = False
        Me.stopR.Location = New System.Drawing.Point(15, 71)
        Me.stopR.Name = "stopR"
        Me.stopR.Size = New System.Drawing.Size(75, 23)
        Me.stopR.TabIndex = 59
        Me.stopR.Text = "Stop"
        Me.stopR.UseVisualStyleBackColor = True
        '
        'Chart1
        '
        ChartArea3.AxisX.IsLabelAutoFit = False
        ChartArea3.AxisX.LabelAutoFitMinFontSize = 10
        ChartArea3.AxisX.Minimum = 0
        ChartArea3.AxisX.Title = "Time (sec)"
        ChartArea3.AxisY.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.True
        ChartArea3.AxisY.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea3.AxisY.Maximum = 12
        ChartArea3.AxisY.Minimum = -12
        ChartArea3.AxisY.Title = "DC Bias (V)"
        ChartArea3.AxisY2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.True
        ChartArea3.AxisY2.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea3.AxisY2.Maximum = 6
        ChartArea3.AxisY2.Minimum = 0
        ChartArea3.AxisY2.Title = "VPD (V)"
        ChartArea3.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea3)
        Legend3.Alignment = System.Drawing.StringAlignment.Center
        Legend3.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend3.IsDockedInsideChartArea = False
        Legend3.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend3)
        Me.Chart1.Location = New System.Drawing.Point(456, 27)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.SemiTransparent
        Series7.ChartArea = "ChartArea1"
        Series7.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series7.Legend = "Legend1"
        Series7.Name = "DC bias"
        Series7.Points.Add(DataPoint5)
        Series8.ChartArea = "ChartArea1"
        Series8.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series8.Legend = "Legend1"
        Series8.Name = "VPDM"
        Series8.YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
        Series9.ChartArea = "ChartArea1"
        Series9.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series9.Legend = "Legend1"
        Series9.Name = "VPDL"
        Series9.YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
        Me.Chart1.Series.Add(Series7)
        Me.Chart1.Series.Add(Series8)
        Me.Chart1.Series.Add(Series9)
        Me.Chart1.Size = New System.Drawing.Size(437, 315)
        Me.Chart1.TabIndex = 64
        Me.Chart1.Text = "Chart1"
        '
        'SaveFileDialog1
        '
        '
        'TimeOutScan
        '
        Me.TimeOutScan.Interval = 1000
        '
        'Logo
        '
        Me.Logo.Cursor = System.Windows.Forms.Cursors.Default
        Me.Logo.Image = My.Resources.Resources.lorvirix_logo_hd1
        Me.Logo.Location = New System.Drawing.Point(14, 27)
        Me.Logo.Name = "Logo"
        Me.Logo.Size = New System.Drawing.Size(432, 64)
        Me.Logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Logo.TabIndex = 14
        Me.Logo.TabStop = False
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(903, 462)
        Me.Controls.Add(Me.Chart1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Info_panel)
        Me.Controls.Add(Me.GB_SAVE)
        Me.Controls.Add(Me.GB_Feedback)
        Me.Controls.Add(Me.GB_DAC)
        Me.Controls.Add(Me.Logo)
        Me.Controls.Add(Me.VPD2)
        Me.Controls.Add(Me.GB_PD1)
        Me.Controls.Add(Me.GB_PD2)
        Me.Controls.Add(Me.VPD1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MBC AN"
        Me.VPD1.ResumeLayout(False)
        CType(Me.HG_pd1_INC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB_PD2.ResumeLayout(False)
        Me.GB_PD2.PerformLayout()
        CType(Me.HG_PD2_INC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LG_PD2_INC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LG_PD1_inc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB_PD1.ResumeLayout(False)
        Me.GB_PD1.PerformLayout()
        Me.VPD2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB_DAC.ResumeLayout(False)
        Me.GB_DAC.PerformLayout()
        CType(Me.CNA_Val, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CNA_val_bias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB_Feedback.ResumeLayout(False)
        Me.GB_Feedback.PerformLayout()
        CType(Me.Sens_reg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pol_pd.ResumeLayout(False)
        Me.Pol_pd.PerformLayout()
        Me.Saturation.ResumeLayout(False)
        Me.Saturation.PerformLayout()
        CType(Me.Gain_CR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB_SAVE.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Info_panel.ResumeLayout(False)
        Me.Info_panel.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.TotalTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeVal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GB_Feedback As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip_Main As System.Windows.Forms.ToolTip
    Friend WithEvents Asservissement As System.Windows.Forms.RadioButton
    Friend WithEvents manuel As System.Windows.Forms.RadioButton
    Friend WithEvents Gain_CR As System.Windows.Forms.NumericUpDown
    Friend WithEvents LG_text As System.Windows.Forms.Label
    Private WithEvents ReadWriteThread As System.ComponentModel.BackgroundWorker
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GB_SAVE As System.Windows.Forms.GroupBox
    Friend WithEvents Savebt As System.Windows.Forms.Button
    Friend WithEvents Reset_bt As System.Windows.Forms.Button
    Friend WithEvents Reset_Auto As System.Windows.Forms.CheckBox
    Friend WithEvents Scan As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents AboutUsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog2 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents vsat_pos As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents vsat_neg As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FWVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Saturation As System.Windows.Forms.GroupBox
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents Info_panel As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents Led_FB As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents Led_Signal As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalibrationToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Standard As System.Windows.Forms.RadioButton
    Friend WithEvents Ext_las As System.Windows.Forms.RadioButton
    Friend WithEvents Virt_PD As System.Windows.Forms.RadioButton
    Friend WithEvents Pol_pd As System.Windows.Forms.GroupBox
    Friend WithEvents quad_m As System.Windows.Forms.RadioButton
    Friend WithEvents quad_p As System.Windows.Forms.RadioButton
    Friend WithEvents Sens_reg As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TotalTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents start_bt As System.Windows.Forms.Button
    Friend WithEvents recordtxt As System.Windows.Forms.Label
    Friend WithEvents Records As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TimeVal As System.Windows.Forms.NumericUpDown
    Friend WithEvents LblDB As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents stopR As System.Windows.Forms.Button
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PDL_Box As System.Windows.Forms.CheckBox
    Friend WithEvents PDM_box As System.Windows.Forms.CheckBox
    Friend WithEvents TimeOutScan As System.Windows.Forms.Timer
    Friend WithEvents VPD1 As System.Windows.Forms.GroupBox
    Friend WithEvents Vol_pd1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl_volt_pd1 As System.Windows.Forms.Label
    Friend WithEvents lbl_volt_bias_mod As System.Windows.Forms.Label
    Friend WithEvents HG_pd1_INC As System.Windows.Forms.NumericUpDown
    Friend WithEvents GB_PD2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents LG_PD1_inc As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GB_PD1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LG_PD2_INC As System.Windows.Forms.NumericUpDown
    Friend WithEvents HG_PD2_INC As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents VPD2 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_volt_pd2 As System.Windows.Forms.Label
    Friend WithEvents Lbcurrent1 As System.Windows.Forms.Label
    Friend WithEvents Vol_pd2 As System.Windows.Forms.ProgressBar
    Friend WithEvents Logo As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GB_DAC As System.Windows.Forms.GroupBox
    Friend WithEvents CNA_Val As System.Windows.Forms.NumericUpDown
    Friend WithEvents CNA_val_bias As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Aut_man_button As System.Windows.Forms.CheckBox
    Private WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
End Class
