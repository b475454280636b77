Imports System.Drawing
Imports System.Globalization
Imports System.Windows.Forms
Imports MBC_AN_Control
Imports Xunit
Imports App = MBC_AN_Control.My.MyProject

Public Class DeviceTests

    ''' <summary>
    ''' Converts counts at 205 per volt, to two decimals: 512 counts gives 512 / 205 = 2.4975, shown
    ''' as "2.50 V".
    ''' </summary>
    Private Shared Function Volts(ByVal counts As Integer) As String
        Return FormatNumber(counts / 205, 2) & " V"
    End Function

    <Fact>
    Public Sub MonitoringShowsTheReadingsAndTheIndicatorsFollowThem()
        Dim main As frmMain = Start()
        ' A green signal indicator is the test's sign that the first readings have been shown.
        WaitFor(Function() main.Led_Signal.BackColor = Color.Green)

        ' Default gains put both photodiodes at mid-scale, and the loop holds the bias at 0 V.
        Assert.InRange(Run(Function() main.Vol_pd1.Value), 500, 520)
        Assert.InRange(Run(Function() main.Vol_pd2.Value), 500, 520)
        Assert.Equal(Volts(Run(Function() main.Vol_pd1.Value)), Run(Function() main.lbl_volt_pd1.Text))
        Assert.Equal(Volts(Run(Function() main.Vol_pd2.Value)), Run(Function() main.lbl_volt_pd2.Text))
        Assert.Equal(FormatNumber(0, 1) & " V", Run(Function() main.lbl_volt_bias_mod.Text))
        Assert.Equal(Color.Green, Run(Function() main.Led_FB.BackColor))

        ' A modulator photodiode under 0.1 V turns both indicators red.
        Run(Sub() main.LG_PD2_INC.Value = 1)
        WaitFor(Function() main.Led_Signal.BackColor = Color.Red)
        ' 0.1 V is 20.5 counts at 205 counts per volt, hence the range 0 to 20.
        Assert.InRange(Run(Function() main.Vol_pd2.Value), 0, 20)
        Assert.Equal(Color.Red, Run(Function() main.Led_FB.BackColor))
    End Sub

    <Fact>
    Public Sub TheDevicesSettingsLoadAtStartAndChangesReachItOnTheNextTick()
        Dim main As frmMain = Start()
        ' Each of the four gains starts at 50 on a fresh device state.
        Assert.Equal({50D, 50D, 50D, 50D}, Run(Function() {main.HG_pd1_INC.Value, main.HG_PD2_INC.Value, main.LG_PD2_INC.Value, main.Gain_CR.Value}))

        ChangeSettings(main)
        ' Waits until byte 12 of the device's answer holds &H11, then reads the frame once more
        ' for the checks below.
        WaitFor(Function() DeviceFrame()(12) = &H11)
        Dim frame As Byte() = DeviceFrame()

        ' Values are two bytes, high byte first. HG_pd1_INC 12.3 is sent as 123, inverted on 0 to
        ' 1023: 1023 − 123 = 900; HG_PD2_INC 45.6 likewise gives 567, while LG_PD2_INC 78.9 goes
        ' as 789 without inversion.
        Assert.Equal(1023 - 123, CInt(frame(1)) << 8 Or frame(2))
        Assert.Equal(1023 - 456, CInt(frame(5)) << 8 Or frame(6))
        Assert.Equal(789, CInt(frame(7)) << 8 Or frame(8))
        ' Gain_CR 33 takes one byte, inverted from 127: 94.
        Assert.Equal(127 - 33, frame(9))
        ' CNA_Val 1.25 is offset around 32768: 1.25 × 6553 = 8191.25, plus 32768 and floored gives
        ' 40959.
        Assert.Equal(Math.Floor(1.25 * 6553 + 32768), CInt(frame(10)) << 8 Or frame(11))
        ' Sens_reg −7 is expected as 64 + 7 = 71.
        Assert.Equal(64 + 7, frame(13))
        ' CNA_val_bias −2.5 gives −2.5 × 3276 + 32768 = 24578.
        Assert.Equal(-2.5 * 3276 + 32768, CInt(frame(14)) << 8 Or frame(15))
    End Sub

    <Fact>
    Public Sub TheAutomaticLoopTracksTheLaserAndManualAppliesTheBias()
        Dim main As frmMain = Start()

        ' A lower modulator gain: the loop raises the bias until the two readings meet again.
        Run(Sub() main.LG_PD2_INC.Value = 40)
        WaitFor(Function() main.lbl_volt_bias_mod.Text = FormatNumber(2.5, 1) & " V")
        ' The loop has settled when the two photodiode readings are within 5 counts of each other.
        Assert.InRange(Run(Function() main.Vol_pd2.Value - main.Vol_pd1.Value), -5, 5)
        Assert.Equal(Color.Green, Run(Function() main.Led_FB.BackColor))

        Run(Sub()
                main.manuel.Checked = True
                main.CNA_val_bias.Value = -5
            End Sub)
        WaitFor(Function() main.lbl_volt_bias_mod.Text = FormatNumber(-5, 1) & " V")
        ' In manual mode the bias box is usable, Saturation is not, and the feedback indicator
        ' turns red.
        Assert.True(Run(Function() main.CNA_val_bias.Enabled AndAlso Not main.Saturation.Enabled))
        Assert.Equal(Color.Red, Run(Function() main.Led_FB.BackColor))
    End Sub

    <Fact>
    Public Sub APointTypedIntoTheBiasBoxIsTakenAsTheFrenchDecimalComma()
        Dim main As frmMain = Start()
        Try
            ' Set inside Try so that Finally restores the default culture for the tests that
            ' follow.
            CultureInfo.DefaultThreadCurrentCulture = New CultureInfo("fr-FR")
            ' Keys reach the window that has the X input focus: there is no window manager to give it.
            Process.Start("xdotool", "windowfocus --sync " & Run(Function() main.Handle).ToString()).WaitForExit(10000)
            Run(Sub()
                    main.manuel.Checked = True
                    main.CNA_val_bias.Select()
                    ' {END} then Shift+{HOME} select the whole text so the typed value replaces
                    ' it, and {TAB} leaves the box, which makes the NumericUpDown take the typed
                    ' value.
                    SendKeys.Send("{END}+{HOME}-2.5{TAB}")
                End Sub)
            WaitFor(Function() main.lbl_volt_bias_mod.Text = FormatNumber(-2.5, 1) & " V")
            Assert.Equal(-2.5D, Run(Function() main.CNA_val_bias.Value))
        Finally
            CultureInfo.DefaultThreadCurrentCulture = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub SaturationLightsItsIndicatorUntilResetAndAutoResetKeepsThemDark()
        Dim main As frmMain = Start()

        ' With Quad - the loop pushes the bias the wrong way, to -10 V.
        Run(Sub()
                main.LG_PD2_INC.Value = 40
                main.quad_m.Checked = True
            End Sub)
        WaitFor(Function() main.vsat_neg.BackColor = Color.Red)
        ' Only the negative saturation indicator lights; the positive one stays dark red.
        Assert.Equal(Color.DarkRed, Run(Function() main.vsat_pos.BackColor))

        ' The flag stays once the loop is back in range, until Reset.
        Run(Sub() main.quad_p.Checked = True)
        WaitFor(Function() main.Led_FB.BackColor = Color.Green)
        ' The loop is back in range, yet the negative indicator is still lit: the flag holds until
        ' Reset.
        Assert.Equal(Color.Red, Run(Function() main.vsat_neg.BackColor))
        Run(Sub() main.Reset_bt.PerformClick())
        ' About six ticks at 50 ms give the indicator time to be redrawn before the check.
        Threading.Thread.Sleep(300)
        Assert.Equal(Color.DarkRed, Run(Function() main.vsat_neg.BackColor))

        Run(Sub()
                main.Reset_Auto.Checked = True
                main.quad_m.Checked = True
            End Sub)
        ' The private field vsatm shows that saturation is reached again, so the dark indicator
        ' below comes from Reset_Auto and not from a missing saturation.
        WaitFor(Function() CByte(Field(main, "vsatm")) = 1)
        Threading.Thread.Sleep(200)
        Assert.Equal(Color.DarkRed, Run(Function() main.vsat_neg.BackColor))
    End Sub

    <Fact>
    Public Sub ScanShowsTheWaitDialogAndReloadsTheGainsThatBringTheReadingsToMidScale()
        Dim main As frmMain = Start()
        Run(Sub()
                main.manuel.Checked = True
                ' Manual mode, so the loop does not act on the raised gains; 100 puts both
                ' readings above 700 counts.
                main.HG_pd1_INC.Value = 100
                main.HG_PD2_INC.Value = 100
            End Sub)
        WaitFor(Function() main.Vol_pd1.Value > 700 AndAlso main.Vol_pd2.Value > 700)

        ' The click and the checks share one Run call, so they see the state right after the
        ' click: the wait dialog shown and frmMain disabled while the scan runs.
        Assert.True(Run(Function()
                            main.Scan.PerformClick()
                            Return App.Forms.wait.Visible AndAlso Not main.Enabled
                        End Function))
        WaitFor(Function() main.Enabled)

        Assert.False(Run(Function() App.Forms.wait.Visible))
        ' The gain that the scan reloads, as the test expects it.
        Assert.Equal(33.3D, Run(Function() main.LG_PD2_INC.Value))
        ' The reloaded gains only reach the readings on a later tick, hence this wait before the
        ' range checks.
        WaitFor(Function() main.Vol_pd1.Value < 700)
        Assert.InRange(Run(Function() main.Vol_pd1.Value), 490, 530)
        Assert.InRange(Run(Function() main.Vol_pd2.Value), 490, 530)
    End Sub

    <Fact>
    Public Sub AScanThatGetsNoAnswerEndsAfter120TicksOfTimeOutScanEachTime()
        ' scanReads is passed on to the SIUSBXP_SCAN_READS variable for a scan that gets no
        ' answer, as the test's name says.
        Dim main As frmMain = Start(scanReads:="1000000")
        ' At 10 ms, 120 ticks take at least 1200 ms, the lower bound checked below.
        Run(Sub() main.TimeOutScan.Interval = 10)

        ' A second scan checks that the tick count starts again for each scan.
        For Each scan As Integer In {1, 2}
            Dim watch As Stopwatch = Stopwatch.StartNew()
            Run(Sub() main.Scan.PerformClick())
            WaitFor(Function() main.Enabled)
            Assert.InRange(watch.ElapsedMilliseconds, 1200, 20000)
            Assert.False(Run(Function() App.Forms.wait.Visible))
        Next
    End Sub

    <Fact>
    Public Sub EepromSaveKeepsTheSettingsThroughARestart()
        Dim main As frmMain = Start()
        ' Set from the test thread: the next Timer1 tick shows the calibration layout, and with it
        ' Savebt.
        frmMain.calib = 1
        WaitFor(Function() main.Savebt.Visible)
        ChangeSettings(main)
        Run(Sub() main.Reset_Auto.Checked = True)
        ' Savebt opens a modal message box captioned INFO, so the click is posted and the box
        ' answered.
        Post(Sub() main.Savebt.PerformClick())
        Assert.Equal("INFO", AnswerMessage())
        ' The private field tosave back at 0 marks the save as done.
        WaitFor(Function() CInt(Field(main, "tosave")) = 0)

        ' keepState reuses the device state of the first start, so the settings come back from
        ' what the device stored.
        main = Start(keepState:=True)

        Assert.Equal(ChangedSettings, Settings(main))
        Assert.True(Run(Function() main.quad_m.Checked AndAlso main.Ext_las.Checked AndAlso main.Reset_Auto.Checked))
    End Sub

End Class
