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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RbFT1File = New System.Windows.Forms.RadioButton()
        Me.RbF1File = New System.Windows.Forms.RadioButton()
        Me.RbTF1File = New System.Windows.Forms.RadioButton()
        Me.RbTF2Files = New System.Windows.Forms.RadioButton()
        Me.BtnSel = New System.Windows.Forms.Button()
        Me.tbxFileName = New System.Windows.Forms.TextBox()
        Me.BtnRun = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RbFreqRaw = New System.Windows.Forms.RadioButton()
        Me.RbFreqError = New System.Windows.Forms.RadioButton()
        Me.RbFreqFraction = New System.Windows.Forms.RadioButton()
        Me.tbxContent = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TbxNominal = New System.Windows.Forms.TextBox()
        Me.TbxGTime = New System.Windows.Forms.TextBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.tbxActual = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbxAveFreq = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RbFT1File)
        Me.GroupBox1.Controls.Add(Me.RbF1File)
        Me.GroupBox1.Controls.Add(Me.RbTF1File)
        Me.GroupBox1.Controls.Add(Me.RbTF2Files)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(179, 142)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "File Structure"
        '
        'RbFT1File
        '
        Me.RbFT1File.AutoSize = True
        Me.RbFT1File.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.RbFT1File.Location = New System.Drawing.Point(23, 54)
        Me.RbFT1File.Margin = New System.Windows.Forms.Padding(4)
        Me.RbFT1File.Name = "RbFT1File"
        Me.RbFT1File.Size = New System.Drawing.Size(139, 20)
        Me.RbFT1File.TabIndex = 14
        Me.RbFT1File.Text = "1 Files:  Freq, Time"
        Me.RbFT1File.UseVisualStyleBackColor = True
        '
        'RbF1File
        '
        Me.RbF1File.AutoSize = True
        Me.RbF1File.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.RbF1File.Location = New System.Drawing.Point(23, 116)
        Me.RbF1File.Margin = New System.Windows.Forms.Padding(4)
        Me.RbF1File.Name = "RbF1File"
        Me.RbF1File.Size = New System.Drawing.Size(122, 20)
        Me.RbF1File.TabIndex = 14
        Me.RbF1File.Text = "1 File: Freq Only"
        Me.RbF1File.UseVisualStyleBackColor = True
        '
        'RbTF1File
        '
        Me.RbTF1File.AutoSize = True
        Me.RbTF1File.Checked = True
        Me.RbTF1File.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.RbTF1File.Location = New System.Drawing.Point(23, 23)
        Me.RbTF1File.Margin = New System.Windows.Forms.Padding(4)
        Me.RbTF1File.Name = "RbTF1File"
        Me.RbTF1File.Size = New System.Drawing.Size(132, 20)
        Me.RbTF1File.TabIndex = 12
        Me.RbTF1File.TabStop = True
        Me.RbTF1File.Text = "1 File: Time , Freq"
        Me.RbTF1File.UseVisualStyleBackColor = True
        '
        'RbTF2Files
        '
        Me.RbTF2Files.AutoSize = True
        Me.RbTF2Files.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.RbTF2Files.Location = New System.Drawing.Point(23, 85)
        Me.RbTF2Files.Margin = New System.Windows.Forms.Padding(4)
        Me.RbTF2Files.Name = "RbTF2Files"
        Me.RbTF2Files.Size = New System.Drawing.Size(136, 20)
        Me.RbTF2Files.TabIndex = 13
        Me.RbTF2Files.Text = "2 Files: Time; Freq"
        Me.RbTF2Files.UseVisualStyleBackColor = True
        '
        'BtnSel
        '
        Me.BtnSel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnSel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnSel.Location = New System.Drawing.Point(219, 21)
        Me.BtnSel.Name = "BtnSel"
        Me.BtnSel.Size = New System.Drawing.Size(75, 41)
        Me.BtnSel.TabIndex = 1
        Me.BtnSel.Text = "SELECT" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FA2 TXT"
        Me.BtnSel.UseVisualStyleBackColor = False
        '
        'tbxFileName
        '
        Me.tbxFileName.Location = New System.Drawing.Point(219, 72)
        Me.tbxFileName.MaxLength = 0
        Me.tbxFileName.Multiline = True
        Me.tbxFileName.Name = "tbxFileName"
        Me.tbxFileName.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbxFileName.Size = New System.Drawing.Size(286, 77)
        Me.tbxFileName.TabIndex = 2
        '
        'BtnRun
        '
        Me.BtnRun.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnRun.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnRun.Location = New System.Drawing.Point(300, 21)
        Me.BtnRun.Name = "BtnRun"
        Me.BtnRun.Size = New System.Drawing.Size(75, 41)
        Me.BtnRun.TabIndex = 3
        Me.BtnRun.Text = "RUN"
        Me.BtnRun.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RbFreqRaw)
        Me.GroupBox2.Controls.Add(Me.RbFreqError)
        Me.GroupBox2.Controls.Add(Me.RbFreqFraction)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox2.Location = New System.Drawing.Point(13, 170)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(179, 119)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Frequency Format"
        '
        'RbFreqRaw
        '
        Me.RbFreqRaw.AutoSize = True
        Me.RbFreqRaw.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.RbFreqRaw.Location = New System.Drawing.Point(23, 91)
        Me.RbFreqRaw.Margin = New System.Windows.Forms.Padding(4)
        Me.RbFreqRaw.Name = "RbFreqRaw"
        Me.RbFreqRaw.Size = New System.Drawing.Size(53, 20)
        Me.RbFreqRaw.TabIndex = 2
        Me.RbFreqRaw.Text = "Raw"
        Me.RbFreqRaw.UseVisualStyleBackColor = True
        '
        'RbFreqError
        '
        Me.RbFreqError.AutoSize = True
        Me.RbFreqError.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.RbFreqError.Location = New System.Drawing.Point(23, 57)
        Me.RbFreqError.Margin = New System.Windows.Forms.Padding(4)
        Me.RbFreqError.Name = "RbFreqError"
        Me.RbFreqError.Size = New System.Drawing.Size(55, 20)
        Me.RbFreqError.TabIndex = 1
        Me.RbFreqError.Text = "Error"
        Me.RbFreqError.UseVisualStyleBackColor = True
        '
        'RbFreqFraction
        '
        Me.RbFreqFraction.AutoSize = True
        Me.RbFreqFraction.Checked = True
        Me.RbFreqFraction.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.RbFreqFraction.Location = New System.Drawing.Point(23, 25)
        Me.RbFreqFraction.Margin = New System.Windows.Forms.Padding(4)
        Me.RbFreqFraction.Name = "RbFreqFraction"
        Me.RbFreqFraction.Size = New System.Drawing.Size(85, 20)
        Me.RbFreqFraction.TabIndex = 0
        Me.RbFreqFraction.TabStop = True
        Me.RbFreqFraction.Text = "Fractional"
        Me.RbFreqFraction.UseVisualStyleBackColor = True
        '
        'tbxContent
        '
        Me.tbxContent.Location = New System.Drawing.Point(219, 158)
        Me.tbxContent.MaxLength = 0
        Me.tbxContent.Multiline = True
        Me.tbxContent.Name = "tbxContent"
        Me.tbxContent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbxContent.Size = New System.Drawing.Size(286, 317)
        Me.tbxContent.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(10, 299)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Nominal Frequency"
        '
        'TbxNominal
        '
        Me.TbxNominal.Location = New System.Drawing.Point(13, 318)
        Me.TbxNominal.Name = "TbxNominal"
        Me.TbxNominal.Size = New System.Drawing.Size(157, 22)
        Me.TbxNominal.TabIndex = 6
        Me.TbxNominal.Text = "10000000.000"
        Me.TbxNominal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TbxGTime
        '
        Me.TbxGTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TbxGTime.Location = New System.Drawing.Point(7, 44)
        Me.TbxGTime.Name = "TbxGTime"
        Me.TbxGTime.Size = New System.Drawing.Size(76, 22)
        Me.TbxGTime.TabIndex = 8
        Me.TbxGTime.Text = "10"
        Me.TbxGTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnSave
        '
        Me.BtnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnSave.Location = New System.Drawing.Point(381, 21)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 41)
        Me.BtnSave.TabIndex = 9
        Me.BtnSave.Text = "SAVE FILE"
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(7, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 16)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Gate Set"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.tbxActual)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.TbxGTime)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox3.Location = New System.Drawing.Point(13, 399)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(179, 75)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Gate Time, Cycle Time"
        '
        'tbxActual
        '
        Me.tbxActual.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tbxActual.Location = New System.Drawing.Point(96, 44)
        Me.tbxActual.Name = "tbxActual"
        Me.tbxActual.ReadOnly = True
        Me.tbxActual.Size = New System.Drawing.Size(76, 22)
        Me.tbxActual.TabIndex = 11
        Me.tbxActual.Text = "10"
        Me.tbxActual.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(96, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 16)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Cycle Time:"
        '
        'tbxAveFreq
        '
        Me.tbxAveFreq.Location = New System.Drawing.Point(12, 365)
        Me.tbxAveFreq.Name = "tbxAveFreq"
        Me.tbxAveFreq.Size = New System.Drawing.Size(157, 22)
        Me.tbxAveFreq.TabIndex = 13
        Me.tbxAveFreq.Text = "0"
        Me.tbxAveFreq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(12, 346)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(127, 16)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Average Frequency"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(525, 487)
        Me.Controls.Add(Me.tbxAveFreq)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.TbxNominal)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbxContent)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.BtnRun)
        Me.Controls.Add(Me.tbxFileName)
        Me.Controls.Add(Me.BtnSel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "Form1"
        Me.Text = "FA-2 File Converter"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents BtnSel As Button
    Friend WithEvents tbxFileName As TextBox
    Friend WithEvents BtnRun As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents RbFreqRaw As RadioButton
    Friend WithEvents RbFreqError As RadioButton
    Friend WithEvents RbFreqFraction As RadioButton
    Friend WithEvents tbxContent As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TbxNominal As TextBox
    Friend WithEvents TbxGTime As TextBox
    Friend WithEvents BtnSave As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents RbF1File As RadioButton
    Friend WithEvents RbTF1File As RadioButton
    Friend WithEvents RbTF2Files As RadioButton
    Friend WithEvents tbxActual As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents RbFT1File As RadioButton
    Friend WithEvents tbxAveFreq As TextBox
    Friend WithEvents Label4 As Label
End Class
