Imports AllanDev
Imports System.Windows.Forms.DataVisualization.Charting

Public Class AllanDevTests
    Inherits FormTests(Of Form1)

    ''' <summary>
    ''' Copies the named series' points into an array so the assertions read a snapshot; a name with
    ''' no series throws ArgumentException from the collection's name indexer.
    ''' </summary>
    Private Function Points(chart As Chart, series As String) As DataPoint()
        Return chart.Series(series).Points.ToArray()
    End Function

    ''' <summary>
    ''' Reads the samples back one by one through Yget, for indexes 0 to Length − 1, so the result
    ''' follows the order in which they were stored.
    ''' </summary>
    Private Function SampleValues() As Double()
        Return Enumerable.Range(0, Form.Samples.Length).Select(Function(i) Form.Samples.Yget(i)).ToArray()
    End Function

    ''' <summary>
    ''' Both buttons of each radio pair are set explicitly, so the choice does not depend on one
    ''' button unchecking its sibling. Boxes not touched here, such as the state count, separation
    ''' and Std Dev, keep whatever the form or the test left in them.
    ''' </summary>
    Private Sub Generate(points As Integer, Optional normal As Boolean = False, Optional discrete As Boolean = False, Optional randomWalk As Boolean = False)
        Form.tbxNumPnts.Text = points.ToString()
        Form.rbNormal.Checked = normal
        Form.rbUnif.Checked = Not normal
        Form.rbDiscr.Checked = discrete
        Form.rbCont.Checked = Not discrete
        Form.cbxRW.Checked = randomWalk
        Form.btnGen.PerformClick()
    End Sub

    <Fact>
    Public Sub GenerateFillsSamplesAndShowsHistogram()
        Generate(1000)
        Assert.Equal(1000, Form.Samples.Length)
        Dim bins = Points(Form.Chart1, "Series1")
        Assert.Equal(SeriesChartType.Column, Form.Chart1.Series("Series1").ChartType)
        ' 20 states of width 1 centred on 0; a uniform spread of Std Dev 3 stays inside them.
        Assert.Equal(Enumerable.Range(0, 20).Select(Function(i) i - 9.5), bins.Select(Function(p) p.X))
        ' Every sample lands in a bin, so the bin counts add up to the 1000 samples.
        Assert.Equal(1000.0, bins.Sum(Function(p) p.Y))
        ' A uniform spread on [−a, a] has standard deviation a/√3, so with Std Dev 3 no sample can
        ' be farther than √3 × 3 ≈ 5.196 from 0.
        Assert.All(SampleValues(), Sub(y) Assert.InRange(Math.Abs(y), 0, Math.Sqrt(3) * 3))
    End Sub

    <Theory>
    <InlineData(False, False)>
    <InlineData(True, False)>
    <InlineData(True, True)>
    Public Sub DiscreteGeneratorsGiveStateCentresAndRandomWalkSumsThem(normal As Boolean, randomWalk As Boolean)
        Form.tbxNumDisSts.Text = "5"
        Form.tbxDiscrSep.Text = "0.5"
        Form.tbxStdDev.Text = "1"
        Generate(400, normal, True, randomWalk)
        Dim values = SampleValues()
        ' A random walk stores running sums, so its steps are recovered as the first value and
        ' then each value minus the one before it.
        Dim steps = If(randomWalk, values.Select(Function(y, i) If(i = 0, y, y - values(i - 1))).ToArray(), values)
        ' Five states 0.5 apart, centred on 0.
        Dim centres = {-1.0, -0.5, 0.0, 0.5, 1.0}
        ' The 1e-9 tolerance absorbs the rounding that running sums add to a step.
        Assert.All(steps, Sub(s) Assert.Contains(centres, Function(c) Math.Abs(c - s) < 0.000000001))
        ' With 400 draws, more than two distinct steps shows that the generator does not sit on
        ' one or two states.
        Assert.True(steps.Distinct().Count() > 2)
    End Sub

    <Fact>
    Public Sub ZeroDiscreteStatesIsRaisedToOneWithMessage()
        Form.tbxNumDisSts.Text = "0"
        Using dialogs As New Dialogs()
            Generate(10)
            ' Dialogs presses OK on the message box so Generate's click can finish; exactly one
            ' box must appear.
            Assert.Contains("Number states changed to the minimum of 1", Assert.Single(dialogs.Shown))
        End Using
        Assert.Equal("1", Form.tbxNumDisSts.Text)
        ' With the state count raised to 1, the histogram has one bin.
        Assert.Single(Points(Form.Chart1, "Series1"))
    End Sub

    <Fact>
    Public Sub PlotRandShowsSamplesByIndexAsLineOrPoints()
        Generate(50)
        Form.btnPlotRand.PerformClick()
        ' Line is shown while rbPnt is left unchecked.
        Assert.Equal(SeriesChartType.Line, Form.Chart1.Series("Series1").ChartType)
        Assert.Equal(SampleValues(), Points(Form.Chart1, "Series1").Select(Function(p) p.Y))
        Form.rbPnt.Checked = True
        Form.btnPlotRand.PerformClick()
        Assert.Equal(SeriesChartType.Point, Form.Chart1.Series("Series1").ChartType)
        Assert.Equal(50, Points(Form.Chart1, "Series1").Length)
    End Sub

    <Fact>
    Public Sub PlotAvarAdevAgainstNTauLogLog()
        Generate(1000)
        Form.tbxNTAUmax.Text = "100"
        Form.btnAVAR.PerformClick()
        Dim avar1 = CalcAVAR(Form.Samples, 1)
        Assert.Equal(avar1.ToString("0.00e+00"), Form.tbxAvar.Text)
        Assert.Equal(Math.Sqrt(avar1).ToString("0.00e+00"), Form.tbxAdev.Text)
        Dim deviation = Points(Form.Chart2, "Series2")
        Assert.Equal(Enumerable.Range(1, 100).Select(Function(n) CDbl(n)), deviation.Select(Function(p) p.X))
        ' X starts at nTau 1, so index 36 holds nTau 37, and the deviation plotted there is the
        ' square root of that variance.
        Assert.Equal(Math.Sqrt(CalcAVAR(Form.Samples, 37)), deviation(36).Y)
        ' The variance series stays empty while cbxPlotVar is unchecked.
        Assert.Empty(Points(Form.Chart2, "Series1"))
        Assert.True(Form.Chart2.ChartAreas("ChartArea1").AxisX.IsLogarithmic)
        Assert.True(Form.Chart2.ChartAreas("ChartArea1").AxisY.IsLogarithmic)
        ' Max nTau past half the samples is cut to half; the variance is plotted when checked.
        Form.tbxNTAUmax.Text = "900"
        Form.cbxPlotVar.Checked = True
        Form.btnAVAR.PerformClick()
        ' 900 is more than 1000 / 2, so nTau runs only from 1 to 500.
        Assert.Equal(500, Points(Form.Chart2, "Series1").Length)
        Assert.Equal(CalcAVAR(Form.Samples, 500), Points(Form.Chart2, "Series1").Last().Y)
        ' One discrete state gives constant samples, so the first variance is already zero.
        Form.tbxNumDisSts.Text = "1"
        Generate(64, discrete:=True)
        Using dialogs As New Dialogs()
            Form.btnAVAR.PerformClick()
            Assert.Contains("NOTE: zero found", Assert.Single(dialogs.Shown))
        End Using
        ' tbxNTAUmax is still 900, more than 64 / 2, so it is cut to 32 points, all of them zero.
        Assert.Equal(Enumerable.Repeat(0.0, 32), Points(Form.Chart2, "Series1").Select(Function(p) p.Y))
    End Sub

    <Fact>
    Public Sub SaveSamplesAndOpenThemBack()
        Dim file = Path.GetTempFileName()
        Try
            Generate(64, randomWalk:=True)
            Dim saved = SampleValues()
            ' The save dialog is answered with the temporary file's path.
            Using New Dialogs(file)
                Form.mnuFsaveSamp.PerformClick()
            End Using
            Assert.Equal(saved.Select(Function(y) y.ToString()), IO.File.ReadAllLines(file))
            ' This box is changed first so that the 64 asserted below can only come from opening
            ' the file.
            Form.tbxNumPnts.Text = "5"
            Using New Dialogs(file)
                Form.mnuFopenSamp.PerformClick()
            End Using
            Assert.Equal("64", Form.tbxNumPnts.Text)
            ' The samples are compared as text, the form the file holds, so the check does not
            ' rest on parsing giving back identical doubles.
            Assert.Equal(saved.Select(Function(y) y.ToString()), SampleValues().Select(Function(y) y.ToString()))
            Assert.Equal(64, Points(Form.Chart1, "Series1").Length)
            ' Opening the file also recomputes the nTau 1 variance into tbxAvar.
            Assert.Equal(CalcAVAR(Form.Samples, 1).ToString("0.00e+00"), Form.tbxAvar.Text)
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub CalcAvarComparesAdjacentGroupMeans()
        Dim samples As New SamplesLists()
        For Each y In {1.0, 2.0, 3.0, 4.0, 100.0}
            ' Each assignment to Y appends one sample.
            samples.Y = y
        Next
        ' Adjacent differences are 1, 1, 1 and 96; their squares add to 9219, and 9219 / (2 × 4) =
        ' 1152.375.
        Assert.Equal((1 + 1 + 1 + 96 * 96) / (2.0 * 4), CalcAVAR(samples, 1))
        ' Groups (1,2) and (3,4); the trailing sample is left out.
        Assert.Equal(2.0, CalcAVAR(samples, 2))
        ' Only one group of three fits into five samples, so there is no pair to compare, and the
        ' result is NaN.
        Assert.True(Double.IsNaN(CalcAVAR(samples, 3)))
    End Sub

    <Fact>
    Public Sub HistogramCountsHalfOpenBinsAndLeavesOutTheRest()
        ' Four bins of width 0.1 around 0 have edges −0.2, −0.1, 0, 0.1 and 0.2. −0.2 and −0.15
        ' fall in the first bin, and 0, 0.05 and 0.099 fall in the third. 0.2 sits on the top edge
        ' and 5.0 lies outside, so neither is counted.
        Dim samples As New SamplesLists(4, 0.1)
        For Each y In {-0.2, -0.15, 0.0, 0.05, 0.099, 0.2, 5.0}
            samples.Y = y
        Next
        Dim bins = samples.Histogram()
        Assert.Equal({-0.15F, -0.05F, 0.05F, 0.15F}, bins.Select(Function(p) p.X))
        Assert.Equal({2.0F, 0.0F, 3.0F, 0.0F}, bins.Select(Function(p) p.Y))
        ' A width given to the call sets both the centres and the edges.
        bins = samples.Histogram(4, 1.0)
        Assert.Equal({-1.5F, -0.5F, 0.5F, 1.5F}, bins.Select(Function(p) p.X))
        Assert.Equal({0.0F, 2.0F, 4.0F, 0.0F}, bins.Select(Function(p) p.Y))
    End Sub

    <Fact>
    Public Sub SeedOnlyGeneratorDrawsDiscreteNormalStates()
        Dim generator As New RandomNumGenerator(7)
        ' The draw runs on a task with a 5-second wait, so a draw that never returns fails the
        ' test instead of stalling the whole run.
        Dim draw = Threading.Tasks.Task.Run(Function() generator.NextNormalDiscrete())
        Assert.True(draw.Wait(5000))
        ' The default 10 states of width 1.
        Assert.Contains(draw.Result, Enumerable.Range(0, 10).Select(Function(i) i - 4.5))
    End Sub

    <Fact>
    Public Sub RandomWalkStoresRunningSumUntilCleared()
        Dim samples As New SamplesLists(10, 0.1, True)
        samples.Y = 1
        samples.Y = 2
        samples.Y = -1
        ' The steps 1, 2 and −1 are stored as running sums 1, 3 and 2.
        Assert.Equal({1.0, 3.0, 2.0}, {samples.Yget(0), samples.Yget(1), samples.Yget(2)})
        samples.Clear()
        samples.Y = 5
        ' Clear also resets the running sum, so 5 is stored as itself and not as 7.
        Assert.Equal(5.0, samples.Yget(0))
    End Sub
End Class
