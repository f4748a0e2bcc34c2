Imports System.IO.Ports

''' <summary>
''' 1)This class is the driver library interfaces to access the device
''' </summary>
''' <remarks></remarks>
Public Class DAQ_1000
    ''' <summary>
    ''' One port per instance. Open closes any port already open before opening another.
    ''' </summary>
    Private mSerial As New SerialPort()
    ''' <summary>
    ''' Updated only when ReadVref succeeds.
    ''' </summary>
    Private mVRefVal As Double = 4.096
    Private mAdcBits As Integer = 16
    ''' <summary>
    ''' Counts failed exchanges in a row. Any completed reply resets it, and reaching FAIL_COUNT_MAX
    ''' closes the port.
    ''' </summary>
    Private mFailCount As Integer = 0
    Private Const FAIL_COUNT_MAX As Integer = 5
    ''' <summary>
    ''' Interfaces to the serial port, don't call this function(otherwise no response from the device),
    ''' instead of WriteReadToDeviceWithLengthInput
    ''' </summary>
    ''' <param name="writeStr">The command string to the device.</param>
    ''' <param name="timeout">Base on the time to complete a read and write command(unit:ms).</param>
    ''' <returns> 
    ''' - The response string from the device. 
    ''' - The system will return '<c>ERROR</c>' when the function fail to execute.
    ''' </returns>
    Public Function WriteReadToDevice(ByVal writeStr As String, Optional ByVal timeout As Integer = 1000) As String
        Dim result As String = ""
        Dim isDone As Boolean = False
        Try
            ' Commands end with CR LF, and a reply is complete at the first CR LF.
            mSerial.Write(writeStr + vbCrLf)
            ' Deadline in milliseconds. With the default of 1000, the loop polls for about one
            ' second.
            Dim tickCount As Integer = My.Computer.Clock.TickCount + timeout
            Do
                Dim iBytes As Integer = mSerial.BytesToRead
                If iBytes > 0 Then
                    ' A reply can arrive in several pieces, even with its CR and LF in two, so
                    ' text is collected until all of it so far holds CR LF. Text after that CR LF
                    ' is dropped.
                    Dim strs As String = result & mSerial.ReadExisting
                    If strs.Contains(vbCrLf) Then
                        Dim iPos As Integer = InStr(strs, vbCrLf)
                        strs = Left(strs, iPos - 1)
                        isDone = True
                    End If
                    result = strs
                End If
                If isDone Then
                    Exit Do
                Else
                    ' The 10 ms sleep limits CPU use, and DoEvents keeps the form responsive. UI
                    ' event handlers can therefore run during the wait. Only a thread with a
                    ' message loop pumps: under Mono, a worker's DoEvents takes the window's X
                    ' events, and the window thread can then hang or crash.
                    Threading.Thread.Sleep(10)
                    If Application.MessageLoop Then
                        Application.DoEvents()
                    End If
                End If
            Loop Until My.Computer.Clock.TickCount > tickCount
        Catch ex As Exception

        End Try
        ' A timeout or an exception counts as a failure, but any partial text received is still
        ' returned.
        If isDone Then
            mFailCount = 0
        Else
            mFailCount += 1
            If mFailCount >= FAIL_COUNT_MAX Then
                ' After this, each later call fails until Open is called again.
                Close()
            End If
        End If
        ' Replies are upper-cased, so callers compare with "TRUE".
        Return result.ToUpper
    End Function

    ''' <summary>
    ''' Open the specified port.
    ''' </summary>
    ''' <param name="portName">The port name, e.g. 'COM2'</param>
    ''' <returns>If return true, the port is open.</returns>
    ''' <remarks></remarks>
    Public Function Open(ByVal portName As String) As Boolean
        ' Errors such as an unknown or busy port are swallowed, and the result comes only from
        ' IsOpen.
        Try
            If mSerial.IsOpen Then
                mSerial.Close()
            End If
            mSerial.PortName = portName
            ' Only the name and baud rate are set, and the other settings keep the SerialPort
            ' defaults.
            mSerial.BaudRate = 115200
            mSerial.Open()
        Catch ex As Exception
        End Try
        Return mSerial.IsOpen
    End Function

    ''' <summary>
    ''' Test the port is open or not.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsOpen() As Boolean
        Return mSerial.IsOpen
    End Function

    ''' <summary>
    ''' Get the port name.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetPortName() As String
        Return mSerial.PortName
    End Function

    Public Sub Close()
        If mSerial.IsOpen Then
            Try
                mSerial.Close()
            Catch ex As Exception
            End Try
        End If
    End Sub

    Public Function GetDeviceInfo() As String
        Return WriteReadToDevice("*IDN?")
    End Function
    ''' <summary>
    ''' Searching the specified device in the all of the serial port, 
    ''' then open it, otherwise close all of the serial port.
    ''' </summary>
    ''' <returns>The port name, e.g. COM2. If return 0 length string, searching is fail.</returns>
    ''' <remarks></remarks>
    Public Function SearchAndOpenDevice() As String
        Dim result As String = ""
        ' Ports are tried in the order listed, and the first one whose reply equals "DAQ-1000"
        ' stays open. A silent port costs the full default timeout before the next one is tried.
        For Each port As String In My.Computer.Ports.SerialPortNames
            If Open(port) Then
                Dim info As String = GetDeviceInfo()
                If info.ToUpper = "DAQ-1000" Then
                    result = port
                End If
            End If
            If result.Length > 0 Then
                Exit For
            Else
                ' Ports that don't match are closed, so no other port stays open.
                Close()
            End If
        Next
        Return result
    End Function

    'in:ts,s10000

    ''' <summary>
    ''' Convert the voltage(unit:version) to the device value.
    ''' </summary>
    ''' <param name="dlbVol">input voltage(unit:volt)</param>
    ''' <returns>device value</returns>
    ''' <remarks>(-3~3 volt) -> (-30000~30000)</remarks>
    Public Function TsVoltageToDevice(ByVal dlbVol As Double) As Integer
        ' Ten thousand device units per volt, e.g. 1.23456 V gives 12345.6, which rounds to 12346.
        ' Results beyond the Integer range throw OverflowException to the caller.
        dlbVol = dlbVol * 10000
        Return dlbVol
    End Function

    ''' <summary>
    ''' Convert the  device value to voltage(unit:version)
    ''' </summary>
    ''' <param name="intVol">device value</param>
    ''' <returns>output voltage(unit:volt)</returns>
    ''' <remarks>(-30000~30000)  -> (-3~3 volt)</remarks>
    Public Function TsVoltageFromDevice(ByVal intVol As Integer) As Double
        Dim dlbVol As Double
        ' 12345 from the device becomes 1.2345 V.
        dlbVol = intVol / 10000
        Return dlbVol
    End Function

