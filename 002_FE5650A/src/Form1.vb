Public Class Form1
    ''' <summary>
    ''' Reply buffer plus the count of bytes actually received. ReDim buf(n) gives n + 1 elements,
    ''' so ReplyBuffer(100) holds 101 bytes.
    ''' </summary>
    Structure ReplyBuffer
        Friend buf() As Byte
        Friend len As Byte
        Public Sub New(ByVal n As Byte)
            ReDim buf(n)
        End Sub
    End Structure

    ''' <summary>
    ''' These flags stop NUD_ValueChanged and TBx_Fset_TextChanged from triggering each other in a
    ''' loop.
    ''' </summary>
    Structure Flags
        Friend AllowSpinHandler As Boolean
        Friend AllowFreqHandler As Boolean
        Friend Form1Loaded As Boolean
        Public Sub New(ByVal value As Boolean)
            AllowSpinHandler = value
            AllowFreqHandler = value
            Form1Loaded = False
        End Sub
    End Structure
    Friend Flag As New Flags(True)

    Friend WithEvents SerialPort1 As IO.Ports.SerialPort
    Friend WithEvents OFD As OpenFileDialog
    Friend WithEvents SFD As SaveFileDialog

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "FE5650A Interface"

        ' Instanciate Serial Port 1
        SerialPort1 = New IO.Ports.SerialPort

        ' Search for attached serial ports
        Select Case My.Computer.Ports.SerialPortNames.Count
            Case Is > 1
                For Each Str As String In My.Computer.Ports.SerialPortNames
                    TBx_RcvdData.Text &= Str & vbLf & ChrW(13)
                Next
            Case Is = 1
                Dim s As String = My.Computer.Ports.SerialPortNames.Item(0)
                ' Strips the "COM" prefix. Btn_Conct_Click adds it back when it builds PortName.
                s = s.Substring(3)
                TBx_SerPrtNum.Text = s.Trim
            Case Is = 0 : TBx_RcvdData.Text = "No Comm Port/Devices - attach/install USB device"
        End Select

        ' Update NumUpDown Tag fields with respective digit from default fcode
        SubUpdateNUDs({0, 8, 13, 10, 0, 15, 2, 3})

        'Create OpenFileDialog and SaveFileDialog objects
        OFD = New OpenFileDialog()
        SFD = New SaveFileDialog()

        'Set initial directory for file dialogs to same as application directory
        OFD.InitialDirectory = My.Application.Info.DirectoryPath
        SFD.InitialDirectory = My.Application.Info.DirectoryPath

        'Update back color of TBX_R as defined in designer
        If TBx_R.ReadOnly Then
            TBx_R.BackColor = Color.FromArgb(255, 180, 255, 255)
        Else
            TBx_R.BackColor = Color.White
        End If

        'Set Flag.Form1Load = true indicating that Form1 is exited and has completed loading all controls
        Flag.Form1Loaded = True

    End Sub

    Private Sub Form1_Closing(sender As Object, e As EventArgs) Handles Me.Closing
        ' Close Serial Port 1 if Form1 is closed before serial port has been closed
        If SerialPort1.IsOpen Then SerialPort1.Close()
    End Sub

    Private Sub Btn_Conct_Click(sender As Object, e As EventArgs) Handles Btn_Conct.Click
        ' Serial port connect/disconnect button
        Try
            ' Close serial port if it is open
            If SerialPort1.IsOpen Then
                SerialPort1.Close()
                Btn_Conct.Text = "Connect"

            Else
                ' Serial port connected, set desired port parameters and then open port
                With SerialPort1
                    ' A non-numeric baud or port number throws here; the port stays closed and the
                    ' message is shown.
                    .BaudRate = Integer.Parse(TBx_SerPrtBaud.Text)
                    .Parity = IO.Ports.Parity.None
                    .DataBits = 8
                    .StopBits = IO.Ports.StopBits.One
                    .Handshake = IO.Ports.Handshake.None
                    .PortName = "COM" & Integer.Parse(TBx_SerPrtNum.Text).ToString
                    .ReadBufferSize = 512
                    .ReadTimeout = 500
                End With
                SerialPort1.Open()
                Btn_Conct.Text = "Disconnect"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub Btn_Clear_Click(sender As Object, e As EventArgs) Handles Btn_Clear.Click
        ' Clear recieved data textbox
        TBx_RcvdData.Text = ""
    End Sub

    Private Sub Btn_Send_Click(sender As Object, e As EventArgs) Handles Btn_Send.Click
        ' Extract command from send command textbox
        Dim cmdSend As String = TBx_Cmd.Text & ChrW(13)
        ' Send command, read reply, and write to recieved data textbox
        SendCmd_WriteTBx(cmdSend)
    End Sub

    Private Sub Btn_SendFreq_Click(sender As Object, e As EventArgs) Handles Btn_SendFreq.Click
        ' Calculate Fcode in decimal
        Dim FcodeDec As UInt32 = FnFcodeU32_fromNUDs()
        ' Generate hexadecimal representation from Fcode decimal
        Dim FcodeHexDigits() As Byte = FnU32ToHexDig(FcodeDec)
        ' Concatenate hexadecimal representation of Fcode as string
        Dim FcodeHex As String = ""
        ' MSB first. Each digit is 0 to 15, so Hex yields exactly one character and the string is
        ' always eight characters.
        For i As Integer = 7 To 0 Step -1
            FcodeHex &= Hex(FcodeHexDigits(i))
        Next i
        ' Generate the text of the frequency set command to be sent to FE5650A
        Dim cmdSend As String = "F=" & FcodeHex & ChrW(13)
        ' Send command, read reply, and write to recieved data textbox
        SendCmd_WriteTBx(cmdSend)

    End Sub

    Private Sub SendCmd_WriteTBx(ByVal cmdSend As String)
        ' Send the command specified by cmdSend to the FE5650A and write the reply to the
        ' Recieved Data Textbox
        ' Perform command write/read
        Dim reply As ReplyBuffer = FnComm(cmdSend)
        ' Clear recieved data textbox if autoclear is enabled
        If CBxAutoClear.Checked Then TBx_RcvdData.Text = ""
        ' Write response as text to textbox
        TBx_RcvdData.Text &= System.Text.Encoding.ASCII.GetString(reply.buf, 0, reply.len)
        TBx_RcvdData.Text &= vbCrLf
        ' Write response returned to textbox
        For index As Integer = 0 To reply.len - 1
            TBx_RcvdData.Text &= String.Format("{0:X2}", reply.buf(index)) & " "
        Next
        TBx_RcvdData.Text &= vbCrLf
    End Sub

    Public Function FnComm(ByVal cmdSend As String) As ReplyBuffer
        ' Send command to FE5650A, if serial port is open, and read response
        Dim reply As New ReplyBuffer(100)

        ' Send command and read bytes until the read times out
        reply.len = 0
        ' If the port is closed, Write throws before any read and an empty buffer (len = 0) is
        ' returned. A reply longer than buf ends the loop through the same Catch, truncated to the
        ' buffer size.
        Try
            SerialPort1.Write(cmdSend)
            Do While True
                ' ReadByte blocks for up to ReadTimeout (500 ms), and the timeout exception is the
                ' only way out of this loop. Every command therefore holds the UI thread for at
                ' least 500 ms after the last reply byte.
                reply.buf(reply.len) = SerialPort1.ReadByte
                reply.len += 1
            Loop
        Catch ex As Exception
            ' Executes on read timeout or when Serial Port is closed
        End Try
        Return reply
    End Function

    Public Function FnFout(ByVal FcodeDec As Decimal, ByVal Ref As Decimal) As Decimal
        ' Return Fout given Ref and Fcode using formula Fout = (Ref/2^32) * Fcode
        Dim FoutSetting As Decimal
        ' The literal is a Double, so this runs in Double precision (15 to 16 significant digits)
        ' before narrowing to Decimal. Example: Fcode 0x32F0AD80 = 854633856 with Ref
        ' 50255056.780713 gives about 10000000.
        FoutSetting = (Ref / 4294967296.0) * FcodeDec
        Return FoutSetting
    End Function

    Public Function FnRef(ByVal FoutDec As Decimal, ByVal FcodeDec As Decimal) As Decimal
        ' Return Ref given Fout and Fcode using formula Ref = (Fout/Fcode)2^32
        Dim Ref As Decimal
        ' 2 ^ 32 is a Double. FcodeDec = 0 gives Infinity, and the conversion to Decimal then
        ' throws, which BtnCalc swallows.
        Ref = (2 ^ 32 / FcodeDec) * FoutDec
        Return Ref
    End Function

    Public Function FnFcode(ByVal Fout As Decimal, ByVal Ref As Decimal) As Decimal
        ' Return fcode given Fout and Ref using formula fcode = Fout/Ref * 2^32
        Dim FcodeDec As Decimal = 0
        FcodeDec = (Fout / Ref) * 4294967296.0
        Return Math.Round(FcodeDec, 0, MidpointRounding.AwayFromZero)
    End Function

    Private Function FnFcodeU32_fromNUDs() As UInt32
        ' Return Fcode as U32 value given present settings of Numeric Updown controls
        Dim FcodeDec As Decimal = 0
        For Each ctrl In Me.GBx_SetFreq.Controls
            If TypeOf ctrl Is Windows.Forms.NumericUpDown Then
                ' ctrl is late-bound. Tag must be a distinct digit index from 0 to 7 on every
                ' NumericUpDown in this group, or digits are double-counted. With each Maximum at
                ' 15, the sum stays within 0 to 4294967295.
                FcodeDec += ctrl.value * 16 ^ ctrl.tag
            End If
        Next
        Return CType(FcodeDec, UInt32)
    End Function

    Private Function FnU32ToHexDig(ByVal FcodeU32 As UInt32) As Byte()
        ' Return the value of the corresponding hex digit string for the 32 bit value, FcodUint32.
        ' Each element in the returned array contains the value of the 16 corresponding hex digit
        ' and ranges in value MSB=element 7 to LSB=Element 0.
        Dim FcodeHexDigits(0 To 7) As Byte
        For n As Integer = 0 To 7
            ' Eight passes consume all 32 bits, least significant digit first. Example: 0x32F0AD80
            ' gives element 0 = 0, element 1 = 8, element 7 = 3.
            FcodeHexDigits(n) = FcodeU32 Mod 16
            FcodeU32 = Math.Floor(FcodeU32 / 16)
        Next
        Return FcodeHexDigits
    End Function

    Private Sub SubUpdateNUDs(ByVal HexDigArray() As Byte)
        ' Set value of Numeric UpDown buttons, using the Tag property of the controls to 
        ' match the corresponding hex digit of the Fcode stored in HexDigArray. MSB=GBX.ctrl.Tag=7,
        ' LSB = GBX.Ctrl.Tag=0.
        For Each ctrl In Me.GBx_SetFreq.Controls
            If TypeOf ctrl Is Windows.Forms.NumericUpDown Then
                ' HexDigArray needs at least 8 elements, indexed by Tag. Each assignment raises
                ' NUD_ValueChanged.
                ctrl.value = HexDigArray(CInt(ctrl.Tag))
            End If
        Next
    End Sub

    Private Sub NUD_ValueChanged(sender As Object, e As EventArgs) Handles _
        NUD7.ValueChanged, NUD6.ValueChanged, NUD5.ValueChanged, NUD4.ValueChanged,
        NUD3.ValueChanged, NUD2.ValueChanged, NUD1.ValueChanged, NUD0.ValueChanged
        ' Update Fout textbox value with new frequency (Fout) based on new Freq Tuning
        ' Word value (NUDs) and reference frequency (TBx_R). Send new frequency to FE5650A
        ' if AutoSend is enabled

        ' Only execute if Form1Load has completed and all fields are loaded
        If Not Flag.Form1Loaded Then Exit Sub
        ' Only execute if NumUpDownChanged is enabled
        If Not Flag.AllowSpinHandler Then Exit Sub
        ' Disable handler for freq text box text changes
        Flag.AllowFreqHandler = False

        Dim FcodeDec, Ref As Decimal
        Try
            ' Calculate Fcode in decimal
            FcodeDec = FnFcodeU32_fromNUDs()
            ' Extract reference frequency from textbox
            Ref = Decimal.Parse(TBx_R.Text.Trim)
            ' Calculate Fout and write freq text box
            TBx_Fset.Text = Math.Round(FnFout(FcodeDec, Ref), 3).ToString("#.000")
            If CBx_AutoSend.Checked Then
                ' Generate hexadecimal representation of Fcode
                Dim FcodeHex As String = Hex(FcodeDec).PadLeft(8, "0"c)
                ' Generate the text of the frequency set command to be sent to FE5650A
                Dim cmdSend As String = "F=" & FcodeHex & ChrW(13)
                ' Send command, read reply, and write to recieved data textbox
                SendCmd_WriteTBx(cmdSend)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        'Re-enable handler for freq text box text changes
        Flag.AllowFreqHandler = True
    End Sub

    Private Sub TBx_Fset_TextChanged(sender As Object, e As EventArgs) Handles TBx_Fset.TextChanged
        ' Update Freq Tuning Word values in Setting Numup controls based on new values
        ' of Fout textbox and Reference frequency textbox

        ' Only execute if Form1Load has completed and all fields are loaded
        If Not Flag.Form1Loaded Then Exit Sub
        ' Only execute if Freq Tunning Word handler is enabled
        If Not Flag.AllowFreqHandler Then Exit Sub
        'CHeck for empty text
        If TBx_Fset.Text = "" Then
            Exit Sub
        End If

        ' Disable handler for turnung word up/down controls
        Flag.AllowSpinHandler = False

        Dim FoutDec, RefDec As Decimal
        Dim FcodeU32 As UInt32
        Dim FcodeHexDigits() As Byte
        Try
            FoutDec = Decimal.Parse(TBx_Fset.Text.Trim)
            RefDec = Decimal.Parse(TBx_R.Text.Trim)
            ' Extract frequency value from textbox and convert to UInt32
            FcodeU32 = CType(Math.Round(FnFcode(FoutDec, RefDec), 0, MidpointRounding.ToEven), UInt32)
            ' Convert Fcode to array of hex digits
            FcodeHexDigits = FnU32ToHexDig(FcodeU32)
            'Call sub to update frequency tuning word up/down controls
            SubUpdateNUDs(FcodeHexDigits)
        Catch ex As Exception

        End Try

        'Re-enable handler for turning word up/down controls
        Flag.AllowSpinHandler = True
    End Sub

    Private Sub BtnGet_Click(sender As Object, e As EventArgs) Handles BtnGet.Click
        'Load default parameters from file
        Try
            If OFD.ShowDialog = DialogResult.OK Then
                Dim filepath As String = OFD.FileName
                ' Line order is Fout, Fcode hex, R, the same order BtnSave writes. A missing line
                ' leaves that textbox empty.
                Dim sr As IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(filepath)
                Tbx_DefFreq.Text = sr.ReadLine
                TBx_DefFcode.Text = sr.ReadLine
                TBx_R.Text = sr.ReadLine
                sr.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString, ErrorToString(), MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' Save default parameters to file
        Try
            If SFD.ShowDialog = DialogResult.OK Then
                Dim filepath As String = SFD.FileName
                ' False overwrites rather than appends.
                Dim sw As IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(filepath, False)
                sw.WriteLine(Tbx_DefFreq.Text)
                sw.WriteLine(TBx_DefFcode.Text)
                sw.WriteLine(TBx_R.Text)
                sw.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString, ErrorToString(), MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub TBx_R_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles TBx_R.MouseDoubleClick
        ' Allow editting of ReadOnly textbox TBx_R and change background color when
        ' double clicked
        TBx_R.ReadOnly = Not TBx_R.ReadOnly
        If TBx_R.ReadOnly Then
            ' Same colour as Form1_Load, so the read-only look stays consistent.
            TBx_R.BackColor = Color.FromArgb(255, 180, 255, 255)
        Else
            TBx_R.BackColor = Color.White
        End If
        ' Puts the caret at the end of the text.
        TBx_R.Select(TBx_R.Text.Length, 0)
    End Sub

    Private Sub BtnCalc_Click(sender As Object, e As EventArgs) Handles BtnCalc.Click
        ' Calculate reference frequency using TBx_R.  Reference frequency in textbox is 
        ' updated for any error conditions.
        Try
            Dim Fout As Decimal = Decimal.Parse(Tbx_DefFreq.Text.Trim)
            Dim FcodeHex As String = TBx_DefFcode.Text.Trim
            ' With the defaults 10000000.000 and 32F0AD80, R comes out near 50255056.78. Any parse
            ' or divide error leaves TBx_R unchanged.
            Dim FcodeDec As Decimal = Convert.ToInt32(FcodeHex, 16)
            Dim Ref As Decimal = FnRef(Fout, FcodeDec)
            TBx_R.Text = Ref.ToString("#0.#######")
        Catch ex As Exception
            ' Do nothing, on any error
        End Try
    End Sub

    Private Sub CBxAutoClear_CheckedChanged(sender As Object, e As EventArgs) Handles CBxAutoClear.CheckedChanged
        ' Turn AutoClear button color yellow if checked
        If CBxAutoClear.Checked Then
            CBxAutoClear.BackColor = Color.Yellow
        Else
            CBxAutoClear.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub CBx_AutoSend_CheckedChanged(sender As Object, e As EventArgs) Handles CBx_AutoSend.CheckedChanged
        ' Turn Autosend button color yellow if checked
        If CBx_AutoSend.Checked Then
            CBx_AutoSend.BackColor = Color.Yellow
        Else
            CBx_AutoSend.BackColor = Color.Transparent
        End If
    End Sub
End Class
