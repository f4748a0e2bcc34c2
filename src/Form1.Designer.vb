<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Grid1 = New FlexCell.Grid()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chk_ThresholdEnable = New System.Windows.Forms.CheckBox()
        Me.CheckBox_DI3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_DI2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_DI1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_DI0 = New System.Windows.Forms.CheckBox()
        Me.VScrollBar_Threshold = New System.Windows.Forms.VScrollBar()
        Me.tb_Threshold = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tb_DAC_CH2 = New System.Windows.Forms.TextBox()
        Me.tb_DAC_CH0 = New System.Windows.Forms.TextBox()
        Me.tb_DAC_CH1 = New System.Windows.Forms.TextBox()
        Me.HScrollBar_DAC_CH2 = New System.Windows.Forms.HScrollBar()
        Me.HScrollBar_DAC_CH1 = New System.Windows.Forms.HScrollBar()
        Me.HScrollBar_DAC_CH0 = New System.Windows.Forms.HScrollBar()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.tb_IntervalTotal = New System.Windows.Forms.TextBox()
        Me.tb_AD7 = New System.Windows.Forms.TextBox()
        Me.num_Interval = New System.Windows.Forms.NumericUpDown()
        Me.bt_Start = New System.Windows.Forms.Button()
        Me.CheckBox_AD7 = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tb_AD6 = New System.Windows.Forms.TextBox()
        Me.CheckBox_AD6 = New System.Windows.Forms.CheckBox()
        Me.tb_AD5 = New System.Windows.Forms.TextBox()
        Me.CheckBox_AD5 = New System.Windows.Forms.CheckBox()
        Me.tb_AD4 = New System.Windows.Forms.TextBox()
        Me.CheckBox_AD4 = New System.Windows.Forms.CheckBox()
        Me.tb_AD3 = New System.Windows.Forms.TextBox()
        Me.CheckBox_AD3 = New System.Windows.Forms.CheckBox()
        Me.tb_AD2 = New System.Windows.Forms.TextBox()
        Me.CheckBox_AD2 = New System.Windows.Forms.CheckBox()
        Me.tb_AD1 = New System.Windows.Forms.TextBox()
        Me.CheckBox_AD1 = New System.Windows.Forms.CheckBox()
        Me.tb_AD0 = New System.Windows.Forms.TextBox()
        Me.CheckBox_AD0 = New System.Windows.Forms.CheckBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.保存SToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.打印PToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.帮助LToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.FormulaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.num_MaxDotsX = New System.Windows.Forms.NumericUpDown()
        Me.TChart1 = New Steema.TeeChart.TChart()
        Me.Line1 = New Steema.TeeChart.Styles.Line()
        Me.Line2 = New Steema.TeeChart.Styles.Line()
        Me.Line3 = New Steema.TeeChart.Styles.Line()
        Me.Line4 = New Steema.TeeChart.Styles.Line()
        Me.Line5 = New Steema.TeeChart.Styles.Line()
        Me.Line6 = New Steema.TeeChart.Styles.Line()
        Me.Line7 = New Steema.TeeChart.Styles.Line()
        Me.Line8 = New Steema.TeeChart.Styles.Line()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.bt_DV6 = New System.Windows.Forms.Button()
        Me.bt_DM6 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.bt_DV5 = New System.Windows.Forms.Button()
        Me.bt_DM5 = New System.Windows.Forms.Button()
        Me.bt_DV4 = New System.Windows.Forms.Button()
        Me.bt_DM4 = New System.Windows.Forms.Button()
        Me.bt_DV3 = New System.Windows.Forms.Button()
        Me.bt_DM3 = New System.Windows.Forms.Button()
        Me.bt_DV2 = New System.Windows.Forms.Button()
        Me.bt_DM2 = New System.Windows.Forms.Button()
        Me.bt_DV1 = New System.Windows.Forms.Button()
        Me.bt_DV0 = New System.Windows.Forms.Button()
        Me.bt_DM1 = New System.Windows.Forms.Button()
        Me.bt_DM0 = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tssl_Status = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.num_Interval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.num_MaxDotsX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Grid1
        '
        Me.Grid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grid1.CheckedImage = CType(resources.GetObject("Grid1.CheckedImage"), System.Drawing.Bitmap)
        Me.Grid1.DefaultFont = New System.Drawing.Font("宋体", 9.0!)
        Me.Grid1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Grid1.GridColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Grid1.Location = New System.Drawing.Point(0, 0)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.Size = New System.Drawing.Size(556, 151)
        Me.Grid1.TabIndex = 1
        Me.Grid1.UncheckedImage = CType(resources.GetObject("Grid1.UncheckedImage"), System.Drawing.Bitmap)
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chk_ThresholdEnable)
        Me.GroupBox2.Controls.Add(Me.CheckBox_DI3)
        Me.GroupBox2.Controls.Add(Me.CheckBox_DI2)
        Me.GroupBox2.Controls.Add(Me.CheckBox_DI1)
        Me.GroupBox2.Controls.Add(Me.CheckBox_DI0)
        Me.GroupBox2.Controls.Add(Me.VScrollBar_Threshold)
        Me.GroupBox2.Controls.Add(Me.tb_Threshold)
        Me.GroupBox2.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.GroupBox2.Location = New System.Drawing.Point(12, 185)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(141, 191)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "PI"
        '
        'chk_ThresholdEnable
        '
        Me.chk_ThresholdEnable.AutoSize = True
        Me.chk_ThresholdEnable.Location = New System.Drawing.Point(10, 138)
        Me.chk_ThresholdEnable.Name = "chk_ThresholdEnable"
        Me.chk_ThresholdEnable.Size = New System.Drawing.Size(120, 16)
        Me.chk_ThresholdEnable.TabIndex = 2
        Me.chk_ThresholdEnable.Text = "Enable Threshold"
        Me.chk_ThresholdEnable.UseVisualStyleBackColor = True
        '
        'CheckBox_DI3
        '
        Me.CheckBox_DI3.AutoSize = True
        Me.CheckBox_DI3.Location = New System.Drawing.Point(82, 106)
        Me.CheckBox_DI3.Name = "CheckBox_DI3"
        Me.CheckBox_DI3.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox_DI3.TabIndex = 1
        Me.CheckBox_DI3.Text = "PI_3"
        Me.CheckBox_DI3.UseVisualStyleBackColor = True
        '
        'CheckBox_DI2
        '
        Me.CheckBox_DI2.AutoSize = True
        Me.CheckBox_DI2.Location = New System.Drawing.Point(82, 86)
        Me.CheckBox_DI2.Name = "CheckBox_DI2"
        Me.CheckBox_DI2.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox_DI2.TabIndex = 1
        Me.CheckBox_DI2.Text = "PI_2"
        Me.CheckBox_DI2.UseVisualStyleBackColor = True
        '
        'CheckBox_DI1
        '
        Me.CheckBox_DI1.AutoSize = True
        Me.CheckBox_DI1.Location = New System.Drawing.Point(82, 64)
        Me.CheckBox_DI1.Name = "CheckBox_DI1"
        Me.CheckBox_DI1.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox_DI1.TabIndex = 1
        Me.CheckBox_DI1.Text = "PI_1"
        Me.CheckBox_DI1.UseVisualStyleBackColor = True
        '
        'CheckBox_DI0
        '
        Me.CheckBox_DI0.AutoSize = True
        Me.CheckBox_DI0.Location = New System.Drawing.Point(82, 42)
        Me.CheckBox_DI0.Name = "CheckBox_DI0"
        Me.CheckBox_DI0.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox_DI0.TabIndex = 1
        Me.CheckBox_DI0.Text = "PI_0"
        Me.CheckBox_DI0.UseVisualStyleBackColor = True
        '
        'VScrollBar_Threshold
        '
        Me.VScrollBar_Threshold.LargeChange = 160
        Me.VScrollBar_Threshold.Location = New System.Drawing.Point(30, 32)
        Me.VScrollBar_Threshold.Maximum = 40960
        Me.VScrollBar_Threshold.Name = "VScrollBar_Threshold"
        Me.VScrollBar_Threshold.Size = New System.Drawing.Size(17, 95)
        Me.VScrollBar_Threshold.SmallChange = 160
        Me.VScrollBar_Threshold.TabIndex = 0
        '
        'tb_Threshold
        '
        Me.tb_Threshold.BackColor = System.Drawing.Color.Gainsboro
        Me.tb_Threshold.ForeColor = System.Drawing.Color.SaddleBrown
        Me.tb_Threshold.Location = New System.Drawing.Point(50, 158)
        Me.tb_Threshold.Name = "tb_Threshold"
        Me.tb_Threshold.ReadOnly = True
        Me.tb_Threshold.Size = New System.Drawing.Size(70, 21)
        Me.tb_Threshold.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.tb_DAC_CH2)
        Me.GroupBox1.Controls.Add(Me.tb_DAC_CH0)
        Me.GroupBox1.Controls.Add(Me.tb_DAC_CH1)
        Me.GroupBox1.Controls.Add(Me.HScrollBar_DAC_CH2)
        Me.GroupBox1.Controls.Add(Me.HScrollBar_DAC_CH1)
        Me.GroupBox1.Controls.Add(Me.HScrollBar_DAC_CH0)
        Me.GroupBox1.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.GroupBox1.Location = New System.Drawing.Point(12, 382)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(355, 109)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "DAC"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "CH2"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "CH1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "CH0"
        '
        'tb_DAC_CH2
        '
        Me.tb_DAC_CH2.BackColor = System.Drawing.Color.Gainsboro
        Me.tb_DAC_CH2.ForeColor = System.Drawing.Color.Green
        Me.tb_DAC_CH2.Location = New System.Drawing.Point(267, 77)
        Me.tb_DAC_CH2.Name = "tb_DAC_CH2"
        Me.tb_DAC_CH2.ReadOnly = True
        Me.tb_DAC_CH2.Size = New System.Drawing.Size(75, 21)
        Me.tb_DAC_CH2.TabIndex = 1
        '
        'tb_DAC_CH0
        '
        Me.tb_DAC_CH0.BackColor = System.Drawing.Color.Gainsboro
        Me.tb_DAC_CH0.ForeColor = System.Drawing.Color.Green
        Me.tb_DAC_CH0.Location = New System.Drawing.Point(267, 23)
        Me.tb_DAC_CH0.Name = "tb_DAC_CH0"
        Me.tb_DAC_CH0.ReadOnly = True
        Me.tb_DAC_CH0.Size = New System.Drawing.Size(75, 21)
        Me.tb_DAC_CH0.TabIndex = 1
        '
        'tb_DAC_CH1
        '
        Me.tb_DAC_CH1.BackColor = System.Drawing.Color.Gainsboro
        Me.tb_DAC_CH1.ForeColor = System.Drawing.Color.Green
        Me.tb_DAC_CH1.Location = New System.Drawing.Point(267, 50)
        Me.tb_DAC_CH1.Name = "tb_DAC_CH1"
        Me.tb_DAC_CH1.ReadOnly = True
        Me.tb_DAC_CH1.Size = New System.Drawing.Size(75, 21)
        Me.tb_DAC_CH1.TabIndex = 1
        '
        'HScrollBar_DAC_CH2
        '
        Me.HScrollBar_DAC_CH2.LargeChange = 160
        Me.HScrollBar_DAC_CH2.Location = New System.Drawing.Point(61, 77)
        Me.HScrollBar_DAC_CH2.Maximum = 40960
        Me.HScrollBar_DAC_CH2.Name = "HScrollBar_DAC_CH2"
        Me.HScrollBar_DAC_CH2.Size = New System.Drawing.Size(203, 17)
        Me.HScrollBar_DAC_CH2.SmallChange = 160
        Me.HScrollBar_DAC_CH2.TabIndex = 2
        '
        'HScrollBar_DAC_CH1
        '
        Me.HScrollBar_DAC_CH1.LargeChange = 1
        Me.HScrollBar_DAC_CH1.Location = New System.Drawing.Point(61, 50)
        Me.HScrollBar_DAC_CH1.Maximum = 40960
        Me.HScrollBar_DAC_CH1.Name = "HScrollBar_DAC_CH1"
        Me.HScrollBar_DAC_CH1.Size = New System.Drawing.Size(203, 17)
        Me.HScrollBar_DAC_CH1.TabIndex = 1
        '
        'HScrollBar_DAC_CH0
        '
        Me.HScrollBar_DAC_CH0.LargeChange = 1
        Me.HScrollBar_DAC_CH0.Location = New System.Drawing.Point(61, 23)
        Me.HScrollBar_DAC_CH0.Maximum = 40960
        Me.HScrollBar_DAC_CH0.Name = "HScrollBar_DAC_CH0"
        Me.HScrollBar_DAC_CH0.Size = New System.Drawing.Size(203, 17)
        Me.HScrollBar_DAC_CH0.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.tb_IntervalTotal)
        Me.GroupBox3.Controls.Add(Me.tb_AD7)
        Me.GroupBox3.Controls.Add(Me.num_Interval)
        Me.GroupBox3.Controls.Add(Me.bt_Start)
        Me.GroupBox3.Controls.Add(Me.CheckBox_AD7)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.tb_AD6)
        Me.GroupBox3.Controls.Add(Me.CheckBox_AD6)
        Me.GroupBox3.Controls.Add(Me.tb_AD5)
        Me.GroupBox3.Controls.Add(Me.CheckBox_AD5)
        Me.GroupBox3.Controls.Add(Me.tb_AD4)
        Me.GroupBox3.Controls.Add(Me.CheckBox_AD4)
        Me.GroupBox3.Controls.Add(Me.tb_AD3)
        Me.GroupBox3.Controls.Add(Me.CheckBox_AD3)
        Me.GroupBox3.Controls.Add(Me.tb_AD2)
        Me.GroupBox3.Controls.Add(Me.CheckBox_AD2)
        Me.GroupBox3.Controls.Add(Me.tb_AD1)
        Me.GroupBox3.Controls.Add(Me.CheckBox_AD1)
        Me.GroupBox3.Controls.Add(Me.tb_AD0)
        Me.GroupBox3.Controls.Add(Me.CheckBox_AD0)
        Me.GroupBox3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.GroupBox3.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(355, 164)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "AD"
        '
        'tb_IntervalTotal
        '
        Me.tb_IntervalTotal.BackColor = System.Drawing.Color.Gainsboro
        Me.tb_IntervalTotal.Location = New System.Drawing.Point(124, 137)
        Me.tb_IntervalTotal.Name = "tb_IntervalTotal"
        Me.tb_IntervalTotal.ReadOnly = True
        Me.tb_IntervalTotal.Size = New System.Drawing.Size(100, 21)
        Me.tb_IntervalTotal.TabIndex = 4
        '
        'tb_AD7
        '
        Me.tb_AD7.BackColor = System.Drawing.Color.Gainsboro
        Me.tb_AD7.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.tb_AD7.Location = New System.Drawing.Point(193, 89)
        Me.tb_AD7.Name = "tb_AD7"
        Me.tb_AD7.ReadOnly = True
        Me.tb_AD7.Size = New System.Drawing.Size(57, 21)
        Me.tb_AD7.TabIndex = 1
        '
        'num_Interval
        '
        Me.num_Interval.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "VAL_INTERVAL", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.num_Interval.Location = New System.Drawing.Point(34, 137)
        Me.num_Interval.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.num_Interval.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.num_Interval.Name = "num_Interval"
        Me.num_Interval.Size = New System.Drawing.Size(66, 21)
        Me.num_Interval.TabIndex = 8
        Me.num_Interval.Value = My.MySettings.Default.VAL_INTERVAL
        '
        'bt_Start
        '
        Me.bt_Start.Location = New System.Drawing.Point(264, 16)
        Me.bt_Start.Name = "bt_Start"
        Me.bt_Start.Size = New System.Drawing.Size(85, 135)
        Me.bt_Start.TabIndex = 9
        Me.bt_Start.Text = "Start"
        Me.bt_Start.UseVisualStyleBackColor = True
        '
        'CheckBox_AD7
        '
        Me.CheckBox_AD7.AutoSize = True
        Me.CheckBox_AD7.Checked = My.MySettings.Default.CHK_AD7
        Me.CheckBox_AD7.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "CHK_AD7", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox_AD7.Location = New System.Drawing.Point(145, 91)
        Me.CheckBox_AD7.Name = "CheckBox_AD7"
        Me.CheckBox_AD7.Size = New System.Drawing.Size(42, 16)
        Me.CheckBox_AD7.TabIndex = 7
        Me.CheckBox_AD7.Text = "AD7"
        Me.CheckBox_AD7.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(109, 142)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(11, 12)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "="
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 120)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(101, 12)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Interval（10ms）"
        '
        'tb_AD6
        '
        Me.tb_AD6.BackColor = System.Drawing.Color.Gainsboro
        Me.tb_AD6.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.tb_AD6.Location = New System.Drawing.Point(193, 67)
        Me.tb_AD6.Name = "tb_AD6"
        Me.tb_AD6.ReadOnly = True
        Me.tb_AD6.Size = New System.Drawing.Size(57, 21)
        Me.tb_AD6.TabIndex = 1
        '
        'CheckBox_AD6
        '
        Me.CheckBox_AD6.AutoSize = True
        Me.CheckBox_AD6.Checked = My.MySettings.Default.CHK_AD6
        Me.CheckBox_AD6.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "CHK_AD6", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox_AD6.Location = New System.Drawing.Point(145, 69)
        Me.CheckBox_AD6.Name = "CheckBox_AD6"
        Me.CheckBox_AD6.Size = New System.Drawing.Size(42, 16)
        Me.CheckBox_AD6.TabIndex = 6
        Me.CheckBox_AD6.Text = "AD6"
        Me.CheckBox_AD6.UseVisualStyleBackColor = True
        '
        'tb_AD5
        '
        Me.tb_AD5.BackColor = System.Drawing.Color.Gainsboro
        Me.tb_AD5.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.tb_AD5.Location = New System.Drawing.Point(193, 45)
        Me.tb_AD5.Name = "tb_AD5"
        Me.tb_AD5.ReadOnly = True
        Me.tb_AD5.Size = New System.Drawing.Size(57, 21)
        Me.tb_AD5.TabIndex = 1
        '
        'CheckBox_AD5
        '
        Me.CheckBox_AD5.AutoSize = True
        Me.CheckBox_AD5.Checked = My.MySettings.Default.CHK_AD5
        Me.CheckBox_AD5.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "CHK_AD5", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox_AD5.Location = New System.Drawing.Point(145, 47)
        Me.CheckBox_AD5.Name = "CheckBox_AD5"
        Me.CheckBox_AD5.Size = New System.Drawing.Size(42, 16)
        Me.CheckBox_AD5.TabIndex = 5
        Me.CheckBox_AD5.Text = "AD5"
        Me.CheckBox_AD5.UseVisualStyleBackColor = True
        '
        'tb_AD4
        '
        Me.tb_AD4.BackColor = System.Drawing.Color.Gainsboro
        Me.tb_AD4.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.tb_AD4.Location = New System.Drawing.Point(193, 23)
        Me.tb_AD4.Name = "tb_AD4"
        Me.tb_AD4.ReadOnly = True
        Me.tb_AD4.Size = New System.Drawing.Size(57, 21)
        Me.tb_AD4.TabIndex = 1
        '
        'CheckBox_AD4
        '
        Me.CheckBox_AD4.AutoSize = True
        Me.CheckBox_AD4.Checked = My.MySettings.Default.CHK_AD4
        Me.CheckBox_AD4.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "CHK_AD4", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox_AD4.Location = New System.Drawing.Point(145, 25)
        Me.CheckBox_AD4.Name = "CheckBox_AD4"
        Me.CheckBox_AD4.Size = New System.Drawing.Size(42, 16)
        Me.CheckBox_AD4.TabIndex = 4
        Me.CheckBox_AD4.Text = "AD4"
        Me.CheckBox_AD4.UseVisualStyleBackColor = True
        '
        'tb_AD3
        '
        Me.tb_AD3.BackColor = System.Drawing.Color.Gainsboro
        Me.tb_AD3.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.tb_AD3.Location = New System.Drawing.Point(73, 89)
        Me.tb_AD3.Name = "tb_AD3"
        Me.tb_AD3.ReadOnly = True
        Me.tb_AD3.Size = New System.Drawing.Size(57, 21)
        Me.tb_AD3.TabIndex = 1
        '
        'CheckBox_AD3
        '
        Me.CheckBox_AD3.AutoSize = True
        Me.CheckBox_AD3.Checked = My.MySettings.Default.CHK_AD3
        Me.CheckBox_AD3.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "CHK_AD3", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox_AD3.Location = New System.Drawing.Point(25, 91)
        Me.CheckBox_AD3.Name = "CheckBox_AD3"
        Me.CheckBox_AD3.Size = New System.Drawing.Size(42, 16)
        Me.CheckBox_AD3.TabIndex = 3
        Me.CheckBox_AD3.Text = "AD3"
        Me.CheckBox_AD3.UseVisualStyleBackColor = True
        '
        'tb_AD2
        '
        Me.tb_AD2.BackColor = System.Drawing.Color.Gainsboro
        Me.tb_AD2.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.tb_AD2.Location = New System.Drawing.Point(73, 67)
        Me.tb_AD2.Name = "tb_AD2"
        Me.tb_AD2.ReadOnly = True
        Me.tb_AD2.Size = New System.Drawing.Size(57, 21)
        Me.tb_AD2.TabIndex = 1
        '
        'CheckBox_AD2
        '
        Me.CheckBox_AD2.AutoSize = True
        Me.CheckBox_AD2.Checked = My.MySettings.Default.CHK_AD2
        Me.CheckBox_AD2.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "CHK_AD2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox_AD2.Location = New System.Drawing.Point(25, 69)
        Me.CheckBox_AD2.Name = "CheckBox_AD2"
        Me.CheckBox_AD2.Size = New System.Drawing.Size(42, 16)
        Me.CheckBox_AD2.TabIndex = 2
        Me.CheckBox_AD2.Text = "AD2"
        Me.CheckBox_AD2.UseVisualStyleBackColor = True
        '
        'tb_AD1
        '
        Me.tb_AD1.BackColor = System.Drawing.Color.Gainsboro
        Me.tb_AD1.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.tb_AD1.Location = New System.Drawing.Point(73, 45)
        Me.tb_AD1.Name = "tb_AD1"
        Me.tb_AD1.ReadOnly = True
        Me.tb_AD1.Size = New System.Drawing.Size(57, 21)
        Me.tb_AD1.TabIndex = 1
        '
        'CheckBox_AD1
        '
        Me.CheckBox_AD1.AutoSize = True
        Me.CheckBox_AD1.Checked = My.MySettings.Default.CHK_AD1
        Me.CheckBox_AD1.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "CHK_AD1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox_AD1.Location = New System.Drawing.Point(25, 47)
        Me.CheckBox_AD1.Name = "CheckBox_AD1"
        Me.CheckBox_AD1.Size = New System.Drawing.Size(42, 16)
        Me.CheckBox_AD1.TabIndex = 1
        Me.CheckBox_AD1.Text = "AD1"
        Me.CheckBox_AD1.UseVisualStyleBackColor = True
        '
        'tb_AD0
        '
        Me.tb_AD0.BackColor = System.Drawing.Color.Gainsboro
        Me.tb_AD0.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.tb_AD0.Location = New System.Drawing.Point(73, 23)
        Me.tb_AD0.Name = "tb_AD0"
        Me.tb_AD0.ReadOnly = True
        Me.tb_AD0.Size = New System.Drawing.Size(57, 21)
        Me.tb_AD0.TabIndex = 1
        '
        'CheckBox_AD0
        '
        Me.CheckBox_AD0.AutoSize = True
        Me.CheckBox_AD0.Checked = My.MySettings.Default.CHK_AD0
        Me.CheckBox_AD0.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "CHK_AD0", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox_AD0.Location = New System.Drawing.Point(25, 25)
        Me.CheckBox_AD0.Name = "CheckBox_AD0"
        Me.CheckBox_AD0.Size = New System.Drawing.Size(42, 16)
        Me.CheckBox_AD0.TabIndex = 0
        Me.CheckBox_AD0.Text = "AD0"
        Me.CheckBox_AD0.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(373, 12)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ToolStrip1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Grid1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.num_MaxDotsX)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TChart1)
        Me.SplitContainer1.Size = New System.Drawing.Size(595, 479)
        Me.SplitContainer1.SplitterDistance = 154
        Me.SplitContainer1.TabIndex = 4
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Right
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.保存SToolStripButton, Me.打印PToolStripButton, Me.toolStripSeparator, Me.帮助LToolStripButton, Me.FormulaToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(559, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(36, 154)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        '保存SToolStripButton
        '
        Me.保存SToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.保存SToolStripButton.Image = CType(resources.GetObject("保存SToolStripButton.Image"), System.Drawing.Image)
        Me.保存SToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.保存SToolStripButton.Name = "保存SToolStripButton"
        Me.保存SToolStripButton.Size = New System.Drawing.Size(34, 20)
        Me.保存SToolStripButton.Text = "保存(&S)"
        '
        '打印PToolStripButton
        '
        Me.打印PToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.打印PToolStripButton.Image = CType(resources.GetObject("打印PToolStripButton.Image"), System.Drawing.Image)
        Me.打印PToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.打印PToolStripButton.Name = "打印PToolStripButton"
        Me.打印PToolStripButton.Size = New System.Drawing.Size(34, 20)
        Me.打印PToolStripButton.Text = "打印(&P)"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(34, 6)
        '
        '帮助LToolStripButton
        '
        Me.帮助LToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.帮助LToolStripButton.Image = CType(resources.GetObject("帮助LToolStripButton.Image"), System.Drawing.Image)
        Me.帮助LToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.帮助LToolStripButton.Name = "帮助LToolStripButton"
        Me.帮助LToolStripButton.Size = New System.Drawing.Size(34, 20)
        Me.帮助LToolStripButton.Text = "关于(&L)"
        '
        'FormulaToolStripButton
        '
        Me.FormulaToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FormulaToolStripButton.Image = CType(resources.GetObject("FormulaToolStripButton.Image"), System.Drawing.Image)
        Me.FormulaToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FormulaToolStripButton.Name = "FormulaToolStripButton"
        Me.FormulaToolStripButton.Size = New System.Drawing.Size(34, 20)
        Me.FormulaToolStripButton.Text = "Formula"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(380, 303)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(119, 12)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Max Dots Per Screen"
        '
        'num_MaxDotsX
        '
        Me.num_MaxDotsX.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "VAL_MAXDOTSX", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.num_MaxDotsX.Location = New System.Drawing.Point(505, 298)
        Me.num_MaxDotsX.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.num_MaxDotsX.Name = "num_MaxDotsX"
        Me.num_MaxDotsX.Size = New System.Drawing.Size(87, 21)
        Me.num_MaxDotsX.TabIndex = 1
        Me.num_MaxDotsX.Value = My.MySettings.Default.VAL_MAXDOTSX
        '
        'TChart1
        '
        Me.TChart1.Aspect.View3D = False
        Me.TChart1.Axes.Bottom.Labels.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Axes.Bottom.Labels.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Axes.Bottom.Labels.Bevel.StringColorOne = "FFFFFFFF"
        Me.TChart1.Axes.Bottom.Labels.Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Axes.Bottom.Title.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Axes.Bottom.Title.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Axes.Bottom.Title.Bevel.StringColorOne = "FFFFFFFF"
        Me.TChart1.Axes.Bottom.Title.Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Axes.Depth.Labels.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Axes.Depth.Labels.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Axes.Depth.Labels.Bevel.StringColorOne = "FFFFFFFF"
        Me.TChart1.Axes.Depth.Labels.Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Axes.Depth.LabelsAsSeriesTitles = True
        Me.TChart1.Axes.Depth.Title.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Axes.Depth.Title.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Axes.Depth.Title.Bevel.StringColorOne = "FFFFFFFF"
        Me.TChart1.Axes.Depth.Title.Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Axes.DepthTop.Labels.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Axes.DepthTop.Labels.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Axes.DepthTop.Labels.Bevel.StringColorOne = "FFFFFFFF"
        Me.TChart1.Axes.DepthTop.Labels.Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Axes.DepthTop.LabelsAsSeriesTitles = True
        Me.TChart1.Axes.DepthTop.Title.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Axes.DepthTop.Title.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Axes.DepthTop.Title.Bevel.StringColorOne = "FFFFFFFF"
        Me.TChart1.Axes.DepthTop.Title.Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Axes.Left.Automatic = False
        Me.TChart1.Axes.Left.AutomaticMaximum = False
        Me.TChart1.Axes.Left.AutomaticMinimum = False
        Me.TChart1.Axes.Left.Labels.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Axes.Left.Labels.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Axes.Left.Labels.Bevel.StringColorOne = "FFFFFFFF"
        Me.TChart1.Axes.Left.Labels.Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Axes.Left.Maximum = 4.1R
        Me.TChart1.Axes.Left.MaximumOffset = 1
        Me.TChart1.Axes.Left.Minimum = 0.0R
        Me.TChart1.Axes.Left.MinimumOffset = 1
        Me.TChart1.Axes.Left.Title.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Axes.Left.Title.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Axes.Left.Title.Bevel.StringColorOne = "FFFFFFFF"
        Me.TChart1.Axes.Left.Title.Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Axes.Right.Labels.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Axes.Right.Labels.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Axes.Right.Labels.Bevel.StringColorOne = "FFFFFFFF"
        Me.TChart1.Axes.Right.Labels.Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Axes.Right.Title.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Axes.Right.Title.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Axes.Right.Title.Bevel.StringColorOne = "FFFFFFFF"
        Me.TChart1.Axes.Right.Title.Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Axes.Top.Labels.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Axes.Top.Labels.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Axes.Top.Labels.Bevel.StringColorOne = "FFFFFFFF"
        Me.TChart1.Axes.Top.Labels.Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Axes.Top.Title.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Axes.Top.Title.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Axes.Top.Title.Bevel.StringColorOne = "FFFFFFFF"
        Me.TChart1.Axes.Top.Title.Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Footer.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Footer.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Footer.Bevel.StringColorOne = "FFFFFFFF"
        Me.TChart1.Footer.Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Header.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Header.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Header.Bevel.StringColorOne = "FFFFFFFF"
        Me.TChart1.Header.Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Header.Visible = False
        Me.TChart1.Legend.Alignment = Steema.TeeChart.LegendAlignments.Top
        Me.TChart1.Legend.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Legend.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Legend.Bevel.StringColorOne = "FFFFFFFF"
        Me.TChart1.Legend.Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Legend.LegendStyle = Steema.TeeChart.LegendStyles.Series
        Me.TChart1.Legend.Pen.Width = 0
        Me.TChart1.Legend.Shadow.Visible = False
        Me.TChart1.Legend.Symbol.Width = 80
        Me.TChart1.Legend.TextSymbolGap = 0
        Me.TChart1.Legend.Title.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Legend.Title.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Legend.Title.Bevel.StringColorOne = "FFFFFFFF"
        Me.TChart1.Legend.Title.Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Legend.TopLeftPos = 0
        Me.TChart1.Legend.Transparent = True
        Me.TChart1.Location = New System.Drawing.Point(0, 0)
        Me.TChart1.Name = "TChart1"
        Me.TChart1.Panel.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Panel.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Panel.Bevel.StringColorOne = "FFFFFFFF"
        Me.TChart1.Panel.Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Panel.Brush.Gradient.Visible = False
        Me.TChart1.Series.Add(Me.Line1)
        Me.TChart1.Series.Add(Me.Line2)
        Me.TChart1.Series.Add(Me.Line3)
        Me.TChart1.Series.Add(Me.Line4)
        Me.TChart1.Series.Add(Me.Line5)
        Me.TChart1.Series.Add(Me.Line6)
        Me.TChart1.Series.Add(Me.Line7)
        Me.TChart1.Series.Add(Me.Line8)
        Me.TChart1.Size = New System.Drawing.Size(595, 293)
        Me.TChart1.SubFooter.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.SubFooter.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.SubFooter.Bevel.StringColorOne = "FFFFFFFF"
        Me.TChart1.SubFooter.Bevel.StringColorTwo = "FF808080"
        Me.TChart1.SubHeader.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.SubHeader.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.SubHeader.Bevel.StringColorOne = "FFFFFFFF"
        Me.TChart1.SubHeader.Bevel.StringColorTwo = "FF808080"
        Me.TChart1.TabIndex = 0
        Me.TChart1.Walls.Back.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Walls.Back.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Walls.Back.Bevel.StringColorOne = "FFFFFFFF"
        Me.TChart1.Walls.Back.Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Walls.Back.Visible = False
        Me.TChart1.Walls.Bottom.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Walls.Bottom.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Walls.Bottom.Bevel.StringColorOne = "FFFFFFFF"
        Me.TChart1.Walls.Bottom.Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Walls.Bottom.Visible = False
        Me.TChart1.Walls.Left.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Walls.Left.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Walls.Left.Bevel.StringColorOne = "FFFFFFFF"
        Me.TChart1.Walls.Left.Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Walls.Right.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TChart1.Walls.Right.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TChart1.Walls.Right.Bevel.StringColorOne = "FFFFFFFF"
        Me.TChart1.Walls.Right.Bevel.StringColorTwo = "FF808080"
        Me.TChart1.Walls.Visible = False
        '
        'Line1
        '
        Me.Line1.Brush.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line1.ColorEach = False
        Me.Line1.LinePen.Color = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.Line1.Marks.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line1.Marks.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line1.Marks.Bevel.StringColorOne = "FFFFFFFF"
        Me.Line1.Marks.Bevel.StringColorTwo = "FF808080"
        Me.Line1.Marks.Symbol.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line1.Marks.Symbol.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line1.Marks.Symbol.Bevel.StringColorOne = "FFFFFFFF"
        Me.Line1.Marks.Symbol.Bevel.StringColorTwo = "FF808080"
        Me.Line1.Pointer.Brush.Gradient.Transparency = 100
        Me.Line1.Title = "AD0"
        Me.Line1.XValues.DataMember = "X"
        Me.Line1.XValues.Order = Steema.TeeChart.Styles.ValueListOrder.Ascending
        Me.Line1.YValues.DataMember = "Y"
        '
        'Line2
        '
        Me.Line2.Brush.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line2.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line2.ColorEach = False
        Me.Line2.LinePen.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.Line2.Marks.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line2.Marks.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line2.Marks.Bevel.StringColorOne = "FFFFFFFF"
        Me.Line2.Marks.Bevel.StringColorTwo = "FF808080"
        Me.Line2.Marks.Symbol.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line2.Marks.Symbol.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line2.Marks.Symbol.Bevel.StringColorOne = "FFFFFFFF"
        Me.Line2.Marks.Symbol.Bevel.StringColorTwo = "FF808080"
        Me.Line2.Pointer.Brush.Gradient.Transparency = 100
        Me.Line2.Title = "AD1"
        Me.Line2.XValues.DataMember = "X"
        Me.Line2.XValues.Order = Steema.TeeChart.Styles.ValueListOrder.Ascending
        Me.Line2.YValues.DataMember = "Y"
        '
        'Line3
        '
        Me.Line3.Brush.Color = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line3.Color = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line3.ColorEach = False
        Me.Line3.LinePen.Color = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(12, Byte), Integer))
        Me.Line3.Marks.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line3.Marks.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line3.Marks.Bevel.StringColorOne = "FFFFFFFF"
        Me.Line3.Marks.Bevel.StringColorTwo = "FF808080"
        Me.Line3.Marks.Symbol.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line3.Marks.Symbol.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line3.Marks.Symbol.Bevel.StringColorOne = "FFFFFFFF"
        Me.Line3.Marks.Symbol.Bevel.StringColorTwo = "FF808080"
        Me.Line3.Pointer.Brush.Gradient.Transparency = 100
        Me.Line3.Title = "AD2"
        Me.Line3.XValues.DataMember = "X"
        Me.Line3.XValues.Order = Steema.TeeChart.Styles.ValueListOrder.Ascending
        Me.Line3.YValues.DataMember = "Y"
        '
        'Line4
        '
        Me.Line4.Brush.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line4.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line4.ColorEach = False
        Me.Line4.LinePen.Color = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(101, Byte), Integer))
        Me.Line4.Marks.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line4.Marks.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line4.Marks.Bevel.StringColorOne = "FFFFFFFF"
        Me.Line4.Marks.Bevel.StringColorTwo = "FF808080"
        Me.Line4.Marks.Symbol.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line4.Marks.Symbol.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line4.Marks.Symbol.Bevel.StringColorOne = "FFFFFFFF"
        Me.Line4.Marks.Symbol.Bevel.StringColorTwo = "FF808080"
        Me.Line4.Pointer.Brush.Gradient.Transparency = 100
        Me.Line4.Title = "AD3"
        Me.Line4.XValues.DataMember = "X"
        Me.Line4.XValues.Order = Steema.TeeChart.Styles.ValueListOrder.Ascending
        Me.Line4.YValues.DataMember = "Y"
        '
        'Line5
        '
        Me.Line5.Brush.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line5.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line5.ColorEach = False
        Me.Line5.LinePen.Color = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Line5.Marks.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line5.Marks.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line5.Marks.Bevel.StringColorOne = "FFFFFFFF"
        Me.Line5.Marks.Bevel.StringColorTwo = "FF808080"
        Me.Line5.Marks.Symbol.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line5.Marks.Symbol.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line5.Marks.Symbol.Bevel.StringColorOne = "FFFFFFFF"
        Me.Line5.Marks.Symbol.Bevel.StringColorTwo = "FF808080"
        Me.Line5.Pointer.Brush.Gradient.Transparency = 100
        Me.Line5.Title = "AD4"
        Me.Line5.XValues.DataMember = "X"
        Me.Line5.XValues.Order = Steema.TeeChart.Styles.ValueListOrder.Ascending
        Me.Line5.YValues.DataMember = "Y"
        '
        'Line6
        '
        Me.Line6.Brush.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line6.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line6.ColorEach = False
        Me.Line6.LinePen.Color = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.Line6.Marks.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line6.Marks.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line6.Marks.Bevel.StringColorOne = "FFFFFFFF"
        Me.Line6.Marks.Bevel.StringColorTwo = "FF808080"
        Me.Line6.Marks.Symbol.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line6.Marks.Symbol.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line6.Marks.Symbol.Bevel.StringColorOne = "FFFFFFFF"
        Me.Line6.Marks.Symbol.Bevel.StringColorTwo = "FF808080"
        Me.Line6.Pointer.Brush.Gradient.Transparency = 100
        Me.Line6.Title = "AD5"
        Me.Line6.XValues.DataMember = "X"
        Me.Line6.XValues.Order = Steema.TeeChart.Styles.ValueListOrder.Ascending
        Me.Line6.YValues.DataMember = "Y"
        '
        'Line7
        '
        Me.Line7.Brush.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line7.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line7.ColorEach = False
        Me.Line7.LinePen.Color = System.Drawing.Color.FromArgb(CType(CType(107, Byte), Integer), CType(CType(5, Byte), Integer), CType(CType(8, Byte), Integer))
        Me.Line7.Marks.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line7.Marks.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line7.Marks.Bevel.StringColorOne = "FFFFFFFF"
        Me.Line7.Marks.Bevel.StringColorTwo = "FF808080"
        Me.Line7.Marks.Symbol.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line7.Marks.Symbol.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line7.Marks.Symbol.Bevel.StringColorOne = "FFFFFFFF"
        Me.Line7.Marks.Symbol.Bevel.StringColorTwo = "FF808080"
        Me.Line7.Pointer.Brush.Gradient.Transparency = 100
        Me.Line7.Title = "AD6"
        Me.Line7.XValues.DataMember = "X"
        Me.Line7.XValues.Order = Steema.TeeChart.Styles.ValueListOrder.Ascending
        Me.Line7.YValues.DataMember = "Y"
        '
        'Line8
        '
        Me.Line8.Brush.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line8.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Line8.ColorEach = False
        Me.Line8.LinePen.Color = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.Line8.Marks.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line8.Marks.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line8.Marks.Bevel.StringColorOne = "FFFFFFFF"
        Me.Line8.Marks.Bevel.StringColorTwo = "FF808080"
        Me.Line8.Marks.Symbol.Bevel.ColorOne = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line8.Marks.Symbol.Bevel.ColorTwo = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line8.Marks.Symbol.Bevel.StringColorOne = "FFFFFFFF"
        Me.Line8.Marks.Symbol.Bevel.StringColorTwo = "FF808080"
        Me.Line8.Pointer.Brush.Gradient.Transparency = 100
        Me.Line8.Title = "AD7"
        Me.Line8.XValues.DataMember = "X"
        Me.Line8.XValues.Order = Steema.TeeChart.Styles.ValueListOrder.Ascending
        Me.Line8.YValues.DataMember = "Y"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.bt_DV6)
        Me.GroupBox5.Controls.Add(Me.bt_DM6)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.bt_DV5)
        Me.GroupBox5.Controls.Add(Me.bt_DM5)
        Me.GroupBox5.Controls.Add(Me.bt_DV4)
        Me.GroupBox5.Controls.Add(Me.bt_DM4)
        Me.GroupBox5.Controls.Add(Me.bt_DV3)
        Me.GroupBox5.Controls.Add(Me.bt_DM3)
        Me.GroupBox5.Controls.Add(Me.bt_DV2)
        Me.GroupBox5.Controls.Add(Me.bt_DM2)
        Me.GroupBox5.Controls.Add(Me.bt_DV1)
        Me.GroupBox5.Controls.Add(Me.bt_DV0)
        Me.GroupBox5.Controls.Add(Me.bt_DM1)
        Me.GroupBox5.Controls.Add(Me.bt_DM0)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Black
        Me.GroupBox5.Location = New System.Drawing.Point(159, 185)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(208, 191)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Px"
        '
        'bt_DV6
        '
        Me.bt_DV6.BackColor = System.Drawing.Color.Azure
        Me.bt_DV6.Location = New System.Drawing.Point(107, 157)
        Me.bt_DV6.Name = "bt_DV6"
        Me.bt_DV6.Size = New System.Drawing.Size(86, 23)
        Me.bt_DV6.TabIndex = 13
        Me.bt_DV6.Tag = "6"
        Me.bt_DV6.Text = "LOW"
        Me.bt_DV6.UseVisualStyleBackColor = False
        '
        'bt_DM6
        '
        Me.bt_DM6.Location = New System.Drawing.Point(50, 157)
        Me.bt_DM6.Name = "bt_DM6"
        Me.bt_DM6.Size = New System.Drawing.Size(50, 23)
        Me.bt_DM6.TabIndex = 12
        Me.bt_DM6.Tag = "6"
        Me.bt_DM6.Text = "IN"
        Me.bt_DM6.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label12.Location = New System.Drawing.Point(19, 162)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(17, 12)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "P6"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label11.Location = New System.Drawing.Point(19, 139)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(17, 12)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "P5"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label10.Location = New System.Drawing.Point(19, 116)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(17, 12)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "P4"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label9.Location = New System.Drawing.Point(19, 93)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 12)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "P3"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label8.Location = New System.Drawing.Point(19, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 12)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "P2"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label7.Location = New System.Drawing.Point(19, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(17, 12)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "P1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label5.Location = New System.Drawing.Point(19, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 12)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "P0"
        '
        'bt_DV5
        '
        Me.bt_DV5.BackColor = System.Drawing.Color.Azure
        Me.bt_DV5.Location = New System.Drawing.Point(107, 134)
        Me.bt_DV5.Name = "bt_DV5"
        Me.bt_DV5.Size = New System.Drawing.Size(86, 23)
        Me.bt_DV5.TabIndex = 11
        Me.bt_DV5.Tag = "5"
        Me.bt_DV5.Text = "LOW"
        Me.bt_DV5.UseVisualStyleBackColor = False
        '
        'bt_DM5
        '
        Me.bt_DM5.Location = New System.Drawing.Point(50, 134)
        Me.bt_DM5.Name = "bt_DM5"
        Me.bt_DM5.Size = New System.Drawing.Size(50, 23)
        Me.bt_DM5.TabIndex = 10
        Me.bt_DM5.Tag = "5"
        Me.bt_DM5.Text = "IN"
        Me.bt_DM5.UseVisualStyleBackColor = True
        '
        'bt_DV4
        '
        Me.bt_DV4.BackColor = System.Drawing.Color.Azure
        Me.bt_DV4.Location = New System.Drawing.Point(107, 111)
        Me.bt_DV4.Name = "bt_DV4"
        Me.bt_DV4.Size = New System.Drawing.Size(86, 23)
        Me.bt_DV4.TabIndex = 9
        Me.bt_DV4.Tag = "4"
        Me.bt_DV4.Text = "HIGH"
        Me.bt_DV4.UseVisualStyleBackColor = False
        '
        'bt_DM4
        '
        Me.bt_DM4.Location = New System.Drawing.Point(50, 111)
        Me.bt_DM4.Name = "bt_DM4"
        Me.bt_DM4.Size = New System.Drawing.Size(50, 23)
        Me.bt_DM4.TabIndex = 8
        Me.bt_DM4.Tag = "4"
        Me.bt_DM4.Text = "IN"
        Me.bt_DM4.UseVisualStyleBackColor = True
        '
        'bt_DV3
        '
        Me.bt_DV3.BackColor = System.Drawing.Color.Azure
        Me.bt_DV3.Location = New System.Drawing.Point(107, 88)
        Me.bt_DV3.Name = "bt_DV3"
        Me.bt_DV3.Size = New System.Drawing.Size(86, 23)
        Me.bt_DV3.TabIndex = 7
        Me.bt_DV3.Tag = "3"
        Me.bt_DV3.Text = "HIGH"
        Me.bt_DV3.UseVisualStyleBackColor = False
        '
        'bt_DM3
        '
        Me.bt_DM3.Location = New System.Drawing.Point(50, 88)
        Me.bt_DM3.Name = "bt_DM3"
        Me.bt_DM3.Size = New System.Drawing.Size(50, 23)
        Me.bt_DM3.TabIndex = 6
        Me.bt_DM3.Tag = "3"
        Me.bt_DM3.Text = "IN"
        Me.bt_DM3.UseVisualStyleBackColor = True
        '
        'bt_DV2
        '
        Me.bt_DV2.BackColor = System.Drawing.Color.Azure
        Me.bt_DV2.Location = New System.Drawing.Point(107, 65)
        Me.bt_DV2.Name = "bt_DV2"
        Me.bt_DV2.Size = New System.Drawing.Size(86, 23)
        Me.bt_DV2.TabIndex = 5
        Me.bt_DV2.Tag = "2"
        Me.bt_DV2.Text = "HIGH"
        Me.bt_DV2.UseVisualStyleBackColor = False
        '
        'bt_DM2
        '
        Me.bt_DM2.Location = New System.Drawing.Point(50, 65)
        Me.bt_DM2.Name = "bt_DM2"
        Me.bt_DM2.Size = New System.Drawing.Size(50, 23)
        Me.bt_DM2.TabIndex = 4
        Me.bt_DM2.Tag = "2"
        Me.bt_DM2.Text = "IN"
        Me.bt_DM2.UseVisualStyleBackColor = True
        '
        'bt_DV1
        '
        Me.bt_DV1.BackColor = System.Drawing.Color.Azure
        Me.bt_DV1.Enabled = False
        Me.bt_DV1.Location = New System.Drawing.Point(107, 42)
        Me.bt_DV1.Name = "bt_DV1"
        Me.bt_DV1.Size = New System.Drawing.Size(86, 23)
        Me.bt_DV1.TabIndex = 3
        Me.bt_DV1.Tag = "1"
        Me.bt_DV1.Text = "HIGH"
        Me.bt_DV1.UseVisualStyleBackColor = False
        '
        'bt_DV0
        '
        Me.bt_DV0.BackColor = System.Drawing.Color.Azure
        Me.bt_DV0.Enabled = False
        Me.bt_DV0.Location = New System.Drawing.Point(107, 19)
        Me.bt_DV0.Name = "bt_DV0"
        Me.bt_DV0.Size = New System.Drawing.Size(86, 23)
        Me.bt_DV0.TabIndex = 1
        Me.bt_DV0.Tag = "0"
        Me.bt_DV0.Text = "HIGH"
        Me.bt_DV0.UseVisualStyleBackColor = False
        '
        'bt_DM1
        '
        Me.bt_DM1.Enabled = False
        Me.bt_DM1.Location = New System.Drawing.Point(50, 42)
        Me.bt_DM1.Name = "bt_DM1"
        Me.bt_DM1.Size = New System.Drawing.Size(50, 23)
        Me.bt_DM1.TabIndex = 2
        Me.bt_DM1.Tag = "1"
        Me.bt_DM1.Text = "IN"
        Me.bt_DM1.UseVisualStyleBackColor = True
        '
        'bt_DM0
        '
        Me.bt_DM0.Enabled = False
        Me.bt_DM0.Location = New System.Drawing.Point(50, 19)
        Me.bt_DM0.Name = "bt_DM0"
        Me.bt_DM0.Size = New System.Drawing.Size(50, 23)
        Me.bt_DM0.TabIndex = 0
        Me.bt_DM0.Tag = "0"
        Me.bt_DM0.Text = "IN"
        Me.bt_DM0.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssl_Status})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 493)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(979, 22)
        Me.StatusStrip1.TabIndex = 5
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tssl_Status
        '
        Me.tssl_Status.Name = "tssl_Status"
        Me.tssl_Status.Size = New System.Drawing.Size(964, 17)
        Me.tssl_Status.Spring = True
        Me.tssl_Status.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(979, 515)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Name = "Form1"
        Me.Text = "DAQ-1000"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.num_Interval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.num_MaxDotsX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Grid1 As FlexCell.Grid
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_DI3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_DI2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_DI1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_DI0 As System.Windows.Forms.CheckBox
    Friend WithEvents VScrollBar_Threshold As System.Windows.Forms.VScrollBar
    Friend WithEvents tb_Threshold As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb_DAC_CH2 As System.Windows.Forms.TextBox
    Friend WithEvents tb_DAC_CH1 As System.Windows.Forms.TextBox
    Friend WithEvents HScrollBar_DAC_CH2 As System.Windows.Forms.HScrollBar
    Friend WithEvents HScrollBar_DAC_CH1 As System.Windows.Forms.HScrollBar
    Friend WithEvents HScrollBar_DAC_CH0 As System.Windows.Forms.HScrollBar
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents tb_AD7 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_AD7 As System.Windows.Forms.CheckBox
    Friend WithEvents tb_AD6 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_AD6 As System.Windows.Forms.CheckBox
    Friend WithEvents tb_AD5 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_AD5 As System.Windows.Forms.CheckBox
    Friend WithEvents tb_AD4 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_AD4 As System.Windows.Forms.CheckBox
    Friend WithEvents tb_AD3 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_AD3 As System.Windows.Forms.CheckBox
    Friend WithEvents tb_AD2 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_AD2 As System.Windows.Forms.CheckBox
    Friend WithEvents tb_AD1 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_AD1 As System.Windows.Forms.CheckBox
    Friend WithEvents tb_AD0 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_AD0 As System.Windows.Forms.CheckBox
    Friend WithEvents num_Interval As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents bt_Start As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents bt_DV6 As System.Windows.Forms.Button
    Friend WithEvents bt_DM6 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents bt_DV5 As System.Windows.Forms.Button
    Friend WithEvents bt_DM5 As System.Windows.Forms.Button
    Friend WithEvents bt_DV4 As System.Windows.Forms.Button
    Friend WithEvents bt_DM4 As System.Windows.Forms.Button
    Friend WithEvents bt_DV3 As System.Windows.Forms.Button
    Friend WithEvents bt_DM3 As System.Windows.Forms.Button
    Friend WithEvents bt_DV2 As System.Windows.Forms.Button
    Friend WithEvents bt_DM2 As System.Windows.Forms.Button
    Friend WithEvents bt_DV1 As System.Windows.Forms.Button
    Friend WithEvents bt_DV0 As System.Windows.Forms.Button
    Friend WithEvents bt_DM1 As System.Windows.Forms.Button
    Friend WithEvents bt_DM0 As System.Windows.Forms.Button
    Friend WithEvents tb_DAC_CH0 As System.Windows.Forms.TextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tssl_Status As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents 保存SToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents 打印PToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 帮助LToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FormulaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents tb_IntervalTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chk_ThresholdEnable As System.Windows.Forms.CheckBox
    Friend WithEvents TChart1 As Steema.TeeChart.TChart
    Friend WithEvents Line1 As Steema.TeeChart.Styles.Line
    Friend WithEvents Line2 As Steema.TeeChart.Styles.Line
    Friend WithEvents Line3 As Steema.TeeChart.Styles.Line
    Friend WithEvents Line4 As Steema.TeeChart.Styles.Line
    Friend WithEvents Line5 As Steema.TeeChart.Styles.Line
    Friend WithEvents Line6 As Steema.TeeChart.Styles.Line
    Friend WithEvents Line7 As Steema.TeeChart.Styles.Line
    Friend WithEvents Line8 As Steema.TeeChart.Styles.Line
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents num_MaxDotsX As System.Windows.Forms.NumericUpDown

End Class