#Region "read/write device function"
    ''' <summary>
    ''' Read the specified DAC(Power/REF) channel voltage value.
    ''' </summary>
    ''' <param name="vref">Return the DA value.</param>
    ''' <returns>When return true, the DA value is available.</returns>
    ''' <remarks></remarks>
    Public Function ReadVref(ByRef vref As Double) As Boolean
        Dim reVal As String
        reVal = WriteReadToDevice("REF?")
        Try
            ' An empty or non-numeric reply makes CInt throw. The method then returns False, and
            ' neither vref nor mVRefVal changes.
            vref = TsVoltageFromDevice(CInt(reVal))
            mVRefVal = vref
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Set the specified DAC(Power/REF) channel voltage value.
    ''' </summary>
    ''' <param name="vref">The voltage value. (vref:version(V))</param>
    ''' <returns>When return, the DA value is set success.</returns>
    ''' <remarks></remarks>
    Public Function SetVref(ByVal vref As Double) As Boolean
        Dim reVal As String
        Dim param As Integer
        param = TsVoltageToDevice(vref)
        reVal = WriteReadToDevice("REF=" + CStr(param))
        ' Success only for the exact reply "TRUE". A timeout gives a partial or empty reply and
        ' returns False.
        If reVal = "TRUE" Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function SetCompareThreshold(ByVal voltage As Double) As Boolean
        Dim reVal As String
        Dim param As Integer
        param = TsVoltageToDevice(voltage)
        reVal = WriteReadToDevice("CMP=" + CStr(param))
        If reVal.ToUpper = "TRUE" Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function ReadCompareThreshold(ByRef voltage As Double) As Boolean
        Dim reVal As String
        reVal = WriteReadToDevice("CMP?")
        ' An empty reply, as after a timeout, is rejected before conversion.
        If reVal.Length > 0 Then
            Try
                voltage = TsVoltageFromDevice(CInt(reVal))
                Return True
            Catch ex As Exception
                Return False
            End Try
        End If
        Return False
    End Function
    Public Function SetCompareThresholdEnable(ByVal enable As Boolean) As Boolean
        Dim reVal As String
        ' Sends "CMPEN=1" or "CMPEN=0".
        reVal = WriteReadToDevice("CMPEN=" & IIf(enable, 1, 0))
        If reVal.ToUpper = "TRUE" Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function ReadCompareThresholdEnable(ByRef enable As Boolean) As Boolean
        Dim reVal As String
        reVal = WriteReadToDevice("CMPEN?")
        If reVal.Length > 0 Then
            Try
                ' CBool accepts "TRUE", "FALSE" or a number, and any nonzero number gives True.
                enable = CBool(reVal)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End If
        Return False
    End Function

    Public Function SetDac(ByVal chn As Integer, ByVal voltage As Double) As Boolean
        Dim reVal As String
        Dim param As Integer
        param = TsVoltageToDevice(voltage)
        ' For chn 0 and 1.2345 V, this sends "DA0=12345".
        reVal = WriteReadToDevice("DA" + CStr(chn) + "=" + CStr(param))
        If reVal.ToUpper = "TRUE" Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Read the specified ADC channel voltage value.
    ''' </summary>
    ''' <param name="chn">The ADC channel number.</param>
    ''' <param name="rVoltage">Return the voltage value. (rvoltage:version(V))</param>
    ''' <returns>When return true, the ADC value is available.</returns>
    ''' <remarks></remarks>
    Public Function ReadAdc(ByVal chn As Integer, ByRef rVoltage As Double) As Boolean
        Dim reVal As String
        ' For chn 3, this sends "AD3?". The reply uses the same 10000-per-volt scale.
        reVal = WriteReadToDevice("AD" + CStr(chn) + "?")
        Try
            rVoltage = TsVoltageFromDevice(CInt(reVal))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' @param [out] 16-bit digital input value(version: word)
    ''' @retval true - success, false - fail
    ''' </summary>
    ''' <param name="DInVal"> </param>
    ''' <returns> </returns>
    ''' <remarks></remarks>
    Public Function ReadDI(ByRef DInVal As Integer) As Boolean
        Dim reVal As String
        reVal = WriteReadToDevice("PI?")
        Try
            ' The raw integer is returned with no voltage scaling.
            DInVal = CInt(reVal)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' read the digital I/O direction value
    ''' @param [out] 8-bit digital direction value(version: byte)
    ''' @retval true - success, false - fail
    ''' </summary>
    ''' <param name="DVal"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ReadD(ByRef DVal As Integer) As Boolean
        Dim reVal As String
        reVal = WriteReadToDevice("P?")
        Try
            DVal = CInt(reVal)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Read the specified digital I/O port(x) direction value.
    ''' @param [out] bitVal digital direction value(version: boolean)
    ''' @param [in] x 1:true, 0:false
    ''' @retval true - success, false - fail
    ''' </summary>
    ''' <param name="x"></param>
    ''' <param name="bitVal"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ReadDx(ByVal x As Integer, ByRef bitVal As Integer) As Boolean
        Dim reVal As String
        ' For x 2, this sends "P2?".
        reVal = WriteReadToDevice("P" + CStr(x) + "?")
        Try
            bitVal = CInt(reVal)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Set the digital I/O direction value. When set to 1, the I/O port is configured as an output.
    ''' @param [in] 8-bit of digital direction value(version: byte)
    ''' @retval true - success, false - fail  
    ''' </summary>
    ''' <param name="DVal"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SetD(ByRef DVal As Integer) As Boolean
        Dim reVal As String
        reVal = WriteReadToDevice("P=" + CStr(DVal))
        If reVal.ToUpper = "TRUE" Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    '''Set the specified digital I/O port(x) direction value. When set to 1, the I/O port is configured as an output.
    '''@param [in] bitVal digital direction value(version: boolean)
    '''@param [in] x 1:true, 0:false
    ''''@retval true - success, false - fail  
    ''' </summary>
    ''' <param name="x"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SetDx(ByVal x As Integer, ByRef bitVal As Integer) As Boolean
        Dim reVal As String
        ' For x 2 and bitVal 1, this sends "P2=1".
        reVal = WriteReadToDevice("P" + CStr(x) + "=" + CStr(bitVal))
        If reVal.ToUpper = "TRUE" Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    '''  * Set the digital I/O any value. 
    '''	 * @param [in] 16-bit of digital all port any value(version: word)
    '''	 * @retval true - success, false - fail  
    ''' </summary>
    ''' <param name="DMVal"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SetDM(ByRef DMVal As Integer) As Boolean
        Dim reVal As String
        reVal = WriteReadToDevice("PM=" + CStr(DMVal))
        If reVal.ToUpper = "TRUE" Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function SetDMx(ByVal x As Integer, ByRef bitVal As Integer) As Boolean
        Dim reVal As String
        reVal = WriteReadToDevice("PM" + CStr(x) + "=" + CStr(bitVal))
        If reVal.ToUpper = "TRUE" Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function GetDM(ByRef DMVal As Integer) As Boolean
        Dim reVal As String
        reVal = WriteReadToDevice("PM?")
        If reVal.Length > 0 Then
            Try
                DMVal = CInt(reVal)
                Return True
            Catch ex As Exception
                Return False
            End Try
        Else
            Return False
        End If
    End Function
#End Region
End Class
