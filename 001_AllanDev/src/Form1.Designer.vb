<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.gbxDist = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbxStdDev = New System.Windows.Forms.TextBox()
        Me.cbxRW = New System.Windows.Forms.CheckBox()
        Me.rbNormal = New System.Windows.Forms.RadioButton()
        Me.rbUnif = New System.Windows.Forms.RadioButton()
        Me.sfd01 = New System.Windows.Forms.SaveFileDialog()
        Me.tbxSeed = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbxNumDisSts = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFopenSamp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFsaveSamp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ofd01 = New System.Windows.Forms.OpenFileDialog()
        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnGen = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbxDiscrSep = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbxNumPnts = New System.Windows.Forms.TextBox()
        Me.gbxMode = New System.Windows.Forms.GroupBox()
        Me.rbCont = New System.Windows.Forms.RadioButton()
        Me.rbDiscr = New System.Windows.Forms.RadioButton()
        Me.btnPlotRand = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbPnt = New System.Windows.Forms.RadioButton()
        Me.rbLine = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cbxPlotVar = New System.Windows.Forms.CheckBox()
        Me.cbxPlotDev = New System.Windows.Forms.CheckBox()
        Me.tbxAdev = New System.Windows.Forms.TextBox()
        Me.tbxAvar = New System.Windows.Forms.TextBox()
        Me.tbxNTAUmax = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnAVAR = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.gbxDist.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.gbxMode.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbxDist
        '
        Me.gbxDist.Controls.Add(Me.Label7)
        Me.gbxDist.Controls.Add(Me.tbxStdDev)
        Me.gbxDist.Controls.Add(Me.cbxRW)
        Me.gbxDist.Controls.Add(Me.rbNormal)
        Me.gbxDist.Controls.Add(Me.rbUnif)
        Me.gbxDist.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxDist.ForeColor = System.Drawing.Color.Blue
        Me.gbxDist.Location = New System.Drawing.Point(9, 46)
        Me.gbxDist.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbxDist.Name = "gbxDist"
        Me.gbxDist.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbxDist.Size = New System.Drawing.Size(308, 122)
        Me.gbxDist.TabIndex = 2
        Me.gbxDist.TabStop = False
        Me.gbxDist.Text = "Type"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(30, 78)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 25)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Std Dev:"
        '
        'tbxStdDev
        '
        Me.tbxStdDev.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxStdDev.Location = New System.Drawing.Point(126, 78)
        Me.tbxStdDev.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tbxStdDev.Name = "tbxStdDev"
        Me.tbxStdDev.Size = New System.Drawing.Size(134, 30)
        Me.tbxStdDev.TabIndex = 13
        Me.tbxStdDev.Text = "3"
        Me.tbxStdDev.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbxRW
        '
        Me.cbxRW.AutoSize = True
        Me.cbxRW.ForeColor = System.Drawing.Color.Black
        Me.cbxRW.Location = New System.Drawing.Point(207, 34)
        Me.cbxRW.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbxRW.Name = "cbxRW"
        Me.cbxRW.Size = New System.Drawing.Size(71, 29)
        Me.cbxRW.TabIndex = 11
        Me.cbxRW.Text = "RW"
        Me.cbxRW.UseVisualStyleBackColor = True
        '
        'rbNormal
        '
        Me.rbNormal.AutoSize = True
        Me.rbNormal.ForeColor = System.Drawing.Color.Black
        Me.rbNormal.Location = New System.Drawing.Point(110, 34)
        Me.rbNormal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbNormal.Name = "rbNormal"
        Me.rbNormal.Size = New System.Drawing.Size(84, 29)
        Me.rbNormal.TabIndex = 10
        Me.rbNormal.Text = "Norm"
        Me.rbNormal.UseVisualStyleBackColor = True
        '
        'rbUnif
        '
        Me.rbUnif.AutoSize = True
        Me.rbUnif.Checked = True
        Me.rbUnif.ForeColor = System.Drawing.Color.Black
        Me.rbUnif.Location = New System.Drawing.Point(21, 34)
        Me.rbUnif.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbUnif.Name = "rbUnif"
        Me.rbUnif.Size = New System.Drawing.Size(71, 29)
        Me.rbUnif.TabIndex = 9
        Me.rbUnif.TabStop = True
        Me.rbUnif.Text = "Unif"
        Me.rbUnif.UseVisualStyleBackColor = True
        '
        'tbxSeed
        '
        Me.tbxSeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxSeed.Location = New System.Drawing.Point(242, 5)
        Me.tbxSeed.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tbxSeed.Name = "tbxSeed"
        Me.tbxSeed.Size = New System.Drawing.Size(74, 30)
        Me.tbxSeed.TabIndex = 6
        Me.tbxSeed.Text = "13"
        Me.tbxSeed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(180, 8)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 25)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Seed"
        '
        'tbxNumDisSts
        '
        Me.tbxNumDisSts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxNumDisSts.Location = New System.Drawing.Point(186, 246)
        Me.tbxNumDisSts.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tbxNumDisSts.Name = "tbxNumDisSts"
        Me.tbxNumDisSts.Size = New System.Drawing.Size(92, 30)
        Me.tbxNumDisSts.TabIndex = 9
        Me.tbxNumDisSts.Text = "20"
        Me.tbxNumDisSts.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 251)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 25)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "# Discrete States"
        Me.Label3.UseMnemonic = False
        Me.Label3.UseWaitCursor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(9, 3, 0, 3)
        Me.MenuStrip1.Size = New System.Drawing.Size(1192, 35)
        Me.MenuStrip1.TabIndex = 10
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFopenSamp, Me.mnuFsaveSamp})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(55, 29)
        Me.mnuFile.Text = "File"
        '
        'mnuFopenSamp
        '
        Me.mnuFopenSamp.Name = "mnuFopenSamp"
        Me.mnuFopenSamp.Size = New System.Drawing.Size(227, 30)
        Me.mnuFopenSamp.Text = "Open Samples"
        '
        'mnuFsaveSamp
        '
        Me.mnuFsaveSamp.Name = "mnuFsaveSamp"
        Me.mnuFsaveSamp.Size = New System.Drawing.Size(227, 30)
        Me.mnuFsaveSamp.Text = "Save Samples"
        '
        'ofd01
        '
        Me.ofd01.FileName = "OpenFileDialog1"
        '
        'Chart2
        '
        ChartArea1.Name = "ChartArea1"
        Me.Chart2.ChartAreas.Add(ChartArea1)
        Legend1.Enabled = False
        Legend1.Name = "Legend1"
        Me.Chart2.Legends.Add(Legend1)
        Me.Chart2.Location = New System.Drawing.Point(363, 417)
        Me.Chart2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Chart2.Name = "Chart2"
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Point
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Series2.ChartArea = "ChartArea1"
        Series2.Color = System.Drawing.Color.Blue
        Series2.Legend = "Legend1"
        Series2.Name = "Series2"
        Me.Chart2.Series.Add(Series1)
        Me.Chart2.Series.Add(Series2)
        Me.Chart2.Size = New System.Drawing.Size(810, 346)
        Me.Chart2.TabIndex = 11
        Me.Chart2.Text = "Chart2"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.btnGen)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.tbxDiscrSep)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.tbxNumPnts)
        Me.Panel1.Controls.Add(Me.gbxMode)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.gbxDist)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.tbxSeed)
        Me.Panel1.Controls.Add(Me.tbxNumDisSts)
        Me.Panel1.Location = New System.Drawing.Point(16, 51)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(328, 384)
        Me.Panel1.TabIndex = 15
        '
        'btnGen
        '
        Me.btnGen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnGen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnGen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGen.Location = New System.Drawing.Point(12, 332)
        Me.btnGen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnGen.Name = "btnGen"
        Me.btnGen.Size = New System.Drawing.Size(294, 38)
        Me.btnGen.TabIndex = 20
        Me.btnGen.Text = "Generate Random Numbers"
        Me.btnGen.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 289)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(107, 25)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Separation"
        Me.Label8.UseMnemonic = False
        Me.Label8.UseWaitCursor = True
        '
        'tbxDiscrSep
        '
        Me.tbxDiscrSep.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxDiscrSep.Location = New System.Drawing.Point(136, 285)
        Me.tbxDiscrSep.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tbxDiscrSep.Name = "tbxDiscrSep"
        Me.tbxDiscrSep.Size = New System.Drawing.Size(170, 30)
        Me.tbxDiscrSep.TabIndex = 23
        Me.tbxDiscrSep.Text = "1"
        Me.tbxDiscrSep.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 8)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 25)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "#Pnts"
        '
        'tbxNumPnts
        '
        Me.tbxNumPnts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxNumPnts.Location = New System.Drawing.Point(68, 5)
        Me.tbxNumPnts.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tbxNumPnts.Name = "tbxNumPnts"
        Me.tbxNumPnts.Size = New System.Drawing.Size(97, 30)
        Me.tbxNumPnts.TabIndex = 12
        Me.tbxNumPnts.Text = "4096"
        Me.tbxNumPnts.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gbxMode
        '
        Me.gbxMode.Controls.Add(Me.rbCont)
        Me.gbxMode.Controls.Add(Me.rbDiscr)
        Me.gbxMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxMode.ForeColor = System.Drawing.Color.Blue
        Me.gbxMode.Location = New System.Drawing.Point(9, 172)
        Me.gbxMode.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbxMode.Name = "gbxMode"
        Me.gbxMode.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbxMode.Size = New System.Drawing.Size(308, 65)
        Me.gbxMode.TabIndex = 10
        Me.gbxMode.TabStop = False
        Me.gbxMode.Text = "Mode"
        '
        'rbCont
        '
        Me.rbCont.AutoSize = True
        Me.rbCont.Checked = True
        Me.rbCont.ForeColor = System.Drawing.Color.Black
        Me.rbCont.Location = New System.Drawing.Point(3, 29)
        Me.rbCont.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbCont.Name = "rbCont"
        Me.rbCont.Size = New System.Drawing.Size(137, 29)
        Me.rbCont.TabIndex = 4
        Me.rbCont.TabStop = True
        Me.rbCont.Text = "Continuous"
        Me.rbCont.UseVisualStyleBackColor = True
        '
        'rbDiscr
        '
        Me.rbDiscr.AutoSize = True
        Me.rbDiscr.ForeColor = System.Drawing.Color.Black
        Me.rbDiscr.Location = New System.Drawing.Point(186, 29)
        Me.rbDiscr.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbDiscr.Name = "rbDiscr"
        Me.rbDiscr.Size = New System.Drawing.Size(108, 29)
        Me.rbDiscr.TabIndex = 3
        Me.rbDiscr.Text = "Discrete"
        Me.rbDiscr.UseVisualStyleBackColor = True
        '
        'btnPlotRand
        '
        Me.btnPlotRand.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPlotRand.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPlotRand.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlotRand.Location = New System.Drawing.Point(129, 22)
        Me.btnPlotRand.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnPlotRand.Name = "btnPlotRand"
        Me.btnPlotRand.Size = New System.Drawing.Size(180, 37)
        Me.btnPlotRand.TabIndex = 23
        Me.btnPlotRand.Text = "Plot Rand Nums"
        Me.btnPlotRand.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbPnt)
        Me.GroupBox1.Controls.Add(Me.rbLine)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(94, 69)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.TabStop = False
        '
        'rbPnt
        '
        Me.rbPnt.AutoSize = True
        Me.rbPnt.Location = New System.Drawing.Point(12, 37)
        Me.rbPnt.Name = "rbPnt"
        Me.rbPnt.Size = New System.Drawing.Size(70, 24)
        Me.rbPnt.TabIndex = 1
        Me.rbPnt.Text = "Point"
        Me.rbPnt.UseVisualStyleBackColor = True
        '
        'rbLine
        '
        Me.rbLine.AutoSize = True
        Me.rbLine.Checked = True
        Me.rbLine.Location = New System.Drawing.Point(12, 8)
        Me.rbLine.Name = "rbLine"
        Me.rbLine.Size = New System.Drawing.Size(64, 24)
        Me.rbLine.TabIndex = 0
        Me.rbLine.TabStop = True
        Me.rbLine.Text = "Line"
        Me.rbLine.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.cbxPlotVar)
        Me.Panel2.Controls.Add(Me.cbxPlotDev)
        Me.Panel2.Controls.Add(Me.tbxAdev)
        Me.Panel2.Controls.Add(Me.tbxAvar)
        Me.Panel2.Controls.Add(Me.tbxNTAUmax)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.btnAVAR)
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(16, 565)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(328, 192)
        Me.Panel2.TabIndex = 16
        '
        'cbxPlotVar
        '
        Me.cbxPlotVar.AutoSize = True
        Me.cbxPlotVar.ForeColor = System.Drawing.Color.Black
        Me.cbxPlotVar.Location = New System.Drawing.Point(12, 149)
        Me.cbxPlotVar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbxPlotVar.Name = "cbxPlotVar"
        Me.cbxPlotVar.Size = New System.Drawing.Size(165, 29)
        Me.cbxPlotVar.TabIndex = 28
        Me.cbxPlotVar.Text = "Allan Variance"
        Me.cbxPlotVar.UseVisualStyleBackColor = True
        '
        'cbxPlotDev
        '
        Me.cbxPlotDev.AutoSize = True
        Me.cbxPlotDev.Checked = True
        Me.cbxPlotDev.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbxPlotDev.ForeColor = System.Drawing.Color.Blue
        Me.cbxPlotDev.Location = New System.Drawing.Point(12, 109)
        Me.cbxPlotDev.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbxPlotDev.Name = "cbxPlotDev"
        Me.cbxPlotDev.Size = New System.Drawing.Size(168, 29)
        Me.cbxPlotDev.TabIndex = 27
        Me.cbxPlotDev.Text = "Allan Deviation"
        Me.cbxPlotDev.UseVisualStyleBackColor = True
        '
        'tbxAdev
        '
        Me.tbxAdev.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAdev.ForeColor = System.Drawing.Color.Blue
        Me.tbxAdev.Location = New System.Drawing.Point(195, 106)
        Me.tbxAdev.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tbxAdev.Name = "tbxAdev"
        Me.tbxAdev.ReadOnly = True
        Me.tbxAdev.Size = New System.Drawing.Size(120, 30)
        Me.tbxAdev.TabIndex = 26
        Me.tbxAdev.Text = "0"
        Me.tbxAdev.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbxAvar
        '
        Me.tbxAvar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAvar.Location = New System.Drawing.Point(195, 149)
        Me.tbxAvar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tbxAvar.Name = "tbxAvar"
        Me.tbxAvar.ReadOnly = True
        Me.tbxAvar.Size = New System.Drawing.Size(121, 30)
        Me.tbxAvar.TabIndex = 22
        Me.tbxAvar.Text = "0"
        Me.tbxAvar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbxNTAUmax
        '
        Me.tbxNTAUmax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxNTAUmax.Location = New System.Drawing.Point(150, 9)
        Me.tbxNTAUmax.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tbxNTAUmax.Name = "tbxNTAUmax"
        Me.tbxNTAUmax.Size = New System.Drawing.Size(106, 30)
        Me.tbxNTAUmax.TabIndex = 18
        Me.tbxNTAUmax.Text = "256"
        Me.tbxNTAUmax.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(40, 14)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 25)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Max nTau"
        '
        'btnAVAR
        '
        Me.btnAVAR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnAVAR.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAVAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAVAR.Location = New System.Drawing.Point(12, 54)
        Me.btnAVAR.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnAVAR.Name = "btnAVAR"
        Me.btnAVAR.Size = New System.Drawing.Size(297, 35)
        Me.btnAVAR.TabIndex = 16
        Me.btnAVAR.Text = "Plot AVAR ADEV"
        Me.btnAVAR.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.btnPlotRand)
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Location = New System.Drawing.Point(16, 458)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(328, 79)
        Me.Panel3.TabIndex = 22
        '
        'Chart1
        '
        ChartArea2.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea2)
        Legend2.Enabled = False
        Legend2.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend2)
        Me.Chart1.Location = New System.Drawing.Point(363, 51)
        Me.Chart1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Chart1.Name = "Chart1"
        Series3.ChartArea = "ChartArea1"
        Series3.Legend = "Legend1"
        Series3.Name = "Series1"
        Me.Chart1.Series.Add(Series3)
        Me.Chart1.Size = New System.Drawing.Size(810, 346)
        Me.Chart1.TabIndex = 23
        Me.Chart1.Text = "Chart1"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1192, 778)
        Me.Controls.Add(Me.Chart1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Chart2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Form1"
        Me.Text = "Allan Deviation"
        Me.gbxDist.ResumeLayout(False)
        Me.gbxDist.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.gbxMode.ResumeLayout(False)
        Me.gbxMode.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents gbxDist As GroupBox
    Friend WithEvents sfd01 As SaveFileDialog
    Friend WithEvents tbxSeed As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents tbxNumDisSts As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents mnuFile As ToolStripMenuItem
    Friend WithEvents mnuFopenSamp As ToolStripMenuItem
    Friend WithEvents mnuFsaveSamp As ToolStripMenuItem
    Friend WithEvents ofd01 As OpenFileDialog
    Friend WithEvents Chart2 As DataVisualization.Charting.Chart
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents tbxNTAUmax As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents btnAVAR As Button
    Friend WithEvents gbxMode As GroupBox
    Friend WithEvents rbCont As RadioButton
    Friend WithEvents rbDiscr As RadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents tbxNumPnts As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents tbxStdDev As TextBox
    Friend WithEvents cbxRW As CheckBox
    Friend WithEvents rbNormal As RadioButton
    Friend WithEvents rbUnif As RadioButton
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rbPnt As RadioButton
    Friend WithEvents rbLine As RadioButton
    Friend WithEvents btnGen As Button
    Friend WithEvents tbxAvar As TextBox
    Friend WithEvents btnPlotRand As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents tbxDiscrSep As TextBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Chart1 As DataVisualization.Charting.Chart
    Friend WithEvents tbxAdev As TextBox
    Friend WithEvents cbxPlotVar As CheckBox
    Friend WithEvents cbxPlotDev As CheckBox

End Class
