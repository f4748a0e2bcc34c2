''' <summary>The driver's calls against the box stand-in through the real serial port.</summary>
Public Class DriverTests
    Implements IDisposable
    Private ReadOnly box As New Box()
    Private ReadOnly daq As New DAQ_1000.DAQ_1000()

    Public Sub Dispose() Implements IDisposable.Dispose
        daq.Close()
        box.Dispose()
    End Sub

    <Fact>
    Public Sub Connect_FindsTheBoxAndOpensAndClosesIt()
        Assert.Equal(Box.PORT, daq.SearchAndOpenDevice())
        Assert.True(daq.IsOpen())
        Assert.Equal(Box.PORT, daq.GetPortName())
        Assert.Equal("DAQ-1000", daq.GetDeviceInfo())
        daq.Close()
        Assert.False(daq.IsOpen())
        Assert.True(daq.Open(Box.PORT))
        Assert.Equal("DAQ-1000", daq.GetDeviceInfo())
    End Sub

    <Fact>
    Public Sub Reference_IsReadAndSet()
        Dim vref As Double
        Assert.True(daq.Open(Box.PORT))
        Assert.True(daq.ReadVref(vref))
        Assert.Equal(4.096, vref)
        Assert.True(daq.SetVref(2.5))
        Assert.True(daq.ReadVref(vref))
        Assert.Equal(2.5, vref)
        ' The box's log holds every command with its reply. This line shows that 2.5 V went out as
        ' 25000 units.
        Assert.Contains("REF=25000 -> TRUE", box.Log())
    End Sub

    <Fact>
    Public Sub Comparator_ThresholdAndEnableAreSetAndRead()
        Dim voltage As Double
        Dim enable As Boolean = True
        Assert.True(daq.Open(Box.PORT))
        Assert.True(daq.ReadCompareThreshold(voltage))
        ' The bench gives CMP=1.5, so the box holds 15000 units and the driver reads 1.5 V.
        Assert.Equal(1.5, voltage)
        Assert.True(daq.SetCompareThreshold(1.25))
        Assert.True(daq.ReadCompareThreshold(voltage))
        Assert.Equal(1.25, voltage)
        ' enable starts as True, so a False afterwards shows that the read wrote the box's 0 into
        ' it.
        Assert.True(daq.ReadCompareThresholdEnable(enable))
        Assert.False(enable)
        Assert.True(daq.SetCompareThresholdEnable(True))
        Assert.True(daq.ReadCompareThresholdEnable(enable))
        Assert.True(enable)
        Assert.Contains("CMPEN=1 -> TRUE", box.Log())
    End Sub

    <Fact>
    Public Sub Dac_IsSetInDeviceUnits()
        Assert.True(daq.Open(Box.PORT))
        Assert.True(daq.SetDac(2, 1.2345))
        ' 1.2345 V times 10000 is sent as the whole number 12345.
        Assert.Contains("DA2=12345 -> TRUE", box.Log())
    End Sub

    <Fact>
    Public Sub Adc_ReadsEachChannelInVolts()
        Dim voltage As Double
        Assert.True(daq.Open(Box.PORT))
        Assert.True(daq.ReadAdc(1, voltage))
        ' The bench sets AD1=1.2345 and AD4=0.5. The other channels read 0.
        Assert.Equal(1.2345, voltage)
        Assert.True(daq.ReadAdc(4, voltage))
        Assert.Equal(0.5, voltage)
    End Sub

    <Fact>
    Public Sub DigitalIO_InputsLevelsAndModes()
        Dim value As Integer
        Assert.True(daq.Open(Box.PORT))
        Assert.True(daq.ReadDI(value))
        Assert.Equal(5, value)
        Assert.True(daq.GetDM(value))
        ' PM=36 has bits 2 and 5 set, so P2 and P5 start as outputs.
        Assert.Equal(36, value)
        Assert.True(daq.SetDM(4))
        Assert.True(daq.SetDMx(3, 1))
        Assert.True(daq.GetDM(value))
        ' SetDM(4) leaves only P2 as an output. SetDMx(3, 1) then adds bit 3, so the mask is 4 + 8
        ' = 12.
        Assert.Equal(12, value)
        ' P2 and P3 are outputs, P4 and P6 inputs at the bench level HIGH.
        Assert.True(daq.SetD(4))
        Assert.True(daq.ReadD(value))
        ' Output pins read the level that was set: 4 sets P2, and P3 stays low. Input pins read
        ' the bench mask PIN=80, which is bits 4 and 6. That gives 4 + 16 + 64 = 84.
        Assert.Equal(4 + 16 + 64, value)
        Assert.True(daq.SetDx(3, 1))
        Assert.True(daq.ReadDx(3, value))
        Assert.Equal(1, value)
        ' P5 is an input by now, and bit 5 is clear in the bench mask, so it reads 0.
        Assert.True(daq.ReadDx(5, value))
        Assert.Equal(0, value)
    End Sub
End Class

''' <summary>The driver's error paths, on ports made to answer badly.</summary>
Public Class DriverErrorTests
    Private Const FAKE_PORT As String = "/dev/ttyUSB8"

    <Fact>
    Public Sub ErrorReplies_MakeReadsFailAndKeepTheValue_AndSetsFail()
        ' The fake answers ERROR to every line. Each read must then return False and leave its
        ' ByRef argument as it was: the 7s and the True set below.
        Using Box.Fake(FAKE_PORT, "ERROR")
            Dim daq As New DAQ_1000.DAQ_1000()
            Assert.True(daq.Open(FAKE_PORT))
            Dim number As Double = 7
            Dim whole As Integer = 7
            Dim flag As Boolean = True
            Assert.False(daq.ReadVref(number))
            Assert.False(daq.ReadCompareThreshold(number))
            Assert.False(daq.ReadAdc(0, number))
            Assert.Equal(7.0, number)
            Assert.False(daq.ReadCompareThresholdEnable(flag))
            Assert.True(flag)
            Assert.False(daq.ReadDI(whole))
            Assert.False(daq.ReadD(whole))
            Assert.False(daq.ReadDx(2, whole))
            Assert.False(daq.GetDM(whole))
            Assert.Equal(7, whole)
            Assert.False(daq.SetVref(1))
            Assert.False(daq.SetCompareThreshold(1))
            Assert.False(daq.SetCompareThresholdEnable(True))
            Assert.False(daq.SetDac(0, 1))
            Assert.False(daq.SetD(1))
            Assert.False(daq.SetDx(2, 1))
            Assert.False(daq.SetDM(4))
            Assert.False(daq.SetDMx(2, 1))
            daq.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SilentPort_TimesOutAndTheFifthFailureInARowClosesIt()
        ' An empty reply makes the fake swallow every command and answer nothing, so every call
        ' has to wait for its time-out.
        Using Box.Fake(FAKE_PORT, "")
            Dim daq As New DAQ_1000.DAQ_1000()
            Assert.True(daq.Open(FAKE_PORT))
            For failure As Integer = 1 To 5
                Assert.True(daq.IsOpen())
                Dim started As Integer = Environment.TickCount
                ' The 190 ms lower bound shows that the call really waited for the 200 ms
                ' time-out. The upper bound leaves room for a slow machine.
                Assert.Equal("", daq.WriteReadToDevice("REF?", 200))
                Assert.InRange(Environment.TickCount - started, 190, 2000)
            Next
            ' The port stays open through four failures and closes on the fifth failure in a row.
            Assert.False(daq.IsOpen())
        End Using
    End Sub

    <Fact>
    Public Sub Voltage_IsTenThousandDeviceUnitsPerVoltRounded()
        Dim daq As New DAQ_1000.DAQ_1000()
        ' 1.23456 V is 12345.6 units, which rounds to 12346.
        Assert.Equal(12346, daq.TsVoltageToDevice(1.23456))
        Assert.Equal(1.2345, daq.TsVoltageFromDevice(12345))
    End Sub
End Class
