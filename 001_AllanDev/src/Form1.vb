' Lets a user generate or load a sequence of samples, view it as a histogram or by index, and plot
' its Allan variance and deviation over a range of lags. GetRandomParms copies the text boxes and
' radio buttons into the form fields, and the load, generate and open handlers call it first.
' Those fields then build the RandomNumGenerator and SamplesLists kept in Generator and Samples.
' Generate fills Samples and draws its histogram in Chart1, and Plot redraws the same samples by
' index. AVAR fills the AVAR array, one entry per lag, plots it in Chart2 and shows the lag-1
' values in text boxes, whether Samples was generated or read from a file.
Imports System.IO
Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting

Public Class Form1

    ''' <summary>
    ''' Number of samples Generate makes; after a file is opened it is reset to the number of values
    ''' read.
    ''' </summary>
    Friend NumPnts As Integer
    Friend NumStates As Integer
    Friend StateWidth As Double
    Friend seed As Integer = 0
    Friend DistrType As DistrTypes
    Friend DistrMode As DistrModes
    Friend StndDev As Double
    Friend flagIsRandWalk As Boolean
    Friend Generator As RandomNumGenerator      'Obj that makes rand nums
    Friend Samples As SamplesLists              'Obj that contains rand nums
    ''' <summary>
    ''' Entry k holds the Allan variance for lag k+1, so AVAR(0) is lag 1.
    ''' </summary>
    Friend AVAR() As Double                     'Variance vector
    Friend Enum DistrTypes
        Normal
        Uniform
        Triangle
    End Enum
    Friend Enum DistrModes
        Continuous
        Discrete
    End Enum

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Setup charts
        Chart1.Legends("Legend1").Enabled = False
        Chart2.Legends("Legend1").Enabled = False
        ' Chart2 Series1 (black) later carries variance and Series2 (blue) deviation, as set up
        ' here.
        Chart1.Series("Series1").ChartType = DataVisualization.Charting.SeriesChartType.Line
        Chart2.Series("Series1").ChartType = DataVisualization.Charting.SeriesChartType.Line
        Chart2.Series("Series1").Color = Color.Black
        Chart2.Series("Series2").ChartType = DataVisualization.Charting.SeriesChartType.Line
        Chart2.Series("Series2").Color = Color.Blue

        Chart1.ChartAreas("ChartArea1").AxisX.LabelStyle.Format = "{0.00e+00}"
        Chart2.ChartAreas("ChartArea1").AxisX.IsLogarithmic = False   'ASSUME 
        Chart2.ChartAreas("ChartArea1").AxisY.IsStartedFromZero = True
        Chart1.Series("Series1").Points.AddY(3)                     'Give Chart1 dimension asap
        Chart2.Series("Series1").Points.AddY(3)
        Chart1.Visible = True
        Chart1.Show()
        Chart2.Visible = True
        Chart2.Show()

        ' Builds the starting Generator and Samples from the initial control values, so Samples
        ' exists before any button is pressed.
        GetRandomParms()                        'get random parms
        Generator = New RandomNumGenerator(seed, StndDev, NumStates, StateWidth)
        GC.Collect()
        Samples = New SamplesLists(NumStates, StateWidth, False)
    End Sub


    Private Sub BtnGen_Click(sender As Object, e As EventArgs) Handles btnGen.Click
        'Generate random numbers
        Try
            GetRandomParms()                        'get random parms
            Generator = New RandomNumGenerator(seed, StndDev, NumStates, StateWidth)
            GC.Collect()
            Samples = New SamplesLists(NumStates, StateWidth, flagIsRandWalk)

            ' Only the four Normal/Uniform and Continuous/Discrete pairs have a branch. Each loop
            ' assigns Samples.Y once per point, NumPnts times in all.
            If DistrType = DistrTypes.Normal And DistrMode = DistrModes.Continuous Then
                For n As Integer = 0 To NumPnts - 1
                    Samples.Y = Generator.NextNormalContinuous
                Next
            ElseIf DistrType = DistrTypes.Normal And DistrMode = DistrModes.Discrete Then
                For n As Integer = 0 To NumPnts - 1
                    Samples.Y = Generator.NextNormalDiscrete
                Next
            ElseIf DistrType = DistrTypes.Uniform And DistrMode = DistrModes.Continuous Then
                For n As Integer = 0 To NumPnts - 1
                    Samples.Y = Generator.NextUniformContinuous
                Next
            ElseIf DistrType = DistrTypes.Uniform And DistrMode = DistrModes.Discrete Then
                For n As Integer = 0 To NumPnts - 1
                    Samples.Y = Generator.NextUniformDiscrete
                Next
            End If
            PlotDistribution(Samples)

        Catch ex As Exception
            MsgBox("Generate Random Numbers; btn" + vbCrLf + ex.ToString, vbOKOnly, "Error")
        End Try
    End Sub


    Friend Sub GetRandomParms()
        Try
            ' Fields are parsed in order. If one parse fails, the catch shows a message and every
            ' field after it keeps its previous value, while those before it are already updated.
            seed = Int32.Parse(tbxSeed.Text)

            ' If neither radio button is checked, DistrType keeps its previous value; the same
            ' holds for DistrMode below.
            If rbNormal.Checked Then
                DistrType = DistrTypes.Normal
            ElseIf rbUnif.Checked Then
                DistrType = DistrTypes.Uniform
            End If
            If rbCont.Checked Then
                DistrMode = DistrModes.Continuous
            ElseIf rbDiscr.Checked Then
                DistrMode = DistrModes.Discrete
            End If

            NumPnts = Int32.Parse(tbxNumPnts.Text)
            ' Counts below 1 become 1 without a message, and the text box is corrected to match.
            If NumPnts < 1 Then
                NumPnts = 1
                tbxNumPnts.Text = "1"
            End If

            ' Abs turns a negative entry into a positive one, for example "-5" into 5, so only an
            ' entry of 0 reaches the clamp and its message.
            NumStates = Abs(Int32.Parse(tbxNumDisSts.Text))
            If NumStates < 1 Then
                tbxNumDisSts.Text = "1"
                NumStates = 1
                MsgBox("Number states changed to the minimum of 1", vbOKOnly, "Error")
            End If

            ' Abs keeps the spread and the state spacing non-negative whatever sign is typed.
            StndDev = Abs(Double.Parse(tbxStdDev.Text))
            StateWidth = Abs(Double.Parse(tbxDiscrSep.Text))
            flagIsRandWalk = cbxRW.Checked
        Catch ex As Exception
            MsgBox("Read parameters" + vbCrLf + ex.ToString, vbOKOnly, "Error")
        End Try
    End Sub


    Private Sub PlotDistribution(Samps As SamplesLists)
        Chart1.Series("Series1").Points.Clear()
        ' Switches the series to columns. PlotRand changes it back to line or point, so the two
        ' plots share Series1.
        Chart1.Series("Series1").ChartType = DataVisualization.Charting.SeriesChartType.Column

        Dim point() As PointF = Samps.Histogram()

        For n As Integer = 0 To point.Length - 1
            Chart1.Series("Series1").Points.AddXY(point(n).X, point(n).Y)   'Midpts version1
        Next
        Chart1.Update()
    End Sub


    Private Sub BtnPlotRand_Click(sender As Object, e As EventArgs) Handles btnPlotRand.Click
        '       DISPLAYS SAMPLING BY INDEX NUMBER AND VALUE
        Try
            PlotRand(Samples)
        Catch ex As Exception
            MsgBox("Plot Random Numbers: PlotRand" + vbCrLf + ex.ToString, vbOKOnly, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Each sample is added with Points.Add, so its X position is its index. If neither radio
    ''' button is checked, the series keeps its last chart type, which may be Column from the
    ''' histogram.
    ''' </summary>
    Private Sub PlotRand(Samps As SamplesLists)
        'FIRST, PLOT VALUE VS INDEX IN SERIES 1
        '       DISPLAYS SAMPLING BY INDEX NUMBER AND VALUE
        Select Case True
            Case rbLine.Checked
                Chart1.Series("Series1").ChartType = DataVisualization.Charting.SeriesChartType.Line
            Case rbPnt.Checked
                Chart1.Series("Series1").ChartType = DataVisualization.Charting.SeriesChartType.Point
        End Select
        Chart1.Series("Series1").Points.Clear()
        For n As Integer = 0 To Samps.Length - 1
            Chart1.Series("Series1").Points.Add(Samps.Yget(n))
        Next
        ' DoEvents lets pending window messages, such as repaints, run before the chart is
        ' updated.
        Application.DoEvents()
        Chart1.Update()
    End Sub


    Private Sub BtnAVAR_Click(sender As Object, e As EventArgs) Handles btnAVAR.Click
        Try
            ' RunAVAR fills and plots every lag first. Calc2PointAVAR then fills the text boxes
            ' with the lag-1 result only.
            RunAVAR(Samples)
            Calc2PointAVAR(Samples)
        Catch ex As Exception
            MsgBox("AVAR ADEV: RunAVAR" + vbCrLf + ex.ToString, vbOKOnly, "Error")
        End Try
    End Sub

    Private Sub Calc2PointAVAR(Samps As SamplesLists)
        Try
            ' The maximum lag is parsed here but not used below; a text box that cannot be parsed
            ' still ends in the error message.
            Dim NTAU As Integer = Int32.Parse(tbxNTAUmax.Text)      'Max time lag
            Dim VAR As Double = CalcAVAR(Samps, 1)
            ' Variance and deviation are shown in scientific form, for example 0.000123 as
            ' "1.23e-04".
            tbxAvar.Text = VAR.ToString("0.00e+00")
            tbxAdev.Text = Format(Sqrt(VAR), "0.00e+00")
        Catch ex As Exception
            MsgBox(ex.ToString, vbOKOnly, "Error")
        End Try
    End Sub

    Private Sub RunAVAR(Samps As SamplesLists)
        'LOOP THR ALL VALID RATIOS FOR TIME INTERVALS, GET VARIANCE FOR EACH
        Dim NTAU As Integer = CInt(Min(Int32.Parse(tbxNTAUmax.Text), Floor(Samps.Length / 2)))
        ReDim AVAR(0 To NTAU - 1)

        ' Lag n is stored at index n-1.
        For n As Integer = 1 To NTAU
            AVAR(n - 1) = CalcAVAR(Samps, n)
        Next
        ReDim Preserve AVAR(0 To NTAU - 1)   'RETAIN CONTENTS
        PlotAllan(AVAR, cbxPlotDev.Checked, cbxPlotVar.Checked)
    End Sub

    Private Sub PlotAllan(ByRef AVAR() As Double, FlagPlotDev As Boolean, FlagPlotVar As Boolean)
        Dim flagFirstZero As Boolean = True

        ' Both series are cleared each call, so only the curves chosen by the two check boxes
        ' remain.
        Chart2.Series("Series1").Points.Clear()                         'Point data
        Chart2.Series("Series2").Points.Clear()                         'Line data
        For n As Integer = 0 To AVAR.Length - 1
            ' A zero would break the logarithmic axes set below, so it is replaced by the entry
            ' before it. A zero first entry has none before it and stays. AVAR is changed in place,
            ' and the message shows once per call.
            If AVAR(n) = 0 And n > 0 Then
                AVAR(n) = AVAR(n - 1)
                If flagFirstZero = True Then MsgBox("NOTE: zero found, so previous nonzero substituted")
                flagFirstZero = False
            End If
            ' X is the lag, n+1, so the first point sits at 1, where a logarithmic axis can show
            ' it.
            If FlagPlotVar Then Chart2.Series("Series1").Points.AddXY(n + 1, AVAR(n))
            If FlagPlotDev Then Chart2.Series("Series2").Points.AddXY(n + 1, Sqrt(AVAR(n)))
            Application.DoEvents()
        Next
        ' Log scaling and a non-zero start are set only after the points exist. Each point then
        ' has interval n+1 of 1 or more, and a value that is not zero unless the first one was.
        Chart2.ChartAreas("ChartArea1").AxisY.IsStartedFromZero = False
        ' These axis settings stay on the chart afterwards, so later plots also use logarithmic
        ' axes.
        Chart2.ChartAreas("ChartArea1").AxisX.IsLogarithmic = True   'ASSUME 
        Chart2.ChartAreas("ChartArea1").AxisY.IsLogarithmic = True   'ASSUME 
        Chart2.Update()
    End Sub


    Private Sub MnuFsaveSamp_Click(sender As Object, e As EventArgs) Handles mnuFsaveSamp.Click
        'FILE, SAVE SAMPLE ARRAY TO FILE
        Dim StreamWriter01 As StreamWriter
        Dim outFname As String = ""

        ' Without a sample list there is nothing to write, so the dialog is not shown.
        If Samples Is Nothing Then Exit Sub

        Try
            sfd01.DefaultExt = "txt"                    'Sets DEFAULT
            sfd01.AddExtension = True                   'Complete DEFAULT procedure

            If sfd01.ShowDialog = Windows.Forms.DialogResult.OK Then
                outFname = sfd01.FileName
                If outFname = "" Then Exit Sub

                StreamWriter01 = New StreamWriter(outFname)

                ' Writes one value per line with its default ToString text, which is the format
                ' the open handler reads back line by line.
                For nn As Integer = 0 To Samples.Length - 1
                    StreamWriter01.WriteLine(Samples.Yget(nn).ToString)
                Next
                StreamWriter01.Close()
                StreamWriter01.Dispose()
            End If

        Catch ex As Exception
            MsgBox(ex.ToString, vbOKOnly, "Error")
        End Try
    End Sub

    Private Sub MnuFopenSamp_Click(sender As Object, e As EventArgs) Handles mnuFopenSamp.Click
        'FILE, OPEN SAMPLE ARRAY FROM FILE
        Dim StreamReader01 As StreamReader = Nothing

        Try
            ' Parameters are read first so a new SamplesLists gets the current state count and
            ' width.
            GetRandomParms()                        'get random parms

            Dim outFname As String = ""
            sfd01.DefaultExt = "txt"                    'Sets DEFAULT
            sfd01.AddExtension = True                   'Complete DEFAULT procedure

            If ofd01.ShowDialog = Windows.Forms.DialogResult.OK Then
                outFname = ofd01.FileName               'Complete path name
                If outFname = "" Then Exit Sub
                If Samples Is Nothing Then          'Make new samplelist
                    Samples = New SamplesLists(NumStates, StateWidth, False)
                Else                                'Clear old samples
                    Samples.Clear()
                    Samples.IsRandomWalk = False        'File values are stored as read
                End If
                StreamReader01 = New StreamReader(outFname)

                While StreamReader01.EndOfStream = False
                    ' Each line is converted with CType, so an empty or non-numeric line throws.
                    ' That goes to the catch, and the samples read before it stay in the list.
                    Samples.Y = CType(StreamReader01.ReadLine, Double)  'Get rand val
                End While
                ' The text box is updated too, so the next Generate makes as many samples as the
                ' file held.
                NumPnts = Samples.Length                'Reset samp count
                tbxNumPnts.Text = NumPnts.ToString      'Put new val in TEXTBOX

                StreamReader01.Close()
                StreamReader01.Dispose()

                PlotRand(Samples)                       'Paste to CHART 1
                ' The lag-1 values are computed only when at least 4 samples were read; with
                ' fewer, the text boxes keep their old values.
                If NumPnts >= 4 Then Calc2PointAVAR(Samples)

            End If
        Catch ex As Exception
            ' Closes the reader when an error stops the read, since the Close call above is then
            ' skipped.
            If StreamReader01 IsNot Nothing Then StreamReader01.Close()
            MsgBox(ex.ToString, vbOKOnly, "Error")
        End Try
    End Sub

End Class
