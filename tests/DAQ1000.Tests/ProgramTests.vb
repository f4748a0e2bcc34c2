''' <summary>The window without a box: start, title, About box and the interval text.</summary>
Public Class ProgramTests

    <Fact>
    Public Sub Start_ShowsTheBuildInTheTitleAndNoDevice()
        Using panel As New Form1()
            panel.Show()
            ' The expected version is read from the assembly at run time, so the test keeps
            ' passing when the build number changes.
            Dim version As String = GetType(Form1).Assembly.GetName().Version.ToString()
            Assert.EndsWith(" (Build V" & version & ")", panel.Text)
            ' The second argument puts the actual status text into the failure message.
            Assert.True(WaitFor(Function() panel.tssl_Status.Text = "Device Disconnected."), panel.tssl_Status.Text)
            panel.Close()
        End Using
    End Sub

    <Fact>
    Public Sub About_OpensFromTheToolbarAndShowsTheVersion()
        Using panel As New Form1()
            panel.Show()
            OnDialog(Sub() panel.帮助LToolStripButton.PerformClick(),
                     Sub(dialog)
                         ' Assert.IsType fails unless the dialog is exactly AboutBox1, and it
                         ' returns the dialog already cast for the label checks.
                         Dim about As AboutBox1 = Assert.IsType(Of AboutBox1)(dialog)
                         Assert.Contains(GetType(Form1).Assembly.GetName().Version.ToString(), about.LabelVersion.Text)
                         Assert.Equal("DAQ-1000", about.LabelProductName.Text)
                     End Sub)
            panel.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Interval_IsShownInMilliseconds()
        Using panel As New Form1()
            panel.Show()
            panel.num_Interval.Value = 25
            ' The expected text implies each step of the interval control counts as 10 ms: 25
            ' steps give "250ms".
            Assert.Equal("250ms", panel.tb_IntervalTotal.Text)
            panel.Close()
        End Using
    End Sub
End Class
