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
        Me.TBx_RcvdData = New System.Windows.Forms.TextBox()
        Me.GBx_SerialPort = New System.Windows.Forms.GroupBox()
        Me.Btn_Conct = New System.Windows.Forms.Button()
        Me.TBx_SerPrtBaud = New System.Windows.Forms.TextBox()
        Me.Lbl_Baud = New System.Windows.Forms.Label()
        Me.TBx_SerPrtNum = New System.Windows.Forms.TextBox()
        Me.Lbl_ComNum = New System.Windows.Forms.Label()
        Me.GBx_RcvDat = New System.Windows.Forms.GroupBox()
        Me.CBxAutoClear = New System.Windows.Forms.CheckBox()
        Me.Btn_Clear = New System.Windows.Forms.Button()
        Me.GBx_DefParam = New System.Windows.Forms.GroupBox()
        Me.BtnCalc = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnGet = New System.Windows.Forms.Button()
        Me.Tbx_DefFreq = New System.Windows.Forms.TextBox()
        Me.Lbl_DefFcode = New System.Windows.Forms.Label()
        Me.TBx_DefFcode = New System.Windows.Forms.TextBox()
        Me.TBx_R = New System.Windows.Forms.TextBox()
        Me.Lbl_DefFreq = New System.Windows.Forms.Label()
        Me.Lbl_DefR = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Btn_Send = New System.Windows.Forms.Button()
        Me.TBx_Cmd = New System.Windows.Forms.TextBox()
        Me.GBx_SetFreq = New System.Windows.Forms.GroupBox()
        Me.CBx_AutoSend = New System.Windows.Forms.CheckBox()
        Me.NUD7 = New System.Windows.Forms.NumericUpDown()
        Me.NUD6 = New System.Windows.Forms.NumericUpDown()
        Me.NUD5 = New System.Windows.Forms.NumericUpDown()
        Me.NUD4 = New System.Windows.Forms.NumericUpDown()
        Me.NUD3 = New System.Windows.Forms.NumericUpDown()
        Me.NUD2 = New System.Windows.Forms.NumericUpDown()
        Me.NUD1 = New System.Windows.Forms.NumericUpDown()
        Me.Btn_SendFreq = New System.Windows.Forms.Button()
        Me.TBx_Fset = New System.Windows.Forms.TextBox()
        Me.NUD0 = New System.Windows.Forms.NumericUpDown()
        Me.GBx_SerialPort.SuspendLayout()
        Me.GBx_RcvDat.SuspendLayout()
        Me.GBx_DefParam.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GBx_SetFreq.SuspendLayout()
        CType(Me.NUD7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TBx_RcvdData
        '
        Me.TBx_RcvdData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBx_RcvdData.Location = New System.Drawing.Point(10, 28)
        Me.TBx_RcvdData.Margin = New System.Windows.Forms.Padding(4)
        Me.TBx_RcvdData.Multiline = True
        Me.TBx_RcvdData.Name = "TBx_RcvdData"
        Me.TBx_RcvdData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TBx_RcvdData.Size = New System.Drawing.Size(388, 96)
        Me.TBx_RcvdData.TabIndex = 0
        '
        'GBx_SerialPort
        '
        Me.GBx_SerialPort.Controls.Add(Me.Btn_Conct)
        Me.GBx_SerialPort.Controls.Add(Me.TBx_SerPrtBaud)
        Me.GBx_SerialPort.Controls.Add(Me.Lbl_Baud)
        Me.GBx_SerialPort.Controls.Add(Me.TBx_SerPrtNum)
        Me.GBx_SerialPort.Controls.Add(Me.Lbl_ComNum)
        Me.GBx_SerialPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBx_SerialPort.Location = New System.Drawing.Point(8, 13)
        Me.GBx_SerialPort.Margin = New System.Windows.Forms.Padding(4)
        Me.GBx_SerialPort.Name = "GBx_SerialPort"
        Me.GBx_SerialPort.Padding = New System.Windows.Forms.Padding(4)
        Me.GBx_SerialPort.Size = New System.Drawing.Size(410, 59)
        Me.GBx_SerialPort.TabIndex = 3
        Me.GBx_SerialPort.TabStop = False
        Me.GBx_SerialPort.Text = "Serial Port"
        '
        'Btn_Conct
        '
        Me.Btn_Conct.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_Conct.Location = New System.Drawing.Point(248, 24)
        Me.Btn_Conct.Name = "Btn_Conct"
        Me.Btn_Conct.Size = New System.Drawing.Size(150, 25)
        Me.Btn_Conct.TabIndex = 4
        Me.Btn_Conct.Text = "Connect"
        Me.Btn_Conct.UseVisualStyleBackColor = True
        '
        'TBx_SerPrtBaud
        '
        Me.TBx_SerPrtBaud.Location = New System.Drawing.Point(159, 24)
        Me.TBx_SerPrtBaud.Name = "TBx_SerPrtBaud"
        Me.TBx_SerPrtBaud.Size = New System.Drawing.Size(83, 24)
        Me.TBx_SerPrtBaud.TabIndex = 3
        Me.TBx_SerPrtBaud.Text = "9600"
        Me.TBx_SerPrtBaud.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Baud
        '
        Me.Lbl_Baud.AutoSize = True
        Me.Lbl_Baud.Location = New System.Drawing.Point(121, 27)
        Me.Lbl_Baud.Name = "Lbl_Baud"
        Me.Lbl_Baud.Size = New System.Drawing.Size(42, 18)
        Me.Lbl_Baud.TabIndex = 2
        Me.Lbl_Baud.Text = "Baud"
        '
        'TBx_SerPrtNum
        '
        Me.TBx_SerPrtNum.Location = New System.Drawing.Point(71, 24)
        Me.TBx_SerPrtNum.Name = "TBx_SerPrtNum"
        Me.TBx_SerPrtNum.Size = New System.Drawing.Size(44, 24)
        Me.TBx_SerPrtNum.TabIndex = 1
        Me.TBx_SerPrtNum.Text = "4"
        Me.TBx_SerPrtNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_ComNum
        '
        Me.Lbl_ComNum.AutoSize = True
        Me.Lbl_ComNum.Location = New System.Drawing.Point(7, 27)
        Me.Lbl_ComNum.Name = "Lbl_ComNum"
        Me.Lbl_ComNum.Size = New System.Drawing.Size(66, 18)
        Me.Lbl_ComNum.TabIndex = 0
        Me.Lbl_ComNum.Text = "Comm #"
        '
        'GBx_RcvDat
        '
        Me.GBx_RcvDat.Controls.Add(Me.CBxAutoClear)
        Me.GBx_RcvDat.Controls.Add(Me.Btn_Clear)
        Me.GBx_RcvDat.Controls.Add(Me.TBx_RcvdData)
        Me.GBx_RcvDat.Location = New System.Drawing.Point(8, 79)
        Me.GBx_RcvDat.Name = "GBx_RcvDat"
        Me.GBx_RcvDat.Size = New System.Drawing.Size(410, 132)
        Me.GBx_RcvDat.TabIndex = 5
        Me.GBx_RcvDat.TabStop = False
        Me.GBx_RcvDat.Text = "Received Data"
        '
        'CBxAutoClear
        '
        Me.CBxAutoClear.Appearance = System.Windows.Forms.Appearance.Button
        Me.CBxAutoClear.AutoSize = True
        Me.CBxAutoClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBxAutoClear.Location = New System.Drawing.Point(356, 0)
        Me.CBxAutoClear.Name = "CBxAutoClear"
        Me.CBxAutoClear.Size = New System.Drawing.Size(24, 25)
        Me.CBxAutoClear.TabIndex = 35
        Me.CBxAutoClear.Text = "A"
        Me.CBxAutoClear.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CBxAutoClear.UseVisualStyleBackColor = True
        '
        'Btn_Clear
        '
        Me.Btn_Clear.Location = New System.Drawing.Point(383, 0)
        Me.Btn_Clear.Name = "Btn_Clear"
        Me.Btn_Clear.Size = New System.Drawing.Size(26, 25)
        Me.Btn_Clear.TabIndex = 3
        Me.Btn_Clear.Text = "C"
        Me.Btn_Clear.UseVisualStyleBackColor = True
        '
        'GBx_DefParam
        '
        Me.GBx_DefParam.Controls.Add(Me.BtnCalc)
        Me.GBx_DefParam.Controls.Add(Me.BtnSave)
        Me.GBx_DefParam.Controls.Add(Me.BtnGet)
        Me.GBx_DefParam.Controls.Add(Me.Tbx_DefFreq)
        Me.GBx_DefParam.Controls.Add(Me.Lbl_DefFcode)
        Me.GBx_DefParam.Controls.Add(Me.TBx_DefFcode)
        Me.GBx_DefParam.Controls.Add(Me.TBx_R)
        Me.GBx_DefParam.Controls.Add(Me.Lbl_DefFreq)
        Me.GBx_DefParam.Controls.Add(Me.Lbl_DefR)
        Me.GBx_DefParam.Location = New System.Drawing.Point(8, 221)
        Me.GBx_DefParam.Name = "GBx_DefParam"
        Me.GBx_DefParam.Size = New System.Drawing.Size(410, 92)
        Me.GBx_DefParam.TabIndex = 6
        Me.GBx_DefParam.TabStop = False
        Me.GBx_DefParam.Text = "Default Parameters"
        '
        'BtnCalc
        '
        Me.BtnCalc.Location = New System.Drawing.Point(345, 23)
        Me.BtnCalc.Name = "BtnCalc"
        Me.BtnCalc.Size = New System.Drawing.Size(53, 25)
        Me.BtnCalc.TabIndex = 10
        Me.BtnCalc.Text = "Calc"
        Me.BtnCalc.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(286, 23)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(53, 25)
        Me.BtnSave.TabIndex = 9
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnGet
        '
        Me.BtnGet.Location = New System.Drawing.Point(227, 23)
        Me.BtnGet.Name = "BtnGet"
        Me.BtnGet.Size = New System.Drawing.Size(53, 25)
        Me.BtnGet.TabIndex = 8
        Me.BtnGet.Text = "Get"
        Me.BtnGet.UseVisualStyleBackColor = True
        '
        'Tbx_DefFreq
        '
        Me.Tbx_DefFreq.Location = New System.Drawing.Point(62, 26)
        Me.Tbx_DefFreq.Name = "Tbx_DefFreq"
        Me.Tbx_DefFreq.Size = New System.Drawing.Size(150, 24)
        Me.Tbx_DefFreq.TabIndex = 7
        Me.Tbx_DefFreq.Text = "10000000.000"
        Me.Tbx_DefFreq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_DefFcode
        '
        Me.Lbl_DefFcode.AutoSize = True
        Me.Lbl_DefFcode.Location = New System.Drawing.Point(6, 60)
        Me.Lbl_DefFcode.Name = "Lbl_DefFcode"
        Me.Lbl_DefFcode.Size = New System.Drawing.Size(59, 18)
        Me.Lbl_DefFcode.TabIndex = 6
        Me.Lbl_DefFcode.Text = "Fcode="
        '
        'TBx_DefFcode
        '
        Me.TBx_DefFcode.Location = New System.Drawing.Point(62, 57)
        Me.TBx_DefFcode.Name = "TBx_DefFcode"
        Me.TBx_DefFcode.Size = New System.Drawing.Size(150, 24)
        Me.TBx_DefFcode.TabIndex = 5
        Me.TBx_DefFcode.Text = "32F0AD80"
        Me.TBx_DefFcode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBx_R
        '
        Me.TBx_R.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TBx_R.ForeColor = System.Drawing.Color.Blue
        Me.TBx_R.Location = New System.Drawing.Point(247, 57)
        Me.TBx_R.Name = "TBx_R"
        Me.TBx_R.ReadOnly = True
        Me.TBx_R.Size = New System.Drawing.Size(150, 24)
        Me.TBx_R.TabIndex = 2
        Me.TBx_R.Text = "50255056.780713"
        Me.TBx_R.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_DefFreq
        '
        Me.Lbl_DefFreq.AutoSize = True
        Me.Lbl_DefFreq.Location = New System.Drawing.Point(18, 29)
        Me.Lbl_DefFreq.Name = "Lbl_DefFreq"
        Me.Lbl_DefFreq.Size = New System.Drawing.Size(47, 18)
        Me.Lbl_DefFreq.TabIndex = 1
        Me.Lbl_DefFreq.Text = "Fout="
        '
        'Lbl_DefR
        '
        Me.Lbl_DefR.AutoSize = True
        Me.Lbl_DefR.Location = New System.Drawing.Point(224, 60)
        Me.Lbl_DefR.Name = "Lbl_DefR"
        Me.Lbl_DefR.Size = New System.Drawing.Size(28, 18)
        Me.Lbl_DefR.TabIndex = 0
        Me.Lbl_DefR.Text = "R="
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Btn_Send)
        Me.GroupBox2.Controls.Add(Me.TBx_Cmd)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 323)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(409, 66)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Send Command:     S Status, R= ref, F= Fcode, E enter"
        '
        'Btn_Send
        '
        Me.Btn_Send.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_Send.Location = New System.Drawing.Point(296, 26)
        Me.Btn_Send.Name = "Btn_Send"
        Me.Btn_Send.Size = New System.Drawing.Size(84, 25)
        Me.Btn_Send.TabIndex = 5
        Me.Btn_Send.Text = "Send"
        Me.Btn_Send.UseVisualStyleBackColor = True
        '
        'TBx_Cmd
        '
        Me.TBx_Cmd.Location = New System.Drawing.Point(38, 26)
        Me.TBx_Cmd.Name = "TBx_Cmd"
        Me.TBx_Cmd.Size = New System.Drawing.Size(252, 24)
        Me.TBx_Cmd.TabIndex = 4
        '
        'GBx_SetFreq
        '
        Me.GBx_SetFreq.Controls.Add(Me.CBx_AutoSend)
        Me.GBx_SetFreq.Controls.Add(Me.NUD7)
        Me.GBx_SetFreq.Controls.Add(Me.NUD6)
        Me.GBx_SetFreq.Controls.Add(Me.NUD5)
        Me.GBx_SetFreq.Controls.Add(Me.NUD4)
        Me.GBx_SetFreq.Controls.Add(Me.NUD3)
        Me.GBx_SetFreq.Controls.Add(Me.NUD2)
        Me.GBx_SetFreq.Controls.Add(Me.NUD1)
        Me.GBx_SetFreq.Controls.Add(Me.Btn_SendFreq)
        Me.GBx_SetFreq.Controls.Add(Me.TBx_Fset)
        Me.GBx_SetFreq.Controls.Add(Me.NUD0)
        Me.GBx_SetFreq.Location = New System.Drawing.Point(8, 395)
        Me.GBx_SetFreq.Name = "GBx_SetFreq"
        Me.GBx_SetFreq.Size = New System.Drawing.Size(409, 113)
        Me.GBx_SetFreq.TabIndex = 8
        Me.GBx_SetFreq.TabStop = False
        Me.GBx_SetFreq.Text = "Set Frequency"
        '
        'CBx_AutoSend
        '
        Me.CBx_AutoSend.Appearance = System.Windows.Forms.Appearance.Button
        Me.CBx_AutoSend.AutoSize = True
        Me.CBx_AutoSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBx_AutoSend.Location = New System.Drawing.Point(383, 0)
        Me.CBx_AutoSend.Name = "CBx_AutoSend"
        Me.CBx_AutoSend.Size = New System.Drawing.Size(24, 25)
        Me.CBx_AutoSend.TabIndex = 34
        Me.CBx_AutoSend.Text = "A"
        Me.CBx_AutoSend.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CBx_AutoSend.UseVisualStyleBackColor = True
        '
        'NUD7
        '
        Me.NUD7.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NUD7.Hexadecimal = True
        Me.NUD7.Location = New System.Drawing.Point(17, 25)
        Me.NUD7.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NUD7.Name = "NUD7"
        Me.NUD7.Size = New System.Drawing.Size(40, 35)
        Me.NUD7.TabIndex = 33
        Me.NUD7.Tag = "7"
        Me.NUD7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUD7.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'NUD6
        '
        Me.NUD6.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NUD6.Hexadecimal = True
        Me.NUD6.Location = New System.Drawing.Point(63, 25)
        Me.NUD6.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NUD6.Name = "NUD6"
        Me.NUD6.Size = New System.Drawing.Size(40, 35)
        Me.NUD6.TabIndex = 32
        Me.NUD6.Tag = "6"
        Me.NUD6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUD6.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'NUD5
        '
        Me.NUD5.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NUD5.Hexadecimal = True
        Me.NUD5.Location = New System.Drawing.Point(109, 25)
        Me.NUD5.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NUD5.Name = "NUD5"
        Me.NUD5.Size = New System.Drawing.Size(40, 35)
        Me.NUD5.TabIndex = 31
        Me.NUD5.Tag = "5"
        Me.NUD5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUD5.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'NUD4
        '
        Me.NUD4.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NUD4.Hexadecimal = True
        Me.NUD4.Location = New System.Drawing.Point(155, 25)
        Me.NUD4.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NUD4.Name = "NUD4"
        Me.NUD4.Size = New System.Drawing.Size(40, 35)
        Me.NUD4.TabIndex = 30
        Me.NUD4.Tag = "4"
        Me.NUD4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NUD3
        '
        Me.NUD3.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NUD3.Hexadecimal = True
        Me.NUD3.Location = New System.Drawing.Point(201, 25)
        Me.NUD3.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NUD3.Name = "NUD3"
        Me.NUD3.Size = New System.Drawing.Size(40, 35)
        Me.NUD3.TabIndex = 29
        Me.NUD3.Tag = "3"
        Me.NUD3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUD3.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'NUD2
        '
        Me.NUD2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NUD2.Hexadecimal = True
        Me.NUD2.Location = New System.Drawing.Point(247, 25)
        Me.NUD2.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NUD2.Name = "NUD2"
        Me.NUD2.Size = New System.Drawing.Size(40, 35)
        Me.NUD2.TabIndex = 28
        Me.NUD2.Tag = "2"
        Me.NUD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUD2.Value = New Decimal(New Integer() {13, 0, 0, 0})
        '
        'NUD1
        '
        Me.NUD1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NUD1.Hexadecimal = True
        Me.NUD1.Location = New System.Drawing.Point(293, 25)
        Me.NUD1.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NUD1.Name = "NUD1"
        Me.NUD1.Size = New System.Drawing.Size(40, 35)
        Me.NUD1.TabIndex = 27
        Me.NUD1.Tag = "1"
        Me.NUD1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUD1.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Btn_SendFreq
        '
        Me.Btn_SendFreq.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_SendFreq.Location = New System.Drawing.Point(238, 69)
        Me.Btn_SendFreq.Name = "Btn_SendFreq"
        Me.Btn_SendFreq.Size = New System.Drawing.Size(103, 35)
        Me.Btn_SendFreq.TabIndex = 26
        Me.Btn_SendFreq.Text = "Send"
        Me.Btn_SendFreq.UseVisualStyleBackColor = True
        '
        'TBx_Fset
        '
        Me.TBx_Fset.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBx_Fset.Location = New System.Drawing.Point(62, 69)
        Me.TBx_Fset.Name = "TBx_Fset"
        Me.TBx_Fset.Size = New System.Drawing.Size(161, 35)
        Me.TBx_Fset.TabIndex = 25
        Me.TBx_Fset.Text = "10000000.000"
        Me.TBx_Fset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NUD0
        '
        Me.NUD0.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NUD0.Hexadecimal = True
        Me.NUD0.Location = New System.Drawing.Point(339, 25)
        Me.NUD0.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NUD0.Name = "NUD0"
        Me.NUD0.Size = New System.Drawing.Size(40, 35)
        Me.NUD0.TabIndex = 24
        Me.NUD0.Tag = "0"
        Me.NUD0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(434, 521)
        Me.Controls.Add(Me.GBx_SetFreq)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GBx_DefParam)
        Me.Controls.Add(Me.GBx_RcvDat)
        Me.Controls.Add(Me.GBx_SerialPort)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Form1"
        Me.Text = "FE5650A Interface"
        Me.GBx_SerialPort.ResumeLayout(False)
        Me.GBx_SerialPort.PerformLayout()
        Me.GBx_RcvDat.ResumeLayout(False)
        Me.GBx_RcvDat.PerformLayout()
        Me.GBx_DefParam.ResumeLayout(False)
        Me.GBx_DefParam.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GBx_SetFreq.ResumeLayout(False)
        Me.GBx_SetFreq.PerformLayout()
        CType(Me.NUD7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TBx_RcvdData As TextBox
    Friend WithEvents GBx_SerialPort As GroupBox
    Friend WithEvents TBx_SerPrtNum As TextBox
    Friend WithEvents Lbl_ComNum As Label
    Friend WithEvents Btn_Conct As Button
    Friend WithEvents TBx_SerPrtBaud As TextBox
    Friend WithEvents Lbl_Baud As Label
    Friend WithEvents GBx_RcvDat As GroupBox
    Friend WithEvents GBx_DefParam As GroupBox
    Friend WithEvents TBx_R As TextBox
    Friend WithEvents Lbl_DefFreq As Label
    Friend WithEvents Lbl_DefR As Label
    Friend WithEvents Btn_Clear As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents TBx_DefFcode As TextBox
    Friend WithEvents Tbx_DefFreq As TextBox
    Friend WithEvents Lbl_DefFcode As Label
    Friend WithEvents Btn_Send As Button
    Friend WithEvents TBx_Cmd As TextBox
    Friend WithEvents GBx_SetFreq As GroupBox
    Friend WithEvents CBx_AutoSend As CheckBox
    Friend WithEvents NUD7 As NumericUpDown
    Friend WithEvents NUD6 As NumericUpDown
    Friend WithEvents NUD5 As NumericUpDown
    Friend WithEvents NUD4 As NumericUpDown
    Friend WithEvents NUD3 As NumericUpDown
    Friend WithEvents NUD2 As NumericUpDown
    Friend WithEvents NUD1 As NumericUpDown
    Friend WithEvents Btn_SendFreq As Button
    Friend WithEvents TBx_Fset As TextBox
    Friend WithEvents NUD0 As NumericUpDown
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnGet As Button
    Friend WithEvents BtnCalc As Button
    Friend WithEvents CBxAutoClear As CheckBox
End Class
