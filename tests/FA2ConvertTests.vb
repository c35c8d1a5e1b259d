Imports FA2Convert

Public Class FA2ConvertTests
    Inherits FormTests(Of Form1)
    ''' <summary>
    ''' Each test instance gets its own fresh temporary folder, and Dispose deletes it with
    ''' everything in it.
    ''' </summary>
    Private ReadOnly _dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    Public Overrides Sub Dispose()
        MyBase.Dispose()
        Directory.Delete(_dir, True)
    End Sub

    ''' <summary>
    ''' Writes the lines to a new file, queues that path for the open dialog, and clicks Select. The
    ''' Dialogs is returned still running, so the caller can read the messages and must dispose it.
    ''' </summary>
    Private Function Load(ParamArray lines() As String) As Dialogs
        Dim log = Path.Combine(_dir, Path.GetRandomFileName())
        File.WriteAllLines(log, lines)
        Dim dialogs As New Dialogs(log)
        Form.BtnSel.PerformClick()
        Return dialogs
    End Function

    Private Sub LoadThreeReadings()
        ' Disposed at once, since none of its callers reads messages.
        Load("1:00:10: F:10000000.0012", "1:00:20: F:10000000.0016", "1:00:30.5: F:9999999.9990").Dispose()
    End Sub

    <Fact>
    Public Sub SelectShowsContentAverageAndCycleTime()
        LoadThreeReadings()
        Assert.Equal("1:00:10: F:10000000.0012" & vbCrLf & "1:00:20: F:10000000.0016" & vbCrLf & "1:00:30.5: F:9999999.9990" & vbCrLf, Form.tbxContent.Text)
        ' The offsets from 10 MHz are 0.0012, 0.0016 and −0.0010, and their mean is 0.0018 / 3 =
        ' 0.0006.
        Assert.Equal(10000000.0006D, Math.Round(Decimal.Parse(Form.tbxAveFreq.Text), 10))
        ' The times are 10, 20 and 30.5 seconds, which gives a mean interval of (30.5 − 10) / 2 =
        ' 10.25.
        Assert.Equal("10.25", Form.tbxActual.Text)
    End Sub

    <Fact>
    Public Sub SelectShowsErrorForLineWithoutReadingOrSingleReading()
        Using dialogs = Load("0:00:10: F:10000000.0012", "0:00:20")
            Assert.Single(dialogs.Shown)
            ' The error message names the line that has no reading.
            Assert.Contains(":00:20", dialogs.Shown(0))
        End Using
        ' After the error the average stays at 0.
        Assert.Equal("0", Form.tbxAveFreq.Text)
        Using dialogs = Load("0:00:10: F:10000000.0012")
            Assert.Contains("insufficient number of data points", Assert.Single(dialogs.Shown))
        End Using
    End Sub

    <Theory>
    <InlineData("Fractional", "10  0.00000000012|20  0.00000000016|30.5  -0.0000000001")>
    <InlineData("Error", "10  0.0012|20  0.0016|30.5  -0.0010")>
    <InlineData("Raw", "10  10000000.0012|20  10000000.0016|30.5  9999999.9990")>
    Public Sub RunConvertsAndShiftsTimesToGate(format As String, expected As String)
        LoadThreeReadings()
        ' The output format is chosen by finding the radio button in GroupBox2 whose caption
        ' matches.
        Form.GroupBox2.Controls.OfType(Of RadioButton)().Single(Function(r) r.Text = format).Checked = True
        Form.BtnRun.PerformClick()
        Assert.Equal(expected.Replace("|", vbCrLf) & vbCrLf, Form.tbxContent.Text)
        ' Each Run starts again from the loaded times.
        Form.TbxGTime.Text = "0"
        Form.BtnRun.PerformClick()
        Assert.StartsWith("0  ", Form.tbxContent.Text)
    End Sub

    <Fact>
    Public Sub RunShowsErrorForNoReadingsOrNominalZero()
        Form.RbFreqRaw.Checked = True
        Using dialogs As New Dialogs()
            Form.BtnRun.PerformClick()
            Assert.Contains("List empty", Assert.Single(dialogs.Shown))
        End Using
        LoadThreeReadings()
        Form.RbFreqFraction.Checked = True
        ' A nominal frequency of 0 would be a divisor in the fractional format, so Run must refuse
        ' it.
        Form.TbxNominal.Text = "0"
        Using dialogs As New Dialogs()
            Form.BtnRun.PerformClick()
            Assert.Contains("Nominal frequency must be", Assert.Single(dialogs.Shown))
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesEachLayoutBesideTheChosenName()
        LoadThreeReadings()
        Form.RbFreqRaw.Checked = True
        Form.BtnRun.PerformClick()
        Dim chosen = Path.Combine(_dir, "run.txt")
        ' All four layouts are saved under the same chosen name; the file names show that each
        ' layout adds its own suffix.
        For Each fileLayout In {Form.RbTF1File, Form.RbFT1File, Form.RbTF2Files, Form.RbF1File}
            fileLayout.Checked = True
            Using New Dialogs(chosen)
                Form.BtnSave.PerformClick()
            End Using
        Next
        Dim read = Function(suffix As String) String.Join("|", File.ReadAllLines(Path.Combine(_dir, "run-" & suffix & ".txt")))
        Assert.Equal("10,10000000.0012|20,10000000.0016|30.5,9999999.9990", read("TF"))
        Assert.Equal("10000000.0012,10|10000000.0016,20|9999999.9990,30.5", read("FT"))
        Assert.Equal("10|20|30.5", read("T"))
        Assert.Equal("10000000.0012|10000000.0016|9999999.9990", read("F"))
        ' Five file names are read but only four files exist, so two layouts write to the same
        ' run-F file.
        Assert.Equal(4, Directory.GetFiles(_dir, "run-*").Length)
    End Sub
End Class
