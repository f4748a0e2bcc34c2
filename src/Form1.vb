' Turns the form into a live front end for a data-acquisition device. A background worker thread
' opens the device and loads its reference voltage, pin modes and compare threshold into the
' controls. It then polls the digital inputs and, while sampling runs, the enabled ADC channels.
' UI handlers never talk to the device directly: they pass a command string to the worker through
' a pair of reset events and poll for the reply while pumping messages. Worker results reach the
' controls through Invoke-marshalled update methods, which append ADC samples to a grid and to
' chart series sharing the row index as X.
Imports System.IO

Public Class Form1

    ''' <summary>
    ''' Used in milliseconds in three places: the sleep between device searches, the reply timeout
    ''' for a command, and how long closing waits for the worker.
    ''' </summary>
    Const cst_PORT_SEARCH_INTERVAL As Integer = 1000
    ''' <summary>
    ''' Period in milliseconds of one worker loop iteration; the sampling interval counts these
    ''' iterations, and the interval label multiplies by it.
    ''' </summary>
    Const cst_ACTION_INTERVAL As Integer = 10
    Const cst_ADC_CHN_COUNT As Integer = 8

    Private mDaq1000 As New DAQ_1000()

    Private dataThread As System.Threading.Thread
    ''' <summary>
    ''' Set by the worker only after it has left its loop and closed the device; closing the form
    ''' waits on it.
    ''' </summary>
    Private evtClosed As New Threading.ManualResetEvent(False)
    Private evtStop As New Threading.ManualResetEvent(False)
    ''' <summary>
    ''' Command handshake: a caller stores commandString and sets evtSetCommand; the worker answers
    ''' into ackString and sets evtAckValid. The order matters, because the worker reads
    ''' commandString as soon as it sees the event.
    ''' </summary>
    Private evtSetCommand As New Threading.ManualResetEvent(False)
    Private evtAckValid As New Threading.ManualResetEvent(False)
    ''' <summary>
    ''' Set while a measurement run is active; deviceDataUpdate reads ADC channels only when it is
    ''' set.
    ''' </summary>
    Private evtSampleStart As New Threading.ManualResetEvent(False)

    ''' <summary>
    ''' Counts worker iterations since the last poll; it is compared with m_ReadInterval, which is 0
    ''' until Start is pressed, so every idle iteration polls until then.
    ''' </summary>
    Private updateTick As Integer = 0
    Private commandString As String = ""
    Private ackString As String = ""
    Private m_ReadInterval As Integer = 0

    ''' <summary>
    ''' Bit n selects ADC channel n. It starts as &amp;HFF, so the grid and chart built at load show
    ''' all eight channels; Start replaces it with the checked boxes.
    ''' </summary>
    Private g_AdcCheckAll As Integer = &HFF
    Private g_ApplyAutoCorrection As Boolean = False
    Private g_ApplyFormula As Boolean = False

    ''' <summary>
    ''' Written by the worker in deviceDataUpdate and read by UpdateAdc; there is one slot per
    ''' channel, and slots for unselected channels keep stale values.
    ''' </summary>
    Private adcValueArray(cst_ADC_CHN_COUNT - 1) As Double
    ''' <summary>
    ''' Filled by the device through ReadVref on each successful connect.
    ''' </summary>
    Private g_AdcVref As Double = 4.096

    ''' <summary>
    ''' Builds the grid and chart from the all-channel mask, syncs dependent controls, and starts
    ''' the worker last, so the worker's first Invoke finds the controls created.
    ''' </summary>
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Text &= " (Build V" & My.Application.Info.Version.ToString() & ")"

        InitGrid()

        InitChart()
        ' Called directly to apply the enable rules for the threshold and DAC CH2 controls; its
        ' CMPEN command is dropped because isDevicePrepared is still False here.
        chk_ThresholdEnable_CheckedChanged(Nothing, Nothing)
        UpdateDModeEnables()

        ' The chart's scrolling window needs a positive width; values below 10 are raised to 10
        ' and stored back into settings.
        If My.Settings.VAL_MAXDOTSX < 10 Then
            My.Settings.VAL_MAXDOTSX = 10
        End If
        num_MaxDotsX.Value = My.Settings.VAL_MAXDOTSX

        evtStop.Reset()
        evtSetCommand.Reset()
        dataThread = New Threading.Thread(AddressOf dataThreadProc)
        dataThread.Start()
    End Sub

    Private Sub Form1_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        evtStop.Set()
        ' Waits at most cst_PORT_SEARCH_INTERVAL ms for the worker to finish. DoEvents is needed
        ' because the worker may be blocked in Me.Invoke, which can only complete while this
        ' thread processes messages.
        Dim deadline As Integer = My.Computer.Clock.TickCount + cst_PORT_SEARCH_INTERVAL
        Do
            If evtClosed.WaitOne(0) Then
                Exit Do
            End If
            Application.DoEvents()
        Loop While My.Computer.Clock.TickCount <= deadline
        If evtClosed.WaitOne(0) = False Then
            dataThread.Abort()
        End If
    End Sub

    ''' <summary>
    ''' Worker loop. It connects in stages (open, Vref, pin modes, threshold) and restarts from the
    ''' top when any stage fails. Only a failed open sleeps before retrying. Once prepared, each
    ''' pass either runs one pending command or counts toward the next poll, then sleeps
    ''' cst_ACTION_INTERVAL.
    ''' </summary>
    Private Sub dataThreadProc()

        evtClosed.Reset()

        Do
            If evtStop.WaitOne(0) Then
                Exit Do
            End If

            If isDevicePrepared = False Then

                If mDaq1000.IsOpen = False Then
                    mDaq1000.SearchAndOpenDevice()
                End If
                If mDaq1000.IsOpen = False Then
                    UpdatePortInfo("")
                    Threading.Thread.Sleep(cst_PORT_SEARCH_INTERVAL)
                    Continue Do
                End If

                ' Any read failure here leaves isDevicePrepared False, so the next pass repeats
                ' the whole preparation. The device stays open, so the search is skipped.
                If mDaq1000.ReadVref(g_AdcVref) = False Then
                    Continue Do
                End If

                If ReadDModeFromDevice() = False Then
                    Continue Do
                End If

                If ReadThresholdFromDevice() = False Then
                    Continue Do
                End If

                isDevicePrepared = True
                UpdatePortInfo(mDaq1000.GetPortName())

            Else
                ' A dropped connection clears isDevicePrepared, which also makes AsynSendToDevice
                ' and ReadFromDevice return False at once until reconnection.
                If mDaq1000.IsOpen = False Then
                    isDevicePrepared = False
                    Continue Do
                End If

                ' A pending command takes priority over polling and does not advance updateTick,
                ' so frequent commands delay sampling.
                If evtSetCommand.WaitOne(0) Then
                    evtSetCommand.Reset()
                    ' The reply timeout equals cst_PORT_SEARCH_INTERVAL, so the caller's default
                    ' wait of the same length can expire just before a slow reply arrives.
                    ackString = mDaq1000.WriteReadToDevice(commandString, cst_PORT_SEARCH_INTERVAL)
                    evtAckValid.Set()
                Else
                    updateTick += 1
                    ' Polling period is m_ReadInterval iterations. With an interval of 5, a poll
                    ' runs every 5 × 10 = 50 ms plus the time spent on device I/O.
                    If updateTick >= m_ReadInterval Then
                        updateTick = 0
                        deviceDataUpdate()
                    End If

                End If
                Threading.Thread.Sleep(cst_ACTION_INTERVAL)
            End If

        Loop

        ' Cleanup runs only when the loop ends through evtStop. evtStop is reset before evtClosed
        ' is set, so the stop request is consumed before the closer sees completion.
        mDaq1000.Close()

        evtStop.Reset()
        evtClosed.Set()
    End Sub

    ''' <summary>
    ''' Runs on the worker. Digital inputs and D pin levels are read on every poll, and each display
    ''' is updated only when its read succeeds. ADC channels are read only during a run.
    ''' </summary>
    Private Sub deviceDataUpdate()
        Dim diVal As Integer = 0
        Dim dxVal As Integer = 0

        If mDaq1000.ReadDI(diVal) Then
            UpdateDi(diVal)
        End If
        If mDaq1000.ReadD(dxVal) Then
            UpdateDx(dxVal)
        End If

        If evtSampleStart.WaitOne(0) Then

            ' tmpAdc is shared by all channels, so each slot takes whatever the latest ReadAdc
            ' left in it.
            Dim tmpAdc As Double = 0
            Dim isAdcOK As Boolean = True
            If (g_AdcCheckAll And &H1) Then
                ' VB And on Booleans does not short-circuit, so every selected channel is still
                ' read after a failure; one failure anywhere suppresses the whole row.
                isAdcOK = isAdcOK And mDaq1000.ReadAdc(0, tmpAdc)
                adcValueArray(0) = tmpAdc
            End If
            If (g_AdcCheckAll And &H2) Then
                isAdcOK = isAdcOK And mDaq1000.ReadAdc(1, tmpAdc)
                adcValueArray(1) = tmpAdc
            End If
            If (g_AdcCheckAll And &H4) Then
                isAdcOK = isAdcOK And mDaq1000.ReadAdc(2, tmpAdc)
                adcValueArray(2) = tmpAdc
            End If
            If (g_AdcCheckAll And &H8) Then
                isAdcOK = isAdcOK And mDaq1000.ReadAdc(3, tmpAdc)
                adcValueArray(3) = tmpAdc
            End If
            If (g_AdcCheckAll And &H10) Then
                isAdcOK = isAdcOK And mDaq1000.ReadAdc(4, tmpAdc)
                adcValueArray(4) = tmpAdc
            End If
            If (g_AdcCheckAll And &H20) Then
                isAdcOK = isAdcOK And mDaq1000.ReadAdc(5, tmpAdc)
                adcValueArray(5) = tmpAdc
            End If
            If (g_AdcCheckAll And &H40) Then
                isAdcOK = isAdcOK And mDaq1000.ReadAdc(6, tmpAdc)
                adcValueArray(6) = tmpAdc
            End If
            If (g_AdcCheckAll And &H80) Then
                isAdcOK = isAdcOK And mDaq1000.ReadAdc(7, tmpAdc)
                adcValueArray(7) = tmpAdc
            End If
            If isAdcOK Then
                UpdateAdc()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Appends one sample row. Column 0 holds the row index, and selected channels fill consecutive
    ''' columns in channel order. For mask &amp;H05, AD0 goes to column FixedCols and AD2 to
    ''' FixedCols+1, matching the headers InitGrid wrote. Each value is also added to its chart
    ''' series with the row index as X and shown in its text box.
    ''' </summary>
    Private Sub UpdateAdc()
        ' Skips the update once closing has begun, so the worker does not block in Invoke while
        ' the UI thread is tearing the form down.
        If evtStop.WaitOne(0) Then
            Exit Sub
        End If

        Try
            ' On the worker this re-enters itself on the UI thread and returns; the data comes
            ' from adcValueArray, so no arguments are needed.
            If CheckBox_DI0.InvokeRequired Then
                Dim sb As New dlUpdateAdc(AddressOf UpdateAdc)
                Me.Invoke(sb)
                Exit Sub
            End If

            ' The row count before growing is the new row's index; row 0 is the header, so the
            ' first sample gets index 1.
            Dim rowIndex As Integer = Grid1.Rows
            Grid1.Rows += 1
            Grid1.Cell(rowIndex, 0).Text = rowIndex
            Grid1.Cell(rowIndex, 0).BackColor = Color.LightBlue
            Grid1.Cell(rowIndex, 0).EnsureVisible()

            Dim cellIndex As Integer
            Dim adjIndex As Integer
            Dim normVol As Double

            cellIndex = Grid1.FixedCols
            adjIndex = 0
            If (g_AdcCheckAll And &H1) Then
                normVol = GetNormalizedVoltage(adcValueArray(0))
                Grid1.Cell(rowIndex, cellIndex + adjIndex).Text = GetNormalizedVoltageStrNoUnit(normVol)
                adjIndex += 1
                Line1.Add(rowIndex, normVol)
                tb_AD0.Text = GetNormalizedVoltageStr(normVol)
            End If
            If (g_AdcCheckAll And &H2) Then
                normVol = GetNormalizedVoltage(adcValueArray(1))
                Grid1.Cell(rowIndex, cellIndex + adjIndex).Text = GetNormalizedVoltageStrNoUnit(normVol)
                adjIndex += 1
                Line2.Add(rowIndex, normVol)
                tb_AD1.Text = GetNormalizedVoltageStr(normVol)
            End If
            If (g_AdcCheckAll And &H4) Then
                normVol = GetNormalizedVoltage(adcValueArray(2))
                Grid1.Cell(rowIndex, cellIndex + adjIndex).Text = GetNormalizedVoltageStrNoUnit(normVol)
                adjIndex += 1
                Line3.Add(rowIndex, normVol)
                tb_AD2.Text = GetNormalizedVoltageStr(normVol)
            End If
            If (g_AdcCheckAll And &H8) Then
                normVol = GetNormalizedVoltage(adcValueArray(3))
                Grid1.Cell(rowIndex, cellIndex + adjIndex).Text = GetNormalizedVoltageStrNoUnit(normVol)
                adjIndex += 1
                Line4.Add(rowIndex, normVol)
                tb_AD3.Text = GetNormalizedVoltageStr(normVol)
            End If
            If (g_AdcCheckAll And &H10) Then
                normVol = GetNormalizedVoltage(adcValueArray(4))
                Grid1.Cell(rowIndex, cellIndex + adjIndex).Text = GetNormalizedVoltageStrNoUnit(normVol)
                adjIndex += 1
                Line5.Add(rowIndex, normVol)
                tb_AD4.Text = GetNormalizedVoltageStr(normVol)
            End If
            If (g_AdcCheckAll And &H20) Then
                normVol = GetNormalizedVoltage(adcValueArray(5))
                Grid1.Cell(rowIndex, cellIndex + adjIndex).Text = GetNormalizedVoltageStrNoUnit(normVol)
                adjIndex += 1
                Line6.Add(rowIndex, normVol)
                tb_AD5.Text = GetNormalizedVoltageStr(normVol)
            End If
            If (g_AdcCheckAll And &H40) Then
                normVol = GetNormalizedVoltage(adcValueArray(6))
                Grid1.Cell(rowIndex, cellIndex + adjIndex).Text = GetNormalizedVoltageStrNoUnit(normVol)
                adjIndex += 1
                Line7.Add(rowIndex, normVol)
                tb_AD6.Text = GetNormalizedVoltageStr(normVol)
            End If
            If (g_AdcCheckAll And &H80) Then
                normVol = GetNormalizedVoltage(adcValueArray(7))
                Grid1.Cell(rowIndex, cellIndex + adjIndex).Text = GetNormalizedVoltageStrNoUnit(normVol)
                adjIndex += 1
                Line8.Add(rowIndex, normVol)
                tb_AD7.Text = GetNormalizedVoltageStr(normVol)
            End If

            ' The scrolling window is set from the newest point's X, the row index, whichever
            ' channels are chosen. With VAL_MAXDOTSX 100 and 250 points, the bottom axis shows 150
            ' to 250.
            If rowIndex >= My.Settings.VAL_MAXDOTSX Then
                TChart1.Axes.Bottom.SetMinMax(rowIndex - My.Settings.VAL_MAXDOTSX, rowIndex)
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Mirrors the low four bits of the DI reading into four check boxes; for diVal 5 (binary
    ''' 0101), DI0 and DI2 are checked and DI1 and DI3 are cleared.
    ''' </summary>
    Private Sub UpdateDi(ByVal diVal As Integer)
        If evtStop.WaitOne(0) Then
            Exit Sub
        End If

        Try
            If CheckBox_DI0.InvokeRequired Then
                Dim sb As New dlUpdateDi(AddressOf UpdateDi)
                Me.Invoke(sb, New Object() {diVal})
                Exit Sub
            End If

            If ((diVal And &H1) <> 0) Then
                CheckBox_DI0.Checked = True
            Else
                CheckBox_DI0.Checked = False
            End If
            If ((diVal And &H2) <> 0) Then
                CheckBox_DI1.Checked = True
            Else
                CheckBox_DI1.Checked = False
            End If
            If ((diVal And &H4) <> 0) Then
                CheckBox_DI2.Checked = True
            Else
                CheckBox_DI2.Checked = False
            End If
            If ((diVal And &H8) <> 0) Then
                CheckBox_DI3.Checked = True
            Else
                CheckBox_DI3.Checked = False
            End If

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Shows D pin levels only for pins 2–6 set to IN. Inverting the mode mask turns OUT bits into
    ''' cleared bits. With only DM2 set to OUT, GetDMode gives &amp;H4, so the inverted value skips
    ''' DV2 and DV3–DV6 take HIGH/LOW from dxVal. OUT pins keep the text the user toggled.
    ''' </summary>
    Private Sub UpdateDx(ByVal dxVal As Integer)
        If evtStop.WaitOne(0) Then
            Exit Sub
        End If

        Try
            If bt_DV0.InvokeRequired Then
                Dim sb As New dlUpdateDx(AddressOf UpdateDx)
                Me.Invoke(sb, New Object() {dxVal})
                Exit Sub
            End If

            Dim inMode As Integer = GetDMode()
            inMode = Not inMode

            If (inMode And &H4) <> 0 Then
                If (dxVal And &H4) <> 0 Then
                    bt_DV2.Text = "HIGH"
                Else
                    bt_DV2.Text = "LOW"
                End If
            End If
            If (inMode And &H8) <> 0 Then
                If (dxVal And &H8) <> 0 Then
                    bt_DV3.Text = "HIGH"
                Else
                    bt_DV3.Text = "LOW"
                End If
            End If
            If (inMode And &H10) <> 0 Then
                If (dxVal And &H10) <> 0 Then
                    bt_DV4.Text = "HIGH"
                Else
                    bt_DV4.Text = "LOW"
                End If
            End If
            If (inMode And &H20) <> 0 Then
                If (dxVal And &H20) <> 0 Then
                    bt_DV5.Text = "HIGH"
                Else
                    bt_DV5.Text = "LOW"
                End If
            End If
            If (inMode And &H40) <> 0 Then
                If (dxVal And &H40) <> 0 Then
                    bt_DV6.Text = "HIGH"
                Else
                    bt_DV6.Text = "LOW"
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' An empty port name shows the disconnected state; anything else is shown as connected. The
    ''' baud rate text is fixed and not read from the device.
    ''' </summary>
    Private Sub UpdatePortInfo(ByVal portName As String)
        If evtStop.WaitOne(0) Then
            Exit Sub
        End If

        Try
            If StatusStrip1.InvokeRequired Then
                Dim sb As New dlUpdatePortInfo(AddressOf UpdatePortInfo)
                Me.Invoke(sb, New Object() {portName})
                Exit Sub
            End If

            If portName.Length > 0 Then

                tssl_Status.Text = "Device Connected: " & portName & ", " & "Baudrate: 115200"
                tssl_Status.BackColor = Color.Green
            Else

                tssl_Status.Text = "Device Disconnected."
                tssl_Status.BackColor = Color.Brown
            End If

        Catch ex As Exception

        End Try

    End Sub

    ' Command send with "Ack"
    ' ex "PA=0", OK? return "ack=TRUE"
    Public Function AsynSendToDevice(ByVal command As String, Optional ByVal timeout As Integer = cst_PORT_SEARCH_INTERVAL) As Boolean

        If isDevicePrepared = False Then
            Return False
        End If

        commandString = command
        ' Resetting before signalling keeps an earlier reply from being mistaken for this one.
        evtAckValid.Reset()
        evtSetCommand.Set()

        Dim deadline As Integer = My.Computer.Clock.TickCount + timeout
        Do
            If evtAckValid.WaitOne(0) Then
                Exit Do
            End If
            Application.DoEvents()
            Threading.Thread.Sleep(cst_ACTION_INTERVAL)

        Loop While My.Computer.Clock.TickCount <= deadline

        ' The event is checked again after the loop because the deadline may pass in the same
        ' moment the reply arrives.
        If (evtAckValid.WaitOne(0) AndAlso ackString = "TRUE") Then
            Return True
        End If

        Return False
    End Function

    ' Read from Device
    ' ex.
    ' command="PM"; ack= "PM=63"
    ' command="DI"; ack= "DI=15"
    ' command="D"; ack= "D=63"
    Public Function ReadFromDevice(ByVal command As String, ByRef ack As String, Optional ByVal timeout As Integer = cst_PORT_SEARCH_INTERVAL) As Boolean

        If isDevicePrepared = False Then
            Return False
        End If

        commandString = command
        evtAckValid.Reset()
        evtSetCommand.Set()

        Dim deadline As Integer = My.Computer.Clock.TickCount + timeout
        Do
            If evtAckValid.WaitOne(0) Then
                Exit Do
            End If
            Application.DoEvents()
            Threading.Thread.Sleep(cst_ACTION_INTERVAL)

        Loop While My.Computer.Clock.TickCount <= deadline

        If (evtAckValid.WaitOne(0)) Then
            ack = ackString
            If (ack.Length > 0) Then
                Return True
            End If
        End If

        Return False
    End Function

    ''' <summary>
    ''' Builds the pin-mode mask from the DM2–DM6 button captions: each button showing "OUT" sets
    ''' its bit. DM2 and DM4 on OUT give &amp;H4 Or &amp;H10 = &amp;H14. Bits 0, 1 and 7 are never
    ''' set.
    ''' </summary>
    Private Function GetDMode() As Integer
        Dim inMode As Integer = 0
        If (bt_DM2.Text = "OUT") Then
            inMode = inMode Or &H4
        Else
            inMode = inMode And (Not &H4)
        End If
        If (bt_DM3.Text = "OUT") Then
            inMode = inMode Or &H8
        Else
            inMode = inMode And (Not &H8)
        End If
        If (bt_DM4.Text = "OUT") Then
            inMode = inMode Or &H10
        Else
            inMode = inMode And (Not &H10)
        End If
        If (bt_DM5.Text = "OUT") Then
            inMode = inMode Or &H20
        Else
            inMode = inMode And (Not &H20)
        End If
        If (bt_DM6.Text = "OUT") Then
            inMode = inMode Or &H40
        Else
            inMode = inMode And (Not &H40)
        End If

        Return inMode
    End Function

    ''' <summary>
    ''' Inverse of GetDMode, used with the mask read from the device: a set bit for pins 2–6 makes
    ''' that button show "OUT", a clear bit "IN". It marshals to the UI thread when called from the
    ''' worker.
    ''' </summary>
    Private Sub RestoreDMode(ByVal m_DMode As Integer)

        Try
            If bt_DM0.InvokeRequired Then
                Dim sb As New dlRestoreDMode(AddressOf RestoreDMode)
                Me.Invoke(sb, New Object() {m_DMode})
                Exit Sub
            End If

            If (m_DMode And &H4) <> 0 Then
                bt_DM2.Text = "OUT"
            Else
                bt_DM2.Text = "IN"
            End If

            If (m_DMode And &H8) <> 0 Then
                bt_DM3.Text = "OUT"
            Else
                bt_DM3.Text = "IN"
            End If

            If (m_DMode And &H10) <> 0 Then
                bt_DM4.Text = "OUT"
            Else
                bt_DM4.Text = "IN"
            End If

            If (m_DMode And &H20) <> 0 Then
                bt_DM5.Text = "OUT"
            Else
                bt_DM5.Text = "IN"
            End If

            If (m_DMode And &H40) <> 0 Then
                bt_DM6.Text = "OUT"
            Else
                bt_DM6.Text = "IN"
            End If

        Catch ex As Exception

        End Try

    End Sub


    Delegate Sub dlRestoreDMode(ByVal m_DMode As Integer)

    ''' <summary>
    ''' Loads the device's pin modes into the DM buttons, then updates the DV button enables from
    ''' the new captions; the order matters because UpdateDModeEnables reads those captions.
    ''' </summary>
    Private Function ReadDModeFromDevice() As Boolean
        Dim m_DMode As Integer = 0

        If mDaq1000.GetDM(m_DMode) Then
            RestoreDMode(m_DMode)
            UpdateDModeEnables()
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Both the threshold and its enable flag must be read before anything is shown. The voltage is
    ''' converted to the device's integer scale, the unit the threshold scroll bar uses.
    ''' </summary>
    Private Function ReadThresholdFromDevice() As Boolean
        Dim threshold As Double = 0
        Dim cmpEnable As Boolean = False

        If mDaq1000.ReadCompareThreshold(threshold) Then
            If mDaq1000.ReadCompareThresholdEnable(cmpEnable) Then
                UpdateThreshold(mDaq1000.TsVoltageToDevice(threshold), cmpEnable)
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Converts the integer back to volts for the text box and sets the inverted scroll bar. If
    ''' Maximum were 100, intVal 30 puts the thumb at 70. Setting Checked can raise CheckedChanged,
    ''' which sends CMPEN back to the device.
    ''' </summary>
    Private Sub UpdateThreshold(ByVal intVal As Integer, ByVal cmpEnable As Boolean)

        Try
            If VScrollBar_Threshold.InvokeRequired Then
                Dim sb As New dlUpdateThreshold(AddressOf UpdateThreshold)
                Me.Invoke(sb, New Object() {intVal, cmpEnable})
                Exit Sub
            End If

            tb_Threshold.Text = GetNormalizedVoltageStr(GetNormalizedVoltage(mDaq1000.TsVoltageFromDevice(intVal)))
            VScrollBar_Threshold.Value = VScrollBar_Threshold.Maximum - intVal
            chk_ThresholdEnable.Checked = cmpEnable

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' An output-value button is usable only while its pin is set to OUT, so users cannot toggle
    ''' the level of an input pin.
    ''' </summary>
    Private Sub UpdateDModeEnables()

        Try
            If bt_DV0.InvokeRequired Then
                Dim sb As New dlUpdateDModeEnables(AddressOf UpdateDModeEnables)
                Me.Invoke(sb)
                Exit Sub
            End If

            If bt_DM2.Text = "IN" Then
                bt_DV2.Enabled = False
            Else
                bt_DV2.Enabled = True
            End If
            If bt_DM3.Text = "IN" Then
                bt_DV3.Enabled = False
            Else
                bt_DV3.Enabled = True
            End If
            If bt_DM4.Text = "IN" Then
                bt_DV4.Enabled = False
            Else
                bt_DV4.Enabled = True
            End If
            If bt_DM5.Text = "IN" Then
                bt_DV5.Enabled = False
            Else
                bt_DV5.Enabled = True
            End If
            If bt_DM6.Text = "IN" Then
                bt_DV6.Enabled = False
            Else
                bt_DV6.Enabled = True
            End If

        Catch ex As Exception

        End Try
    End Sub

    Delegate Sub dlUpdateDModeEnables()

#Region "Device Control"

    ''' <summary>
    ''' Flips the clicked button's caption between IN and OUT, then sends the whole mode mask as
    ''' "PM=&lt;n&gt;". DM0 and DM1 change only their caption, because GetDMode ignores them.
    ''' </summary>
    Private Sub bt_DM6_Click(sender As System.Object, e As System.EventArgs) Handles bt_DM6.Click, _
        bt_DM5.Click, _
        bt_DM4.Click, _
        bt_DM3.Click, _
        bt_DM2.Click, _
        bt_DM1.Click, _
        bt_DM0.Click

        Dim bt As Button = CType(sender, Button)

        If bt.Text = "IN" Then
            bt.Text = "OUT"
        Else
            bt.Text = "IN"
        End If

        Dim im As Integer = GetDMode()
        AsynSendToDevice("PM=" & im, cst_PORT_SEARCH_INTERVAL)

        UpdateDModeEnables()
    End Sub

    '   CH ID Mapping:
    ' (CHID)       CH
    ' ( 0) DO_OC0  DIP.P0
    ' ( 1) DO_OC1  DIP.P1
    ' ( 2) DO_OC2  DIP.P2
    ' ( 3) DO_OC3  DIP.P3
    ' ( 6) DO_OC6  DIP.P4
    ' ( 7) DO_OC7  DIP.P5
    ' ( 8) INT1    DIP.P6 
    Private Sub bt_DV6_Click(sender As System.Object, e As System.EventArgs) Handles bt_DV6.Click, _
        bt_DV5.Click, _
        bt_DV4.Click, _
        bt_DV3.Click, _
        bt_DV2.Click, _
        bt_DV1.Click, _
        bt_DV0.Click

        ' The button's Tag holds the pin number sent in the command and used to build its bit in
        ' the mode mask.
        Dim bt As Button = CType(sender, Button)
        Dim pinNumber As Object = bt.Tag
        If bt.Text = "HIGH" Then
            bt.Text = "LOW"
        Else
            bt.Text = "HIGH"
        End If

        Dim val As Integer
        val = IIf(bt.Text = "HIGH", 1, 0)
        ' Tag 3 gives chBit 2^3 = 8. When DM3 is OUT, the mode mask contains &H8 and "P3=1" or
        ' "P3=0" is sent. Since the mask only has bits 2–6, a Tag outside 2–6 changes the caption
        ' but sends nothing.
        Dim chBit As Integer = CInt(2 ^ CDbl(pinNumber))
        Dim im As Integer = GetDMode()

        If (chBit And im) Then
            AsynSendToDevice("P" & pinNumber & "=" & val, cst_PORT_SEARCH_INTERVAL)
        End If

    End Sub


    Private Sub HScrollBar_DAC_CH0_Scroll(sender As System.Object, e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar_DAC_CH0.Scroll
        ' The text box shows the scroll position converted to volts, while the device receives the
        ' raw position as "DA0=<value>".
        tb_DAC_CH0.Text = GetNormalizedVoltageStr(GetNormalizedVoltage(mDaq1000.TsVoltageFromDevice(HScrollBar_DAC_CH0.Value)))
        AsynSendToDevice("DA0=" & HScrollBar_DAC_CH0.Value, cst_PORT_SEARCH_INTERVAL)
    End Sub
    Private Sub HScrollBar_DAC_CH1_Scroll(sender As System.Object, e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar_DAC_CH1.Scroll
        tb_DAC_CH1.Text = GetNormalizedVoltageStr(GetNormalizedVoltage(mDaq1000.TsVoltageFromDevice(HScrollBar_DAC_CH1.Value)))
        AsynSendToDevice("DA1=" & HScrollBar_DAC_CH1.Value, cst_PORT_SEARCH_INTERVAL)
    End Sub
    Private Sub HScrollBar_DAC_CH2_Scroll(sender As System.Object, e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar_DAC_CH2.Scroll
        tb_DAC_CH2.Text = GetNormalizedVoltageStr(GetNormalizedVoltage(mDaq1000.TsVoltageFromDevice(HScrollBar_DAC_CH2.Value)))
        AsynSendToDevice("DA2=" & HScrollBar_DAC_CH2.Value, cst_PORT_SEARCH_INTERVAL)

    End Sub

    ''' <summary>
    ''' The scroll bar is vertical with its minimum at the top, so the value is inverted to make the
    ''' top the highest threshold before it is shown and sent as "CMP=&lt;n&gt;".
    ''' </summary>
    Private Sub VScrollBar_Threshold_Scroll(sender As System.Object, e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar_Threshold.Scroll
        Dim scrollVal As Integer = VScrollBar_Threshold.Value
        scrollVal = VScrollBar_Threshold.Maximum - scrollVal
        tb_Threshold.Text = GetNormalizedVoltageStr(GetNormalizedVoltage(mDaq1000.TsVoltageFromDevice(scrollVal)))
        AsynSendToDevice("CMP=" & scrollVal, cst_PORT_SEARCH_INTERVAL)
    End Sub


#End Region


    ''' <summary>
    ''' Packs the eight ADC check boxes into a mask with bit n for AD n; checking AD1 and AD3 gives
    ''' &amp;H2 Or &amp;H8 = &amp;H0A.
    ''' </summary>
    Private Function GetAdcChecked() As Integer
        Dim adcAll As Integer = 0

        If (CheckBox_AD0.Checked) Then
            adcAll = adcAll Or &H1
        End If
        If (CheckBox_AD1.Checked) Then
            adcAll = adcAll Or &H2
        End If
        If (CheckBox_AD2.Checked) Then
            adcAll = adcAll Or &H4
        End If
        If (CheckBox_AD3.Checked) Then
            adcAll = adcAll Or &H8
        End If
        If (CheckBox_AD4.Checked) Then
            adcAll = adcAll Or &H10
        End If
        If (CheckBox_AD5.Checked) Then
            adcAll = adcAll Or &H20
        End If
        If (CheckBox_AD6.Checked) Then
            adcAll = adcAll Or &H40
        End If
        If (CheckBox_AD7.Checked) Then
            adcAll = adcAll Or &H80
        End If

        Return adcAll
    End Function

    Private Function GetAdcCheckedCount() As Integer
        Dim adcCount As Integer = 0

        If (CheckBox_AD0.Checked) Then
            adcCount += 1
        End If
        If (CheckBox_AD1.Checked) Then
            adcCount += 1
        End If
        If (CheckBox_AD2.Checked) Then
            adcCount += 1
        End If
        If (CheckBox_AD3.Checked) Then
            adcCount += 1
        End If
        If (CheckBox_AD4.Checked) Then
            adcCount += 1
        End If
        If (CheckBox_AD5.Checked) Then
            adcCount += 1
        End If
        If (CheckBox_AD6.Checked) Then
            adcCount += 1
        End If
        If (CheckBox_AD7.Checked) Then
            adcCount += 1
        End If

        Return adcCount
    End Function

    ''' <summary>
    ''' Freezes channel selection and interval during a run, so g_AdcCheckAll, the grid columns and
    ''' m_ReadInterval stay consistent with the data being collected.
    ''' </summary>
    Private Sub LockAdcCheck(ByVal enable As Boolean)
        CheckBox_AD0.Enabled = enable
        CheckBox_AD1.Enabled = enable
        CheckBox_AD2.Enabled = enable
        CheckBox_AD3.Enabled = enable
        CheckBox_AD4.Enabled = enable
        CheckBox_AD5.Enabled = enable
        CheckBox_AD6.Enabled = enable
        CheckBox_AD7.Enabled = enable
        num_Interval.Enabled = enable
    End Sub

#Region "Measure Control"

    ''' <summary>
    ''' Every displayed voltage is rounded to four decimals first, matching the F04 string formats
    ''' below.
    ''' </summary>
    Private Function GetNormalizedVoltage(ByVal vol As Double) As Double
        Return Math.Round(vol, 4)
    End Function

    Private Function GetNormalizedVoltageStr(ByVal vol As Double) As String
        Dim normStr As String = vol.ToString("F04")
        normStr &= "V"
        Return normStr
    End Function

    Private Function GetNormalizedVoltageStrNoUnit(ByVal vol As Double) As String
        Dim normStr As String = vol.ToString("F04")
        Return normStr
    End Function

    ''' <summary>
    ''' Toggles a run. Start needs a prepared device and at least one checked channel. The mask is
    ''' stored before InitGrid and InitChart because both read g_AdcCheckAll. The interval is stored
    ''' before evtSampleStart so the first poll uses it. Stop only clears the event and unlocks the
    ''' controls, so the collected rows stay for printing or saving.
    ''' </summary>
    Private Sub bt_Start_Click(sender As System.Object, e As System.EventArgs) Handles bt_Start.Click
        If bt_Start.Text = "Start" Then
            If isDevicePrepared = False Then
                Exit Sub
            End If

            g_AdcCheckAll = GetAdcChecked()
            If (g_AdcCheckAll = 0) Then
                Exit Sub
            End If

            If InitGrid() = False Then
                Exit Sub
            End If

            If InitChart() = False Then
                Exit Sub
            End If
            tb_AD0.Text = ""
            tb_AD1.Text = ""
            tb_AD2.Text = ""
            tb_AD3.Text = ""
            tb_AD4.Text = ""
            tb_AD5.Text = ""
            tb_AD6.Text = ""
            tb_AD7.Text = ""

            m_ReadInterval = Convert.ToInt32(num_Interval.Value)

            bt_Start.Text = "Stop"
            bt_Start.BackColor = Color.Green

            LockAdcCheck(False)

            evtSampleStart.Set()

        Else
            evtSampleStart.Reset()
            bt_Start.Text = "Start"
            bt_Start.BackColor = Color.LightGray

            LockAdcCheck(True)

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the grid as a header row plus an Index column, then adds one column per set bit of
    ''' g_AdcCheckAll in channel order. Mask &amp;H05 gives the columns Index, AD0 and AD2. Headers
    ''' are placed from FixedCols, the same base UpdateAdc writes to.
    ''' </summary>
    Private Function InitGrid() As Boolean
        ' clear grid
        Grid1.BackColorBkg = Color.White
        Grid1.Rows = 1
        Grid1.Cols = 1
        Grid1.Cell(0, 0).Text = "Index"
        Grid1.Column(0).Width = 50
        Grid1.Cell(0, 0).BackColor = Color.LightBlue

        ' show desired adc 
        ' - Grid
        Dim adcChkIndex As Integer = 0
        Dim adcAddedCount As Integer = 0
        ' adcReadCount runs 1 to 8 alongside adcChkIndex 0 to 7, so the loop tests each of the
        ' eight channel bits exactly once.
        Dim adcReadCount As Integer = 1
        Do
            If (g_AdcCheckAll And 2 ^ adcChkIndex) Then
                Grid1.Cols += 1
                Grid1.Cell(0, adcAddedCount + Grid1.FixedCols).Text = "AD" & adcChkIndex
                Grid1.Cell(0, adcAddedCount + Grid1.FixedCols).BackColor = Color.LightGray
                Grid1.Column(adcAddedCount + Grid1.FixedCols).Width = 60
                adcAddedCount += 1
            End If
            adcChkIndex += 1
            adcReadCount += 1
        Loop While adcReadCount <= cst_ADC_CHN_COUNT

        Return True
    End Function

    ''' <summary>
    ''' Series i is tied to channel bit i: each series is cleared and shown only when its channel is
    ''' selected. Turning the bottom axis back to automatic undoes any scrolling window set by
    ''' UpdateAdc in an earlier run.
    ''' </summary>
    Private Function InitChart() As Boolean
        Dim adcChkIndex As Integer = 0
        For i As Integer = 0 To TChart1.Series.Count - 1
            If (g_AdcCheckAll And 2 ^ adcChkIndex) Then
                TChart1.Series(i).Visible = True
            Else
                TChart1.Series(i).Visible = False
            End If
            TChart1.Series(i).Clear()
            adcChkIndex += 1
        Next

        TChart1.Axes.Bottom.Automatic = True

        Return True
    End Function

#End Region

#Region "Print/Save/Restore"

    Private Sub 打印PToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles 打印PToolStripButton.Click
        Grid1.PrintPreview(True)
    End Sub

    Private Sub 保存SToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles 保存SToolStripButton.Click
        Dim sd As New SaveFileDialog
        sd.DefaultExt = "xls"
        sd.Filter = "Excel Files (*.xls)|*.xls"

        If IO.Directory.Exists(My.Settings.SAVE_PATH) Then
            sd.InitialDirectory = My.Settings.SAVE_PATH
        End If
        If sd.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        ' The chosen folder is remembered in settings and offered again next time if it still
        ' exists.
        My.Settings.SAVE_PATH = Path.GetDirectoryName(sd.FileName)

        ' save to excel
        If Grid1.ExportToExcel(sd.FileName, True, True) Then
            MsgBox("Save OK.")
        Else
            MsgBox("Save Fail.")
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the chart from the grid's text. Each data row's number becomes X, and each column's
    ''' header text picks the series. A trailing "V" is stripped before parsing. A cell that cannot
    ''' be parsed ends the rebuild with False, keeping the points added so far.
    ''' </summary>
    Private Function RestoreChartFromGrid() As Boolean
        If (InitChart() = False) Then
            Return False
        End If
        Try
            ' All series are hidden first, so only channels that actually have a grid column
            ' become visible again.
            For i As Integer = 0 To TChart1.Series.Count - 1
                TChart1.Series(i).Visible = False
            Next

            Dim sampleCount As Integer = 0
            For r As Integer = 1 To Grid1.Rows - 1
                Dim sv As Double
                For c As Integer = 1 To Grid1.Cols - 1
                    Dim strv As String = Grid1.Cell(r, c).Text.ToUpper()
                    strv = strv.TrimEnd("V"c)
                    sv = CType(strv, Double)
                    Select Case Grid1.Cell(0, c).Text
                        Case "AD0"
                            Line1.Add(r, sv)
                            Line1.Visible = True
                        Case "AD1"
                            Line2.Add(r, sv)
                            Line2.Visible = True
                        Case "AD2"
                            Line3.Add(r, sv)
                            Line3.Visible = True
                        Case "AD3"
                            Line4.Add(r, sv)
                            Line4.Visible = True
                        Case "AD4"
                            Line5.Add(r, sv)
                            Line5.Visible = True
                        Case "AD5"
                            Line6.Add(r, sv)
                            Line6.Visible = True
                        Case "AD6"
                            Line7.Add(r, sv)
                            Line7.Visible = True
                        Case "AD7"
                            Line8.Add(r, sv)
                            Line8.Visible = True
                    End Select
                Next
            Next
            Return True

        Catch ex As Exception

        End Try
        Return False
    End Function

#End Region

#Region "Help/About"

    Private Sub 帮助LToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles 帮助LToolStripButton.Click
        Dim fnAbout As New AboutBox1
        fnAbout.ShowDialog()
    End Sub

#End Region

#Region "Formula"

    Private Sub FormulaToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles FormulaToolStripButton.Click
        Dim fnFormula As New dlg_Formula
        ' The dialog receives the current check box mask, not g_AdcCheckAll, so it reflects the
        ' boxes even when no run is active.
        fnFormula.SetADxEnables(GetAdcChecked())
        fnFormula.ShowDialog()
    End Sub

#End Region

    Private Sub num_Interval_ValueChanged(sender As System.Object, e As System.EventArgs) Handles num_Interval.ValueChanged
        ' Shows the poll period as iterations × 10 ms, for example 5 gives "50ms"; the device I/O
        ' time per poll is not included.
        tb_IntervalTotal.Text = num_Interval.Value * cst_ACTION_INTERVAL & "ms"
    End Sub

    ''' <summary>
    ''' Compare mode and DAC channel 2 exclude each other: enabling the threshold disables the DAC
    ''' CH2 bar, sets it to 0 and shows that voltage locally, then the new state is sent as
    ''' "CMPEN=1" or "CMPEN=0".
    ''' </summary>
    Private Sub chk_ThresholdEnable_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_ThresholdEnable.CheckedChanged
        HScrollBar_DAC_CH2.Enabled = Not chk_ThresholdEnable.Checked
        VScrollBar_Threshold.Enabled = chk_ThresholdEnable.Checked

        If HScrollBar_DAC_CH2.Enabled = False Then
            HScrollBar_DAC_CH2.Value = 0
            tb_DAC_CH2.Text = GetNormalizedVoltageStr(GetNormalizedVoltage(mDaq1000.TsVoltageFromDevice(HScrollBar_DAC_CH2.Value)))
        End If

        AsynSendToDevice("CMPEN=" & IIf(chk_ThresholdEnable.Checked, 1, 0), cst_PORT_SEARCH_INTERVAL)
    End Sub

    ''' <summary>
    ''' Delegate types used only to re-invoke the matching update method on the UI thread with the
    ''' same arguments.
    ''' </summary>
    Public Delegate Sub dlUpdateAdc()
    Public Delegate Sub dlUpdateDi(ByVal diVal As Integer)
    Public Delegate Sub dlUpdateDx(ByVal dxVal As Integer)
    Public Delegate Sub dlUpdateThreshold(ByVal intVal As Integer, ByVal cmpEnable As Boolean)
    Public Delegate Sub dlUpdatePortInfo(ByVal portName As String)

    ''' <summary>
    ''' Written only by the worker. It is True after all preparation reads succeed. Commands and the
    ''' Start button require it.
    ''' </summary>
    Private isDevicePrepared As Boolean = False
End Class
