' Stand-in for an FE5650A rubidium oscillator on a serial line, for FE5650A's tests and tries.
' It reads commands ending in a carriage return on standard input and answers each with one line
' of ASCII on standard output: F=hhhhhhhh sets the frequency code (one to eight hex digits), R=value sets
' the reference, E enters (stores) both, S answers the status with R and F; anything else is an
' error reply. with-device.sh puts it behind a pseudo-terminal named COM<n>.
Module Oscillator
    Private Ref As Decimal = 50255056.780713D
    Private Fcode As UInteger = &H32F0AD80UI
    Private Stored As String = ""

    Function Answer(cmd As String) As String
        Dim value As Decimal
        Dim code As UInteger
        If cmd = "S" Then Return "R=" & Ref.ToString(Globalization.CultureInfo.InvariantCulture) & "Hz F=" & Fcode.ToString("X8")
        If cmd = "E" Then
            Stored = "R=" & Ref.ToString(Globalization.CultureInfo.InvariantCulture) & " F=" & Fcode.ToString("X8")
            Return "E OK " & Stored
        End If
        If cmd.StartsWith("F=") AndAlso cmd.Length <= 10 AndAlso
            UInteger.TryParse(cmd.Substring(2), Globalization.NumberStyles.AllowHexSpecifier, Nothing, code) Then
            Fcode = code
            Return "F=" & Fcode.ToString("X8") & " OK"
        End If
        If cmd.StartsWith("R=") AndAlso Decimal.TryParse(cmd.Substring(2), Globalization.NumberStyles.Float,
                                                         Globalization.CultureInfo.InvariantCulture, value) AndAlso value > 0 Then
            Ref = value
            Return "R=" & Ref.ToString(Globalization.CultureInfo.InvariantCulture) & " OK"
        End If
        Return "ERR " & cmd
    End Function

    Sub Main()
        Dim cmd As New Text.StringBuilder
        Dim c As Integer = Console.In.Read()
        Do While c >= 0
            If c = 13 Then
                Console.Out.Write(Answer(cmd.ToString().Trim()) & vbCrLf)
                Console.Out.Flush()
                cmd.Clear()
            ElseIf c <> 10 Then
                cmd.Append(ChrW(c))
            End If
            c = Console.In.Read()
        Loop
    End Sub
End Module
