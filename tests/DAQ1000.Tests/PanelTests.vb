''' <summary>The panel's device jobs, from the window, with the box stand-in on its port.</summary>
Public Class PanelTests
    Implements IDisposable
    Private ReadOnly box As New Box()
    Private panel As Form1

    Public Sub Dispose() Implements IDisposable.Dispose
        If panel IsNot Nothing Then
            panel.Close()
            panel.Dispose()
        End If
        box.Dispose()
    End Sub

    ''' <summary>
    ''' The log is an array of lines, so Contains needs an exact whole line. The panel sends on its
    ''' own time, so this polls for up to 3 s.
    ''' </summary>
    Private Function Sent(ByVal command As String) As Boolean
        Return WaitFor(Function() box.Log().Contains(command & " -> TRUE"), 3000)
    End Function

    <Fact>
    Public Sub Connect_ShowsThePortPinModesAndThreshold_ThenTheLossOfTheBox()
        panel = OpenPanel()
        Assert.Equal("Device Connected: " & Box.PORT & ", Baudrate: 115200", panel.tssl_Status.Text)
        Assert.Equal(Color.Green, panel.tssl_Status.BackColor)
        ' PM=36: P2 and P5 are outputs.
        Assert.Equal({"OUT", "IN", "IN", "OUT", "IN"}, {panel.bt_DM2.Text, panel.bt_DM3.Text, panel.bt_DM4.Text, panel.bt_DM5.Text, panel.bt_DM6.Text})
        ' Level buttons are enabled only for output pins, here P2 and P5 from PM=36.
        Assert.Equal({True, False, False, True, False}, {panel.bt_DV2.Enabled, panel.bt_DV3.Enabled, panel.bt_DV4.Enabled, panel.bt_DV5.Enabled, panel.bt_DV6.Enabled})
        Assert.Equal("1.5000V", panel.tb_Threshold.Text)
        ' The threshold bar counts down from Maximum: 1.5 V is 15000 units, so the value is
        ' Maximum - 15000.
        Assert.Equal(panel.VScrollBar_Threshold.Maximum - 15000, panel.VScrollBar_Threshold.Value)
        Assert.False(panel.chk_ThresholdEnable.Checked)

        ' Stopping the box must make the panel notice by itself and report the loss.
        box.Dispose()
        Assert.True(WaitFor(Function() panel.tssl_Status.Text = "Device Disconnected."), panel.tssl_Status.Text)
    End Sub

    <Fact>
    Public Sub Inputs_FollowTheDigitalInputsAndTheInputPins()
        panel = OpenPanel()
        ' PI=5; PIN=80 sets P4 and P6, and P2 and P5 are outputs.
        Assert.True(WaitFor(Function() panel.CheckBox_DI0.Checked AndAlso panel.CheckBox_DI2.Checked))
        ' PI=5 sets only bits 0 and 2.
        Assert.False(panel.CheckBox_DI1.Checked Or panel.CheckBox_DI3.Checked)
        ' The panel polls the inputs, so the test waits. P6 is an input whose bench bit is set.
        Assert.True(WaitFor(Function() panel.bt_DV6.Text = "HIGH"))
        ' P3 is an input with no bench bit, so it reads LOW. P4's bench bit is set, so it reads
        ' HIGH.
        Assert.Equal({"LOW", "HIGH"}, {panel.bt_DV3.Text, panel.bt_DV4.Text})
    End Sub

    <Fact>
    Public Sub Sampling_AddsARowPerSampleForTheChosenChannels_AndStopKeepsThem()
        panel = OpenPanel()
        Choose(panel)
        ' With no channel chosen, Start does nothing, and the button keeps its text.
        panel.bt_Start.PerformClick()
        Assert.Equal("Start", panel.bt_Start.Text)

        Choose(panel, 1, 4)
        panel.num_Interval.Value = 2
        panel.bt_Start.PerformClick()
        Assert.Equal("Stop", panel.bt_Start.Text)
        Assert.Equal(Color.Green, panel.bt_Start.BackColor)
        ' While sampling, the channel boxes and the interval are locked.
        Assert.False(panel.CheckBox_AD1.Enabled Or panel.CheckBox_AD0.Enabled Or panel.num_Interval.Enabled)
        Assert.True(WaitFor(Function() panel.Grid1.Rows > 3))
        panel.bt_Start.PerformClick()
        Assert.True(panel.CheckBox_AD1.Enabled And panel.CheckBox_AD0.Enabled And panel.num_Interval.Enabled)
        ' Two equal row counts 300 ms apart show that Stop really ended the sampling.
        Pump(300)
        Dim rows As Integer = panel.Grid1.Rows
        Pump(300)
        Assert.Equal(rows, panel.Grid1.Rows)

        ' There is one index column plus one column for each chosen channel, in channel order.
        Assert.Equal(3, panel.Grid1.Cols)
        Assert.Equal({"Index", "AD1", "AD4"}, {panel.Grid1.Cell(0, 0).Text, panel.Grid1.Cell(0, 1).Text, panel.Grid1.Cell(0, 2).Text})
        For r As Integer = 1 To rows - 1
            ' Row r holds its index r and each value with four decimals.
            Assert.Equal({CStr(r), "1.2345", "0.5000"}, {panel.Grid1.Cell(r, 0).Text, panel.Grid1.Cell(r, 1).Text, panel.Grid1.Cell(r, 2).Text})
        Next
        Assert.Equal("1.2345V", panel.tb_AD1.Text)
        Assert.Equal("0.5000V", panel.tb_AD4.Text)
        Assert.Equal("", panel.tb_AD0.Text)
    End Sub

    <Fact>
    Public Sub Chart_GetsAPointPerSample_AndKeepsTheNewestMaxDotsOnScreen()
        panel = OpenPanel()
        Choose(panel, 1, 4)
        panel.num_Interval.Value = 1
        panel.num_MaxDotsX.Value = 10
        panel.bt_Start.PerformClick()
        ' More than 12 rows means more samples than the 10 dots allowed, so the chart has had to
        ' scroll.
        Assert.True(WaitFor(Function() panel.Grid1.Rows > 12))
        panel.bt_Start.PerformClick()
        Pump(300)

        Dim samples As Integer = panel.Grid1.Rows - 1
        Dim lines() As Steema.TeeChart.Styles.Line = {panel.Line1, panel.Line2, panel.Line3, panel.Line4, panel.Line5, panel.Line6, panel.Line7, panel.Line8}
        ' Line1 to Line8 stand for AD0 to AD7, so only Line2 (AD1) and Line5 (AD4) are shown.
        Assert.Equal({False, True, False, False, True, False, False, False}, lines.Select(Function(l) l.Visible).ToArray())
        Assert.Equal(Enumerable.Range(1, samples).Select(Function(x) CDbl(x)), panel.Line2.XValues)
        Assert.Equal(Enumerable.Repeat(1.2345, samples), panel.Line2.YValues)
        Assert.Equal(Enumerable.Repeat(0.5, samples), panel.Line5.YValues)
        Assert.Equal(0, panel.Line1.Count)
        Dim bottom As Steema.TeeChart.Axis = panel.TChart1.Axes.Bottom
        Assert.False(bottom.Automatic)
        ' The bottom axis is fixed to the last 10 points. With 14 samples, for example, it spans 4
        ' to 14.
        Assert.Equal({samples - 10, samples}, {bottom.Minimum, bottom.Maximum})

        ' Starting again clears the series and hands the axis back to automatic.
        panel.bt_Start.PerformClick()
        Assert.True(bottom.Automatic)
        Assert.Equal(0, panel.Line2.Count)
    End Sub

    ''' <summary>Samples AD1 and AD4 until the grid holds three rows of values.</summary>
    Private Sub SampleThreeRows()
        panel = OpenPanel()
        Choose(panel, 1, 4)
        panel.num_Interval.Value = 1
        panel.bt_Start.PerformClick()
        ' More than 3 rows means the header row plus at least three rows of values.
        Assert.True(WaitFor(Function() panel.Grid1.Rows > 3))
        panel.bt_Start.PerformClick()
        Pump(300)
    End Sub

    <Fact>
    Public Sub Save_WritesEveryCellToAnXlsFile_AndFailsWhereItCannotWrite()
        SampleThreeRows()
        Dim file As String = IO.Path.GetTempFileName() & ".xls"
        Assert.True(panel.Grid1.ExportToExcel(file, True, True))
        Dim sheet As NPOI.SS.UserModel.ISheet
        Using stream As New IO.FileStream(file, IO.FileMode.Open)
            sheet = New NPOI.HSSF.UserModel.HSSFWorkbook(stream).GetSheetAt(0)
        End Using
        IO.File.Delete(file)
        ' With the header row and fixed column included, sheet rows match grid rows one to one.
        ' LastRowNum counts from 0, so it equals Rows - 1.
        Assert.Equal(panel.Grid1.Rows - 1, sheet.LastRowNum)
        For r As Integer = 0 To panel.Grid1.Rows - 1
            For c As Integer = 0 To 2
                Assert.Equal(panel.Grid1.Cell(r, c).Text, sheet.GetRow(r).GetCell(c).StringCellValue)
            Next
        Next
        Assert.Equal("AD4", sheet.GetRow(0).GetCell(2).StringCellValue)
        ' A folder that does not exist makes the export return False instead of throwing.
        Assert.False(panel.Grid1.ExportToExcel("/no/such/folder/data.xls", True, True))
    End Sub

    <Fact>
    Public Sub Print_ShowsThePreviewOfTheGridsCells()
        SampleThreeRows()
        ' The print button opens the preview window. The check samples every second pixel both
        ' ways of the page panel. At least 200 dark samples show that cell borders and text were
        ' drawn.
        OnDialog(Sub() panel.打印PToolStripButton.PerformClick(),
                 Sub(preview)
                     Dim page As Control = preview.Controls(0)
                     Using picture As New Bitmap(page.Width, page.Height)
                         page.DrawToBitmap(picture, New Rectangle(0, 0, page.Width, page.Height))
                         Dim dark As Integer = 0
                         For x As Integer = 0 To picture.Width - 1 Step 2
                             For y As Integer = 0 To picture.Height - 1 Step 2
                                 If picture.GetPixel(x, y).GetBrightness() < 0.2 Then dark += 1
                             Next
                         Next
                         Assert.InRange(dark, 200, Integer.MaxValue)
                     End Using
                 End Sub)
    End Sub

    <Fact>
    Public Sub Dac_BarsShowTheirVoltageAndSetTheirChannel()
        panel = OpenPanel()
        Dim bars() As HScrollBar = {panel.HScrollBar_DAC_CH0, panel.HScrollBar_DAC_CH1, panel.HScrollBar_DAC_CH2}
        Dim boxes() As TextBox = {panel.tb_DAC_CH0, panel.tb_DAC_CH1, panel.tb_DAC_CH2}
        For chn As Integer = 0 To 2
            bars(chn).Value = 12345 + chn
            ' Setting Value from code does not raise Scroll, so the test calls the Scroll handler
            ' itself. For example, 12346 shows as 1.2346V and is sent as DA1=12346.
            Raise(panel, "HScrollBar_DAC_CH" & chn & "_Scroll")
            Assert.Equal("1.234" & (5 + chn) & "V", boxes(chn).Text)
            Assert.True(Sent("DA" & chn & "=" & (12345 + chn)))
        Next
    End Sub

    <Fact>
    Public Sub Threshold_EnableHoldsDacTwoAtZero_AndTheBarSetsTheThreshold()
        panel = OpenPanel()
        panel.HScrollBar_DAC_CH2.Value = 5000
        ' Turning the threshold on forces DAC channel 2 to 0 and locks its bar, even though the
        ' bar was just set to 5000.
        panel.chk_ThresholdEnable.Checked = True
        Assert.True(Sent("CMPEN=1"))
        Assert.False(panel.HScrollBar_DAC_CH2.Enabled)
        Assert.Equal(0, panel.HScrollBar_DAC_CH2.Value)
        Assert.Equal("0.0000V", panel.tb_DAC_CH2.Text)
        Assert.True(panel.VScrollBar_Threshold.Enabled)

        ' On the inverted bar, Maximum - 20000 means 2.0 V, which is sent as 20000 units.
        panel.VScrollBar_Threshold.Value = panel.VScrollBar_Threshold.Maximum - 20000
        Raise(panel, "VScrollBar_Threshold_Scroll")
        Assert.Equal("2.0000V", panel.tb_Threshold.Text)
        Assert.True(Sent("CMP=20000"))
    End Sub

    <Fact>
    Public Sub PinModes_FlipAndAreSentAsAMask()
        panel = OpenPanel()
        ' P3 turns from IN to OUT, so the mask goes from 36 to 36 + 8 = 44. Flipping P5 to IN
        ' later takes away 32, which leaves 12.
        panel.bt_DM3.PerformClick()
        Assert.Equal("OUT", panel.bt_DM3.Text)
        Assert.True(Sent("PM=44"))
        Assert.True(panel.bt_DV3.Enabled)
        panel.bt_DM5.PerformClick()
        Assert.Equal("IN", panel.bt_DM5.Text)
        Assert.True(Sent("PM=12"))
        Assert.False(panel.bt_DV5.Enabled)
    End Sub

    <Fact>
    Public Sub PinLevels_AreSentForOutputPinsOnly()
        panel = OpenPanel()
        ' The test does not fix P2's starting level, so it checks that the text flips and that the
        ' matching command is sent.
        Dim level As String = panel.bt_DV2.Text
        panel.bt_DV2.PerformClick()
        Assert.NotEqual(level, panel.bt_DV2.Text)
        Assert.True(Sent(If(panel.bt_DV2.Text = "HIGH", "P2=1", "P2=0")))
        panel.bt_DV2.PerformClick()
        Assert.Equal(level, panel.bt_DV2.Text)
        Assert.True(Sent(If(level = "HIGH", "P2=1", "P2=0")))

        ' The handler takes its pin from the sender. P3 is an input, so no P3 command may reach
        ' the box. The pump gives a send time to arrive.
        Raise(panel, "bt_DV6_Click", panel.bt_DV3)
        Pump(300)
        Assert.DoesNotContain(box.Log(), Function(line) line.StartsWith("P3="))
    End Sub

    <Fact>
    Public Sub Commands_AreRefusedUntilTheBoxIsPrepared()
        panel = New Form1()
        Dim ack As String = ""
        ' The panel has not been shown yet, so the box is not prepared. Both calls must refuse
        ' without waiting for the box.
        Assert.False(panel.AsynSendToDevice("PM=4", 100))
        Assert.False(panel.ReadFromDevice("PM?", ack, 100))
        panel.Show()
        Assert.True(WaitFor(Function() panel.tssl_Status.Text.StartsWith("Device Connected")))
        Assert.True(panel.ReadFromDevice("PM?", ack))
        Assert.Equal("36", ack)
        ' The refused PM=4 must never have reached the box.
        Assert.DoesNotContain("PM=4 -> TRUE", box.Log())
    End Sub

    <Fact>
    Public Sub Close_StopsTheWorkerAndClosesThePort_AndTheSettingsComeBack()
        panel = OpenPanel()
        Choose(panel)
        panel.num_Interval.Value = 100
        panel.num_MaxDotsX.Value = 100
        ' This saves a baseline of no channels, 100 and 100. The values set after it differ from
        ' it in every field the test checks.
        DAQ_1000.My.MySettings.Default.Save()
        Choose(panel, 2, 5)
        panel.num_Interval.Value = 30
        panel.num_MaxDotsX.Value = 20
        panel.Close()
        ' Closing must end the sampling thread within a second and close the driver's port.
        Assert.True(CType(Field(panel, "dataThread"), Threading.Thread).Join(1000))
        Assert.False(CType(Field(panel, "mDaq1000"), DAQ_1000.DAQ_1000).IsOpen())
        panel.Dispose()

        ' What the program does on exit, then a fresh start from the saved file.
        GetType(DAQ_1000.My.MySettings).GetMethod("AutoSaveSettings", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, {Nothing, EventArgs.Empty})
        DAQ_1000.My.MySettings.Default.CHK_AD2 = False
        DAQ_1000.My.MySettings.Default.VAL_INTERVAL = 50
        ' Reload drops the two values just changed in memory and reads the file back. So the panel
        ' can only show what was saved after the close: AD2, AD5, 30 and 20.
        DAQ_1000.My.MySettings.Default.Reload()
        panel = New Form1()
        panel.Show()
        Assert.Equal({False, False, True, False, False, True, False, False}, {panel.CheckBox_AD0.Checked, panel.CheckBox_AD1.Checked, panel.CheckBox_AD2.Checked, panel.CheckBox_AD3.Checked,
                     panel.CheckBox_AD4.Checked, panel.CheckBox_AD5.Checked, panel.CheckBox_AD6.Checked, panel.CheckBox_AD7.Checked})
        Assert.Equal({30D, 20D}, {panel.num_Interval.Value, panel.num_MaxDotsX.Value})
    End Sub
End Class
