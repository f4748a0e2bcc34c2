' Stand-in for the DAQ-1000 box, which is a device and is not here. It reads the box's commands on
' standard input and answers on standard output, each line ending in CR LF; stubs/daqbox.sh puts it
' on a pseudo-terminal that the program opens as a serial port. Values are volts x 10000.
' Its state is real: what is set is read back. Input pins, the analog inputs and the digital inputs
' read the bench values given on the command line, 0 where not given:
'   AD0=..AD7=volts  PI=mask (digital inputs)  PIN=mask (levels of input pins P0-P6)
'   PM=mask (pin modes, bit n set when Pn is an output)  CMP=volts  CMPEN=0|1  LOG=file
' Every command and its reply is written as a line to the log file (daqbox.log unless LOG= is given).
Module Program
    Private vref As Integer = 40960
    Private threshold As Integer = 0
    Private thresholdEnable As Integer = 0
    Private dac(2) As Integer
    Private adc(7) As Integer
    Private inputs As Integer = 0
    Private inputLevels As Integer = 0
    Private outputLevels As Integer = 0
    Private modes As Integer = 0

    Sub Main(ByVal args() As String)
        Dim logFile As String = "daqbox.log"
        For Each arg As String In args
            Dim name As String = arg.Split("="c)(0).ToUpper()
            Dim value As String = arg.Substring(arg.IndexOf("="c) + 1)
            Select Case name
                Case "AD0", "AD1", "AD2", "AD3", "AD4", "AD5", "AD6", "AD7"
                    adc(CInt(name.Substring(2))) = ToDevice(value)
                Case "CMP"
                    threshold = ToDevice(value)
                Case "CMPEN"
                    thresholdEnable = CInt(value)
                Case "PI"
                    inputs = CInt(value)
                Case "PIN"
                    inputLevels = CInt(value)
                Case "PM"
                    modes = CInt(value)
                Case "LOG"
                    logFile = value
            End Select
        Next

        Using log As New IO.StreamWriter(logFile, True) With {.AutoFlush = True}
            Dim command As String = Console.In.ReadLine()
            Do While command IsNot Nothing
                Dim reply As String = Answer(command.Trim())
                log.WriteLine(command.Trim() & " -> " & reply)
                Console.Out.Write(reply & vbCrLf)
                Console.Out.Flush()
                command = Console.In.ReadLine()
            Loop
        End Using
    End Sub

    Private Function ToDevice(ByVal volts As String) As Integer
        Return CInt(Math.Round(Val(volts) * 10000))
    End Function

    ''' <summary>Output pins read the level last set, input pins the bench level.</summary>
    Private Function Levels() As Integer
        Return ((outputLevels And modes) Or (inputLevels And Not modes)) And &H7F
    End Function

    ''' <summary>Sets or clears bit n of mask; False when n is no pin or the value no bit.</summary>
    Private Function SetBit(ByRef mask As Integer, ByVal n As Integer, ByVal value As Integer) As Boolean
        If n > 6 OrElse value < 0 OrElse value > 1 Then
            Return False
        End If
        mask = (mask And Not (1 << n)) Or (value << n)
        Return True
    End Function

    ''' <summary>
    ''' A command is a name, an optional channel digit, then "?" or "=" and a whole number. Anything
    ''' else, or a channel out of range, is answered with ERROR.
    ''' </summary>
    Private Function Answer(ByVal command As String) As String
        Dim m As Match = Regex.Match(command, "^([A-Z*]+?)(\d?)(\?|=(-?\d+))$")
        If Not m.Success Then
            Return "ERROR"
        End If
        Try
            Dim chn As Integer = If(m.Groups(2).Value = "", 0, CInt(m.Groups(2).Value))
            Dim value As Integer = If(m.Groups(4).Success, CInt(m.Groups(4).Value), 0)
            Select Case m.Groups(1).Value & If(m.Groups(2).Value = "", "", "n") & m.Groups(3).Value.Substring(0, 1)
                Case "*IDN?"
                    Return "DAQ-1000"
                Case "REF?"
                    Return CStr(vref)
                Case "REF="
                    vref = value
                Case "CMP?"
                    Return CStr(threshold)
                Case "CMP="
                    threshold = value
                Case "CMPEN?"
                    Return CStr(thresholdEnable)
                Case "CMPEN="
                    If Not SetBit(thresholdEnable, 0, value) Then Return "ERROR"
                Case "DAn="
                    dac(chn) = value
                Case "ADn?"
                    Return CStr(adc(chn))
                Case "PI?"
                    Return CStr(inputs)
                Case "P?"
                    Return CStr(Levels())
                Case "Pn?"
                    If chn > 6 Then Return "ERROR"
                    Return CStr((Levels() >> chn) And 1)
                Case "Pn="
                    If Not SetBit(outputLevels, chn, value) Then Return "ERROR"
                Case "P="
                    outputLevels = value
                Case "PM?"
                    Return CStr(modes)
                Case "PM="
                    modes = value
                Case "PMn="
                    If Not SetBit(modes, chn, value) Then Return "ERROR"
                Case Else
                    Return "ERROR"
            End Select
            Return "TRUE"
        Catch ex As Exception
            ' A channel beyond the arrays, or a number too large.
            Return "ERROR"
        End Try
    End Function
End Module
