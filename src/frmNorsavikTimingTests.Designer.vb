<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNorsavikTimingTests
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNorsavikTimingTests))
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.lblFirstTimeReadWarn = New System.Windows.Forms.Label()
        Me.optQuickTest = New System.Windows.Forms.RadioButton()
        Me.optRegularTest = New System.Windows.Forms.RadioButton()
        Me.optFullTest = New System.Windows.Forms.RadioButton()
        Me.chartWrite = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblWriteMin = New System.Windows.Forms.Label()
        Me.lblWriteMax = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblWriteAvg = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblCalcAvg = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblCalcMax = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblCalcMin = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chartCalc = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.lblReadAvg = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblReadMax = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblReadMin = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.chartRead = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.cmdTest = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.chartWrite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chartCalc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chartRead, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFirstTimeReadWarn
        '
        Me.lblFirstTimeReadWarn.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirstTimeReadWarn.Location = New System.Drawing.Point(5, 5)
        Me.lblFirstTimeReadWarn.Name = "lblFirstTimeReadWarn"
        Me.lblFirstTimeReadWarn.Size = New System.Drawing.Size(489, 63)
        Me.lblFirstTimeReadWarn.TabIndex = 10
        Me.lblFirstTimeReadWarn.Text = "Select appropriate test to run, then click ""Start Test""." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "P" &
    "ress [Esc] to cancel test."
        Me.lblFirstTimeReadWarn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'optQuickTest
        '
        Me.optQuickTest.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQuickTest.Location = New System.Drawing.Point(8, 71)
        Me.optQuickTest.Name = "optQuickTest"
        Me.optQuickTest.Size = New System.Drawing.Size(486, 24)
        Me.optQuickTest.TabIndex = 11
        Me.optQuickTest.TabStop = True
        Me.optQuickTest.Text = "Quick Test: Write operating conditions registers, read Control/Misc registers."
        Me.ToolTip1.SetToolTip(Me.optQuickTest, "Write times are usually around 25-35 ms. Read times are usually around 15-20 ms.")
        Me.optQuickTest.UseVisualStyleBackColor = True
        '
        'optRegularTest
        '
        Me.optRegularTest.Checked = True
        Me.optRegularTest.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRegularTest.Location = New System.Drawing.Point(8, 101)
        Me.optRegularTest.Name = "optRegularTest"
        Me.optRegularTest.Size = New System.Drawing.Size(486, 41)
        Me.optRegularTest.TabIndex = 12
        Me.optRegularTest.TabStop = True
        Me.optRegularTest.Text = "Regular Test: Write all input registers. Read relevant LS Error/Load/Flow array, " & _
    "Cylinders, and Throws output registers."
        Me.ToolTip1.SetToolTip(Me.optRegularTest, resources.GetString("optRegularTest.ToolTip"))
        Me.optRegularTest.UseVisualStyleBackColor = True
        '
        'optFullTest
        '
        Me.optFullTest.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFullTest.Location = New System.Drawing.Point(8, 148)
        Me.optFullTest.Name = "optFullTest"
        Me.optFullTest.Size = New System.Drawing.Size(486, 41)
        Me.optFullTest.TabIndex = 13
        Me.optFullTest.TabStop = True
        Me.optFullTest.Text = "Full Test: Write all input registers, read all output registers."
        Me.ToolTip1.SetToolTip(Me.optFullTest, "Write times are usually around 70-80 ms. Read times are usually around 450-500 ms" & _
        ".")
        Me.optFullTest.UseVisualStyleBackColor = True
        '
        'chartWrite
        '
        ChartArea1.AxisX.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea1.AxisY.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea1.AxisY.Interval = 20.0R
        ChartArea1.AxisY.LabelAutoFitMinFontSize = 10
        ChartArea1.AxisY.Maximum = 200.0R
        ChartArea1.AxisY.Minimum = 0.0R
        ChartArea1.AxisY2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea1.AxisY2.Interval = 20.0R
        ChartArea1.AxisY2.Maximum = 200.0R
        ChartArea1.AxisY2.Minimum = 0.0R
        ChartArea1.Name = "ChartArea1"
        Me.chartWrite.ChartAreas.Add(ChartArea1)
        Legend1.Enabled = False
        Legend1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend1.IsTextAutoFit = False
        Legend1.Name = "Legend1"
        Me.chartWrite.Legends.Add(Legend1)
        Me.chartWrite.Location = New System.Drawing.Point(8, 236)
        Me.chartWrite.Name = "chartWrite"
        Series1.BorderWidth = 3
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.Color = System.Drawing.Color.Blue
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.chartWrite.Series.Add(Series1)
        Me.chartWrite.Size = New System.Drawing.Size(232, 169)
        Me.chartWrite.TabIndex = 14
        Me.chartWrite.Text = "chartPs"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 209)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(232, 24)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Write Input Registers (ms)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 410)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 21)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Minimum Time:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblWriteMin
        '
        Me.lblWriteMin.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWriteMin.Location = New System.Drawing.Point(121, 410)
        Me.lblWriteMin.Name = "lblWriteMin"
        Me.lblWriteMin.Size = New System.Drawing.Size(107, 21)
        Me.lblWriteMin.TabIndex = 17
        '
        'lblWriteMax
        '
        Me.lblWriteMax.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWriteMax.Location = New System.Drawing.Point(121, 437)
        Me.lblWriteMax.Name = "lblWriteMax"
        Me.lblWriteMax.Size = New System.Drawing.Size(107, 21)
        Me.lblWriteMax.TabIndex = 19
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 437)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 21)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Maximum Time:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblWriteAvg
        '
        Me.lblWriteAvg.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWriteAvg.Location = New System.Drawing.Point(121, 463)
        Me.lblWriteAvg.Name = "lblWriteAvg"
        Me.lblWriteAvg.Size = New System.Drawing.Size(107, 21)
        Me.lblWriteAvg.TabIndex = 21
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 463)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(107, 21)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Average Time:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCalcAvg
        '
        Me.lblCalcAvg.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalcAvg.Location = New System.Drawing.Point(375, 463)
        Me.lblCalcAvg.Name = "lblCalcAvg"
        Me.lblCalcAvg.Size = New System.Drawing.Size(107, 21)
        Me.lblCalcAvg.TabIndex = 29
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(262, 463)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(107, 21)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "Average Time:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCalcMax
        '
        Me.lblCalcMax.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalcMax.Location = New System.Drawing.Point(375, 437)
        Me.lblCalcMax.Name = "lblCalcMax"
        Me.lblCalcMax.Size = New System.Drawing.Size(107, 21)
        Me.lblCalcMax.TabIndex = 27
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(262, 437)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(107, 21)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "Maximum Time:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCalcMin
        '
        Me.lblCalcMin.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalcMin.Location = New System.Drawing.Point(375, 410)
        Me.lblCalcMin.Name = "lblCalcMin"
        Me.lblCalcMin.Size = New System.Drawing.Size(107, 21)
        Me.lblCalcMin.TabIndex = 25
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(262, 410)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(107, 21)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Minimum Time:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(262, 209)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(232, 24)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "Calculation Time (ms)"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chartCalc
        '
        ChartArea2.AxisX.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea2.AxisY.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea2.AxisY.Interval = 50.0R
        ChartArea2.AxisY.LabelAutoFitMinFontSize = 10
        ChartArea2.AxisY.Maximum = 600.0R
        ChartArea2.AxisY.Minimum = 0.0R
        ChartArea2.AxisY2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea2.AxisY2.Interval = 50.0R
        ChartArea2.AxisY2.Maximum = 600.0R
        ChartArea2.AxisY2.Minimum = 0.0R
        ChartArea2.Name = "ChartArea1"
        Me.chartCalc.ChartAreas.Add(ChartArea2)
        Legend2.Enabled = False
        Legend2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend2.IsTextAutoFit = False
        Legend2.Name = "Legend1"
        Me.chartCalc.Legends.Add(Legend2)
        Me.chartCalc.Location = New System.Drawing.Point(262, 236)
        Me.chartCalc.Name = "chartCalc"
        Series2.BorderWidth = 3
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series2.Color = System.Drawing.Color.Blue
        Series2.Legend = "Legend1"
        Series2.Name = "Series1"
        Me.chartCalc.Series.Add(Series2)
        Me.chartCalc.Size = New System.Drawing.Size(232, 169)
        Me.chartCalc.TabIndex = 22
        Me.chartCalc.Text = "chartPs"
        '
        'lblReadAvg
        '
        Me.lblReadAvg.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReadAvg.Location = New System.Drawing.Point(630, 463)
        Me.lblReadAvg.Name = "lblReadAvg"
        Me.lblReadAvg.Size = New System.Drawing.Size(107, 21)
        Me.lblReadAvg.TabIndex = 37
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(517, 463)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(107, 21)
        Me.Label16.TabIndex = 36
        Me.Label16.Text = "Average Time:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblReadMax
        '
        Me.lblReadMax.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReadMax.Location = New System.Drawing.Point(630, 437)
        Me.lblReadMax.Name = "lblReadMax"
        Me.lblReadMax.Size = New System.Drawing.Size(107, 21)
        Me.lblReadMax.TabIndex = 35
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(517, 437)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(107, 21)
        Me.Label18.TabIndex = 34
        Me.Label18.Text = "Maximum Time:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblReadMin
        '
        Me.lblReadMin.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReadMin.Location = New System.Drawing.Point(630, 410)
        Me.lblReadMin.Name = "lblReadMin"
        Me.lblReadMin.Size = New System.Drawing.Size(107, 21)
        Me.lblReadMin.TabIndex = 33
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(517, 410)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(107, 21)
        Me.Label20.TabIndex = 32
        Me.Label20.Text = "Minimum Time:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(517, 209)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(232, 24)
        Me.Label21.TabIndex = 31
        Me.Label21.Text = "Read Input Registers (ms)"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chartRead
        '
        ChartArea3.AxisX.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea3.AxisY.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea3.AxisY.Interval = 150.0R
        ChartArea3.AxisY.LabelAutoFitMinFontSize = 10
        ChartArea3.AxisY.Maximum = 1500.0R
        ChartArea3.AxisY.Minimum = 0.0R
        ChartArea3.AxisY2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea3.AxisY2.Interval = 150.0R
        ChartArea3.AxisY2.Maximum = 1500.0R
        ChartArea3.AxisY2.Minimum = 0.0R
        ChartArea3.Name = "ChartArea1"
        Me.chartRead.ChartAreas.Add(ChartArea3)
        Legend3.Enabled = False
        Legend3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend3.IsTextAutoFit = False
        Legend3.Name = "Legend1"
        Me.chartRead.Legends.Add(Legend3)
        Me.chartRead.Location = New System.Drawing.Point(517, 236)
        Me.chartRead.Name = "chartRead"
        Series3.BorderWidth = 3
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series3.Color = System.Drawing.Color.Blue
        Series3.Legend = "Legend1"
        Series3.Name = "Series1"
        Me.chartRead.Series.Add(Series3)
        Me.chartRead.Size = New System.Drawing.Size(232, 169)
        Me.chartRead.TabIndex = 30
        Me.chartRead.Text = "chartPs"
        '
        'cmdTest
        '
        Me.cmdTest.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdTest.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTest.ForeColor = System.Drawing.Color.Black
        Me.cmdTest.Location = New System.Drawing.Point(520, 90)
        Me.cmdTest.Name = "cmdTest"
        Me.cmdTest.Size = New System.Drawing.Size(105, 52)
        Me.cmdTest.TabIndex = 38
        Me.cmdTest.Text = "Start Test"
        Me.cmdTest.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.LightPink
        Me.cmdClose.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.Color.Black
        Me.cmdClose.Location = New System.Drawing.Point(644, 91)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(105, 52)
        Me.cmdClose.TabIndex = 39
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(517, 28)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(232, 23)
        Me.ProgressBar1.TabIndex = 40
        Me.ProgressBar1.Visible = False
        '
        'frmNorsavikTimingTests
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(761, 490)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdTest)
        Me.Controls.Add(Me.lblReadAvg)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.lblReadMax)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.lblReadMin)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.chartRead)
        Me.Controls.Add(Me.lblCalcAvg)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblCalcMax)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblCalcMin)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.chartCalc)
        Me.Controls.Add(Me.lblWriteAvg)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblWriteMax)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblWriteMin)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chartWrite)
        Me.Controls.Add(Me.optFullTest)
        Me.Controls.Add(Me.optRegularTest)
        Me.Controls.Add(Me.optQuickTest)
        Me.Controls.Add(Me.lblFirstTimeReadWarn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNorsavikTimingTests"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "mCore Timing Tests"
        CType(Me.chartWrite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chartCalc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chartRead, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblFirstTimeReadWarn As System.Windows.Forms.Label
    Friend WithEvents optQuickTest As System.Windows.Forms.RadioButton
    Friend WithEvents optRegularTest As System.Windows.Forms.RadioButton
    Friend WithEvents optFullTest As System.Windows.Forms.RadioButton
    Friend WithEvents chartWrite As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblWriteMin As System.Windows.Forms.Label
    Friend WithEvents lblWriteMax As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblWriteAvg As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblCalcAvg As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblCalcMax As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblCalcMin As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chartCalc As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents lblReadAvg As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblReadMax As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblReadMin As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents chartRead As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents cmdTest As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
