''' <summary>
''' Loads a text file of time/frequency readings, turns each line into a time in seconds and a
''' frequency, and shows the average frequency and the average time step. On Run it rebuilds
''' listTimeFreqMod from listTimeFreqOrig as fractional deviation, absolute deviation or an
''' unchanged copy against a nominal frequency. It then shifts all times so the first sample sits at
''' a chosen start time. Save writes that list to one or two text files. Both lists are form fields
''' shared by the handlers, so a file must be loaded and Run pressed before Save has rows to write.
''' </summary>
Public Class Form1
    Friend listTimeFreqOrig As New TimeFreqList
    Friend listTimeFreqMod As New TimeFreqList

    ''' <summary>
    ''' Multipliers for seconds, minutes, hours and days, indexed from the rightmost colon field of
    ''' a time, so a time has at most four fields.
    ''' </summary>
    Friend TimConvert = {1, 60, 3600, 86400}
    Friend WithEvents OFD As OpenFileDialog
    Friend WithEvents SFD As SaveFileDialog

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        OFD = New OpenFileDialog()
        SFD = New SaveFileDialog()
        ' The dialog appends this extension when the user types a name without one, and BtnSave
        ' reuses it for every derived file name.
        SFD.DefaultExt = ".txt"
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        OFD?.Dispose()
        SFD?.Dispose()
    End Sub

    Private Sub BtnSel_Click(sender As Object, e As EventArgs) Handles BtnSel.Click
        Dim orgSR As IO.StreamReader = Nothing
        Try
            If OFD.ShowDialog() = DialogResult.OK Then

                ' The list is emptied on each load so a new file replaces the old readings rather
                ' than adding to them.
                If (listTimeFreqOrig Is Nothing) Then
                    listTimeFreqOrig = New TimeFreqList 'Re-initialize list
                Else
                    listTimeFreqOrig.Clear()
                End If


                Dim tmpstr As String
                Dim Rpt As New Text.StringBuilder(1200)
                Dim FilnamS As String = OFD.FileName
                tbxFileName.Text = FilnamS
                orgSR = My.Computer.FileSystem.OpenTextFileReader(FilnamS)
                tbxContent.Text = ""
                While Not orgSR.EndOfStream
                    tmpstr = orgSR.ReadLine()
                    Rpt.Append(tmpstr & vbCrLf)
                    ' The full line was already added to the report above, because ProcessTimeFreq
                    ' takes it ByRef and cuts it down to its time part. A line that does not parse
                    ' throws and jumps to the Catch, leaving the list filled only up to that line.
                    listTimeFreqOrig.Add(ProcessTimeFreq(tmpstr))
                    Application.DoEvents()
                End While

                ' FreqAve and TimeCycle both throw when the file has fewer than two lines; the
                ' Catch reports that.
                Dim tmpFr As Decimal = listTimeFreqOrig.FreqAve()
                tbxAveFreq.Text = tmpFr.ToString()
                tbxActual.Text = listTimeFreqOrig.TimeCycle()


                tbxContent.Text = Rpt.ToString
                Rpt.Clear()
                Application.DoEvents()
                orgSR.Close()


            End If

        Catch ex As Exception
            ' The reader is also closed on failure so the file is not left open.
            If orgSR IsNot Nothing Then orgSR.Close()
            MessageBox.Show(ex.ToString, ErrorToString(), MessageBoxButtons.OK)
        End Try

    End Sub
    ''' <summary>
    ''' Expects lines like "01:02:03: F:10.5". Freq is the text after "F:", here 10.5. The time is
    ''' the text before the first ": ", which is "01:02:03". Its fields are summed right to left
    ''' with TimConvert: 3*1 + 2*60 + 1*3600 = 3723.
    ''' </summary>
    Private Function ProcessTimeFreq(ByRef strSrcTimFrq As String) As TimeFreqClass

        Dim RetValTimeFreq As New TimeFreqClass
        Dim inIndx As Integer = strSrcTimFrq.IndexOf("F:")
        RetValTimeFreq.Freq = CDec(strSrcTimFrq.Substring(inIndx + 2))
        inIndx = strSrcTimFrq.IndexOf(": ")
        strSrcTimFrq = strSrcTimFrq.Substring(0, inIndx)
        RetValTimeFreq.Time = 0
        Dim strArr() As String = strSrcTimFrq.Split(":"c)
        inIndx = UBound(strArr)
        For indx As Integer = inIndx To 0 Step -1
            RetValTimeFreq.Time += CDec(strArr(indx)) * TimConvert(inIndx - indx)
        Next
        Return RetValTimeFreq

    End Function

    ''' <summary>
    ''' Select Case True takes the first checked radio button. If none is checked, listTimeFreqMod
    ''' stays empty and TimeIndexOffset throws "List empty", which the Catch shows.
    ''' </summary>
    Private Sub BtnRun_Click(sender As Object, e As EventArgs) Handles BtnRun.Click
        Try
            If (listTimeFreqMod Is Nothing) Then
                listTimeFreqMod = New TimeFreqList 'Re-initialize list
            Else
                listTimeFreqMod.Clear()
            End If

            ' Decimal.Parse throws on empty or non-numeric text, which ends up in the Catch below.
            Dim FreqNominal As Decimal = Decimal.Parse(TbxNominal.Text)
            Select Case True
                Case RbFreqFraction.Checked
                    listTimeFreqOrig.ConvToFracFreq(FreqNominal, listTimeFreqMod)

                Case RbFreqError.Checked
                    listTimeFreqOrig.ConvToErrorFreq(FreqNominal, listTimeFreqMod)

                Case RbFreqRaw.Checked
                    listTimeFreqOrig.RawCopy(listTimeFreqMod)

            End Select

            ' The first sample's time becomes this value and the spacing between samples is kept.
            ' For example, times 3723 and 3724 with 0 entered become 0 and 1.
            Dim T0Shift As Decimal = Decimal.Parse(TbxGTime.Text)
            listTimeFreqMod.TimeIndexOffset(T0Shift)

            Dim tmpst As New System.Text.StringBuilder(1200)
            tmpst.Clear()
            For index As Integer = 0 To listTimeFreqMod.Count - 1
                tmpst.Append(listTimeFreqMod(index).Time.ToString & "  " & listTimeFreqMod(index).Freq.ToString & vbCrLf)
                ' Yields to the UI only every 100 rows to keep long lists from freezing the form
                ' without slowing the loop much.
                If index Mod 100 = 0 Then
                    Application.DoEvents()
                End If
            Next
            tbxContent.Text = tmpst.ToString

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Derives output names from the chosen file by adding a suffix before its extension. For
    ''' example, C:\data\run.txt with the Time-Freq option becomes C:\data\run-TF.txt, and the
    ''' two-file option writes run-T.txt and run-F.txt. Rows are comma separated when both values
    ''' are written.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            Dim FilePathS As String = ""
            Dim FileNameS As String = ""
            Dim FileExtS As String = ""
            Dim FilPath As String = ""
            Dim TmpFilS As String = ""

            SFD.Title = "Filename will be given -T -F -TF -FT"

            If SFD.ShowDialog() = DialogResult.OK Then
                TmpFilS = SFD.FileName
                FilePathS = System.IO.Path.GetDirectoryName(TmpFilS)
                FileExtS = System.IO.Path.GetExtension(TmpFilS)
                FileNameS = System.IO.Path.GetFileNameWithoutExtension(TmpFilS)
                Dim outsw As IO.StreamWriter
                ' False means no byte order mark is written at the start of the file.
                Dim UTF8NoBOM As New System.Text.UTF8Encoding(False)

                Select Case True
                    '1 File Time Freq
                    Case RbTF1File.Checked
                        FilPath = FilePathS & "\" & FileNameS & "-TF" & FileExtS
                        ' The False argument overwrites any existing file instead of appending to
                        ' it.
                        outsw = My.Computer.FileSystem.OpenTextFileWriter(FilPath, False, UTF8NoBOM)
                        For index As Integer = 0 To listTimeFreqMod.Count - 1
                            outsw.WriteLine(listTimeFreqMod(index).Time.ToString & "," & listTimeFreqMod(index).Freq.ToString)
                        Next
                        outsw.Close()
                        outsw.Dispose()

                        '1 File Freq Time
                    Case RbFT1File.Checked
                        FilPath = FilePathS & "\" & FileNameS & "-FT" & FileExtS
                        outsw = My.Computer.FileSystem.OpenTextFileWriter(FilPath, False, UTF8NoBOM)
                        For index As Integer = 0 To listTimeFreqMod.Count - 1
                            outsw.WriteLine(listTimeFreqMod(index).Freq.ToString & "," & listTimeFreqMod(index).Time.ToString)
                        Next
                        outsw.Close()
                        outsw.Dispose()

                        '2 Files Time & Freq
                    Case RbTF2Files.Checked
                        FilPath = FilePathS & "\" & FileNameS & "-T" & FileExtS
                        outsw = My.Computer.FileSystem.OpenTextFileWriter(FilPath, False, UTF8NoBOM)
                        For index As Integer = 0 To listTimeFreqMod.Count - 1
                            outsw.WriteLine(listTimeFreqMod(index).Time.ToString)
                        Next
                        outsw.Close()
                        FilPath = FilePathS & "\" & FileNameS & "-F" & FileExtS
                        outsw = My.Computer.FileSystem.OpenTextFileWriter(FilPath, False, UTF8NoBOM)
                        For index As Integer = 0 To listTimeFreqMod.Count - 1
                            outsw.WriteLine(listTimeFreqMod(index).Freq.ToString)
                        Next
                        outsw.Close()
                        outsw.Dispose()

                        '1 File Freq
                    Case RbF1File.Checked
                        FilPath = FilePathS & "\" & FileNameS & "-F" & FileExtS
                        outsw = My.Computer.FileSystem.OpenTextFileWriter(FilPath, False, UTF8NoBOM)
                        For index As Integer = 0 To listTimeFreqMod.Count - 1
                            outsw.WriteLine(listTimeFreqMod(index).Freq.ToString)
                        Next
                        outsw.Close()
                        outsw.Dispose()

                End Select
            End If

        Catch ex As Exception
            MsgBox("Save File Error", , "Error")
            If SFD IsNot Nothing Then SFD.Dispose()
        End Try
        If SFD IsNot Nothing Then SFD.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' One sample: a time in seconds and either a raw frequency or a value derived from it.
    ''' </summary>
    Public Class TimeFreqClass
        Friend Sub New(ByVal time As Decimal, ByVal freq As Decimal)
            _time = time
            _freq = freq
        End Sub

        Public Sub New()
        End Sub

        Private _time As Decimal
        Friend Property Time() As Decimal
            Get
                Return _time
            End Get
            Set(ByVal value As Decimal)
                _time = value
            End Set
        End Property
        Private _freq As Decimal
        Friend Property Freq() As Decimal
            Get
                Return _freq
            End Get
            Set(ByVal value As Decimal)
                _freq = value
            End Set
        End Property

    End Class
    Friend Class TimeFreqList
        Inherits List(Of TimeFreqClass)

        Friend Sub TimeIndexOffset(ByVal GateTime As Decimal)
            If Count = 0 Then Throw New Exception("Error: List empty")
            ' The first time is captured before the loop because the loop changes Me(0) first.
            ' Reading it inside the loop would make the offset zero for every later sample.
            Dim TimeOffset As Decimal = Me(0).Time
            For index As Integer = 0 To Count - 1
                Me(index).Time += (GateTime - TimeOffset)
            Next
        End Sub

        ''' <summary>
        ''' Keeps a running mean of the gaps between consecutive times; after step k it holds the
        ''' mean of the first k gaps. For times 0, 2 and 5: step 1 gives 2/1 = 2, and step 2 gives
        ''' (1/2)*2 + 3/2 = 2.5, which equals (5-0)/2. At least two samples are needed.
        ''' </summary>
        Friend Function TimeCycle() As Decimal
            If Count - 1 <= 0 Then Throw New Exception("Error: insufficient number of data points")
            Dim RtnVal As Decimal = 0D
            For index As Decimal = 1D To Count - 1
                RtnVal = ((index - 1D) / index) * RtnVal + (Me(index).Time - Me(index - 1D).Time) / index
                Application.DoEvents()
            Next
            Return RtnVal
        End Function
        ''' <summary>
        ''' Uses the same incremental mean over all Count frequencies, with a Decimal index so the
        ''' division stays in Decimal. For 10 and 20: step 1 gives 10, and step 2 gives 0.5*10 +
        ''' 20/2 = 15. The guard still demands two samples.
        ''' </summary>
        Friend Function FreqAve() As Decimal
            If Count - 1 <= 0 Then Throw New Exception("Error: insufficient number of data points")
            Dim RtnVal As Decimal = 0D
            For index As Decimal = 1D To Count
                RtnVal = ((index - 1D) / index) * RtnVal + Me(index - 1D).Freq / index
                Application.DoEvents()
            Next
            Return RtnVal
        End Function
        ''' <summary>
        ''' Writes (f - nominal) / nominal with the time unchanged; nominal 10 and f 10.5 give 0.05.
        ''' The guard rejects a nominal of zero or below, which keeps the division defined, and an
        ''' empty source.
        ''' </summary>
        Friend Sub ConvToFracFreq(ByVal FreqNominal As Decimal, ByVal ListDest As TimeFreqList)

            If FreqNominal <= 0 Or Count < 1 Then Throw New Exception("Nominal frequency must be great than or equal to 0 and # samples > 0")
            Dim tmpDec As Decimal = 0D
            ListDest.Clear()
            For index As Integer = 0 To Count - 1
                tmpDec = (Me(index).Freq - FreqNominal) / FreqNominal
                ListDest.Add(New TimeFreqClass(Me(index).Time, tmpDec))
                Application.DoEvents()
            Next
        End Sub

        ''' <summary>
        ''' Builds new sample objects rather than adding the same ones, so shifting times in the
        ''' destination leaves the originals untouched. An empty source leaves the destination as it
        ''' was.
        ''' </summary>
        Friend Sub RawCopy(ByVal ListDest As TimeFreqList)
            If Count > 0 Then
                ListDest.Clear()
                For index As Integer = 0 To Count - 1
                    Dim TempTimeFreq As New TimeFreqClass(Me(index).Time, Me(index).Freq)
                    ListDest.Add(TempTimeFreq)
                Next
            End If

        End Sub
        ''' <summary>
        ''' Writes f - nominal with the time unchanged; nominal 10 and f 10.5 give 0.5. New objects
        ''' are created for the same reason as in RawCopy.
        ''' </summary>
        Friend Sub ConvToErrorFreq(ByVal FreqNominal As Decimal, ByVal ListDest As TimeFreqList)

            If FreqNominal <= 0 Or Count < 1 Then Throw New Exception("Nominal frequency must be great than or equal to 0 and # samples > 0")
            Dim tmpDec As Decimal = 0D
            ListDest.Clear()
            For index As Integer = 0 To Count - 1
                tmpDec = (Me(index).Freq - FreqNominal)
                ListDest.Add(New TimeFreqClass(Me(index).Time, tmpDec))
                Application.DoEvents()
            Next

        End Sub

    End Class

End Class
