Imports FE5650A

Public Class FE5650ATests
    Inherits FormTests(Of Form1)

    ''' <summary>The Set Frequency digits, most significant first.</summary>
    Private Function Digits() As String
        ' Each box holds one hex digit, and X with no width gives a single character, so the
        ' result is always eight digits long.
        Return String.Concat({Form.NUD7, Form.NUD6, Form.NUD5, Form.NUD4, Form.NUD3, Form.NUD2, Form.NUD1, Form.NUD0}.Select(Function(n) CInt(n.Value).ToString("X")))
    End Function

    <Fact>
    Public Sub StartShowsDefaultCodeAndFout()
        Assert.Equal("32F0AD80", Digits())
        ' The default code 32F0AD80 gives exactly 10 MHz.
        Assert.Equal("10000000.000", Form.TBx_Fset.Text)
    End Sub

    <Fact>
    Public Sub DigitChangeRecomputesFoutAndFoutSetsDigits()
        Form.NUD7.Value = 2
        Assert.Equal("6859058.951", Form.TBx_Fset.Text)
        ' Only the top digit changed.
        Assert.Equal("22F0AD80", Digits())
        Form.TBx_Fset.Text = "5000000"
        Assert.Equal("197856C0", Digits())
        ' Typing Fout sets the digits but leaves the typed text as it is, without reformatting it.
        Assert.Equal("5000000", Form.TBx_Fset.Text)
        ' A Fout that does not parse leaves the digits as they are.
        Form.TBx_Fset.Text = "5 MHz"
        Assert.Equal("197856C0", Digits())
    End Sub

    <Fact>
    Public Sub CalcGivesRAndLeavesItOnBadInput()
        Form.BtnCalc.PerformClick()
        Assert.Equal("50255056.7807134", Form.TBx_R.Text)
        Form.Tbx_DefFreq.Text = "10000001"
        Form.BtnCalc.PerformClick()
        ' 50255056.7807134 × 10000001 / 10000000 ≈ 50255061.806219, so at a fixed code R scales
        ' with the default frequency.
        Assert.Equal("50255061.806219", Form.TBx_R.Text)
        ' A zero code and a code that is not hex both leave the last R in place.
        For Each code In {"0", "XYZ"}
            Form.TBx_DefFcode.Text = code
            Form.BtnCalc.PerformClick()
            Assert.Equal("50255061.806219", Form.TBx_R.Text)
        Next
    End Sub

    <Fact>
    Public Sub SaveWritesParametersAndGetReadsThemBack()
        Dim file = Path.GetTempFileName()
        Try
            Dim boxes = {Form.Tbx_DefFreq, Form.TBx_DefFcode, Form.TBx_R}
            Dim values = {"5000000.000", "197856C0", "50255000.5"}
            For i = 0 To 2
                boxes(i).Text = values(i)
            Next
            Using New Dialogs(file)
                Form.BtnSave.PerformClick()
            End Using
            ' The file holds one value per line, in the order of boxes.
            Assert.Equal(values, IO.File.ReadAllLines(file))
            For Each box In boxes
                box.Text = ""
            Next
            Using New Dialogs(file)
                Form.BtnGet.PerformClick()
            End Using
            Assert.Equal(values, boxes.Select(Function(b) b.Text))
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub DoubleClickOnRTogglesReadOnly()
        ' OnMouseDoubleClick is protected, so the test reaches it through reflection to raise the
        ' event on TBx_R.
        Dim doubleClick = Sub() GetType(Control).GetMethod("OnMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(Form.TBx_R, {New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0)})
        Assert.True(Form.TBx_R.ReadOnly)
        doubleClick()
        Assert.False(Form.TBx_R.ReadOnly)
        ' The box turns white while it can be edited.
        Assert.Equal(Drawing.Color.White, Form.TBx_R.BackColor)
        doubleClick()
        Assert.True(Form.TBx_R.ReadOnly)
        Assert.NotEqual(Drawing.Color.White, Form.TBx_R.BackColor)
    End Sub
End Class

''' <summary>
''' Through the oscillator stand-in: the test command runs under stubs/Oscillator/with-device.sh 5,
''' which links COM5 in the folder it names in DEVICE_DIR.
''' </summary>
Public Class FE5650ASerialTests
    Inherits FormTests(Of Form1)

    Public Sub New()
        ' Moving the working directory into DEVICE_DIR lets port number 5 find the COM5 link kept
        ' in that folder.
        Environment.CurrentDirectory = Environment.GetEnvironmentVariable("DEVICE_DIR")
        Form.TBx_SerPrtNum.Text = "5"
    End Sub

    ''' <summary>
    ''' Returns the whole received box, which keeps earlier replies unless it has been cleared.
    ''' </summary>
    Private Function Send(command As String) As String
        Form.TBx_Cmd.Text = command
        Form.Btn_Send.PerformClick()
        Return Form.TBx_RcvdData.Text
    End Function

    <Fact>
    Public Sub ConnectAndDisconnectOrShowError()
        Form.Btn_Conct.PerformClick()
        Assert.True(Form.SerialPort1.IsOpen)
        Assert.Equal("Disconnect", Form.Btn_Conct.Text)
        Form.Btn_Conct.PerformClick()
        Assert.False(Form.SerialPort1.IsOpen)
        Assert.Equal("Connect", Form.Btn_Conct.Text)
        ' A port number that is not a number must produce one message, and the port must stay
        ' closed.
        Form.TBx_SerPrtNum.Text = "five"
        Using dialogs As New Dialogs()
            Form.Btn_Conct.PerformClick()
            Assert.Single(dialogs.Shown)
        End Using
        Assert.False(Form.SerialPort1.IsOpen)
    End Sub

    <Fact>
    Public Sub SendShowsReplyAsTextAndHex()
        Form.Btn_Conct.PerformClick()
        ' Clearing first means the box holds only the replies to these two sends.
        Form.Btn_Clear.PerformClick()
        Send("F=32F0AD80")
        Dim shown = Send("S")
        Assert.Contains("F=32F0AD80 OK" & vbCrLf, shown)
        Assert.Contains("Hz F=32F0AD80" & vbCrLf, shown)
        ' The hex line of the first reply is followed by a line break and then the text of the
        ' second reply.
        Assert.Contains("46 3D 33 32 46 30 41 44 38 30 20 4F 4B 0D 0A " & vbCrLf & "R=", shown)
        Form.Btn_Clear.PerformClick()
        Assert.Equal("", Form.TBx_RcvdData.Text)
        ' With auto-clear on, each send empties the box first, so the ERR reply to X is gone by
        ' the next send.
        Form.CBxAutoClear.Checked = True
        Send("X")
        shown = Send("R=50255000.5")
        Assert.DoesNotContain("ERR", shown)
        Assert.Contains("R=50255000.5 OK", shown)
    End Sub

    <Fact>
    Public Sub SetFrequencySendsCodeAndAutoSendFollowsDigits()
        Form.Btn_Conct.PerformClick()
        Form.CBxAutoClear.Checked = True
        Form.NUD7.Value = 2
        Form.Btn_SendFreq.PerformClick()
        Assert.Contains("F=22F0AD80 OK", Form.TBx_RcvdData.Text)
        Assert.Contains("F=22F0AD80", Send("S"))
        Form.CBx_AutoSend.Checked = True
        ' With AutoSend on, changing a digit sends the new code without pressing Set Frequency.
        Form.NUD0.Value = 1
        Assert.Contains("F=22F0AD81 OK", Form.TBx_RcvdData.Text)
        Assert.Contains("F=22F0AD81", Send("S"))
        ' AutoSend sends a code below 0x10000000 with its leading zero.
        Form.NUD7.Value = 0
        Assert.Contains("F=02F0AD81 OK", Form.TBx_RcvdData.Text)
        Assert.Contains("F=02F0AD81", Send("S"))
    End Sub
End Class
