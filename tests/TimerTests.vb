''' <summary>
''' Tests the main form's timing display: visual runs and their three-run averages, a comma-decimal
''' locale, the perception-only and audio modes, a timeout, speed scrolling, metric units and the
''' sounds switch. VisualRun feeds measured times straight into the display step, so only the
''' timeout test needs real key presses. The module state these tests share is cleared by CleanUp
''' before and after each test.
''' </summary>
Public Class TimerTests
    Implements IDisposable

    Public Sub New()
        CleanUp()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CleanUp()
    End Sub

    <Fact>
    Public Sub VisualRun_ShowsTimesAndDistance_AndThreeRunsGiveTheAverages()
        Dim form = LoadedDIRT()
        ' Clears the averages and the counter, so the three runs form a fresh set.
        form.subClearRunTimes()

        VisualRun(form, 1.2D, 0.3D)
        Assert.Equal("1.200", form.textboxPerceptionTime.Text)
        Assert.Equal("0.300", form.textboxReactionTime.Text)
        Assert.Equal("1.500", form.textboxTotalTime.Text)
        ' Distance is total time times speed in feet per second: 1.5 s × 88 = 132 feet at the
        ' default 60 MPH.
        Assert.Equal(132D, CDec(form.textboxDistanceTraveled.Text))   ' 60 MPH = 88 feet per second
        ' The save button stays disabled until three runs have been averaged.
        Assert.False(form.buttonSaveAveragesToGrid.Enabled)

        VisualRun(form, 1.4D, 0.5D)
        VisualRun(form, 1.0D, 0.4D)
        ' The runs average to perception (1.2+1.4+1.0)/3 = 1.2, reaction 0.4 and total 1.6; the
        ' averages label then turns green.
        Assert.Equal(1.2D, CDec(form.textboxPerceptionTime3.Text))
        Assert.Equal(0.4D, CDec(form.textboxReactionTime3.Text))
        Assert.Equal(1.6D, CDec(form.textboxTotalTime3.Text))
        Assert.Equal(Color.LawnGreen, form.labelThreeAveraged.BackColor)
        Assert.True(form.buttonSaveAveragesToGrid.Enabled)
        Assert.True(form.buttonPrint.Enabled)
    End Sub

    <Fact>
    Public Sub VisualRun_UnderACommaDecimalLocale_AveragesAndMeasuresTheTimesShown()
        Dim saved = Threading.Thread.CurrentThread.CurrentCulture
        ' de-DE uses a comma decimal separator, yet the run must still store 1.2, 0.3 and 1.5 in
        ' row 0 of arrayAVG.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Dim form = LoadedDIRT()
            form.subClearRunTimes()
            VisualRun(form, 1.2D, 0.3D)
            Assert.Equal({1.2D, 0.3D, 1.5D}, {arrayAVG(0, 1), arrayAVG(0, 2), arrayAVG(0, 3)})

            ' Clicking the speed box recomputes the distance from the total shown, which must
            ' parse under the same locale: 1.5 × 88 = 132.
            Raise(form.textboxSpeed, "OnClick", EventArgs.Empty)
            Assert.Equal(132D, CDec(form.textboxDistanceTraveled.Text))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = saved
        End Try
    End Sub

    <Fact>
    Public Sub PerceptionModes_MenuItemsSwitchTheMode_AndRunsAverageThePerceptionTimes()
        Dim form = LoadedDIRT()

        ' Clicking a checked mode item again returns to the reaction-time mode; clicking the other
        ' item switches to it directly and unchecks the first.
        form.PerceptionTimerOnlyToolStripMenuItem.PerformClick()
        Assert.Equal(int32constModePerceptionTimeOnly, int32CurrentMode)
        form.AudioTimerToolStripMenuItem.PerformClick()
        Assert.Equal(int32constModeAudio, int32CurrentMode)
        Assert.False(form.PerceptionTimerOnlyToolStripMenuItem.Checked)
        form.AudioTimerToolStripMenuItem.PerformClick()
        Assert.Equal(int32constModeReactionTime, int32CurrentMode)
        Assert.False(form.AudioTimerToolStripMenuItem.Checked)
        form.PerceptionTimerOnlyToolStripMenuItem.PerformClick()
        Assert.True(form.PerceptionTimerOnlyToolStripMenuItem.Checked)
        Assert.True(booleanModeChanged)

        form.subClearPerceptionTimes()
        ' Each call shows the latest perception time and adds it to the average: (1.1+1.3+1.5)/3 =
        ' 1.3, and the distance is 1.5 × 88 = 132 feet.
        For Each perception In {1.1D, 1.3D, 1.5D}
            decimalPerceptionTime = perception
            CallPrivate(form, "subDisplayPerceptionTimesOnly")
        Next
        Assert.Equal("1.500", form.textboxPerceptionTime.Text)
        Assert.Equal(132D, CDec(form.textboxDistanceTraveled.Text))
        Assert.Equal(1.3D, CDec(form.textboxPerceptionTime3.Text))
        Assert.True(form.buttonSaveAveragesToGrid.Enabled)
    End Sub

    <Fact>
    Public Sub PerceptionMode_MetricAndASpeedClick_ShowTheDistanceOfThePerceptionTime()
        ' A mode saved in settings before loading makes the form start in perception-only mode.
        Global.DIRT.My.MySettings.Default.savedCurrentMode = int32constModePerceptionTimeOnly
        Dim form = LoadedDIRT()
        decimalPerceptionTime = 1.8D
        CallPrivate(form, "subDisplayPerceptionTimesOnly")

        form.MenuItemMetric.PerformClick()
        Assert.Equal("km/h is", form.labelPerHourIs.Text)
        Assert.Equal("meters.", form.labelMeasurementSystem.Text)
        ' In metric the speed is km/h and the distance is in meters: 60 ÷ 3.6 = 16.667 m/s, and ×
        ' 1.8 s = 30 meters.
        Assert.Equal(30D, Math.Round(CDec(form.textboxDistanceTraveled.Text), 3))

        form.MenuItemMetric.PerformClick()
        form.textboxSpeed.Text = "70"
        Raise(form.textboxSpeed, "OnClick", EventArgs.Empty)
        Assert.Equal("feet.", form.labelMeasurementSystem.Text)
        ' At 70 MPH, 70 × 5280 / 3600 = 102.667 ft/s, and × 1.8 s = 184.8 feet.
        Assert.Equal(184.8D, Math.Round(CDec(form.textboxDistanceTraveled.Text), 3))

        ' Back to the visual mode before Start: the total time still shows N/A.
        form.PerceptionTimerOnlyToolStripMenuItem.PerformClick()
        Raise(form.textboxSpeed, "OnClick", EventArgs.Empty)
        form.MenuItemMetric.PerformClick()
        ' The total still shows N/A, so the distance worked from it comes out as 0.
        Assert.Equal(0D, CDec(form.textboxDistanceTraveled.Text))
    End Sub

    <Fact>
    Public Sub PerceptionTimeout_ShowsTheTenSecondsMark_AndAddsNothingToTheAverage()
        Global.DIRT.My.MySettings.Default.savedCurrentMode = int32constModePerceptionTimeOnly
        Dim form = LoadedDIRT()
        form.subClearPerceptionTimes()
        decimalPerceptionTime = 1.1D
        CallPrivate(form, "subDisplayPerceptionTimesOnly")

        ' Shift held on past the red light, as by a driver who does not react.
        booleanModeChanged = False
        ' An external command holds Shift down, so subPerceptionTime runs on until its ten-second
        ' mark.
        Process.Start("xdotool", "keydown shift").WaitForExit()
        Try
            form.subPerceptionTime()
        Finally
            ' The release sits in Finally, so Shift is not left held for later tests even if the
            ' timing call throws.
            Process.Start("xdotool", "keyup shift").WaitForExit()
        End Try
        CallPrivate(form, "subDisplayPerceptionTimesOnly")

        Assert.True(OwnVisible(form.textboxTimeNotRecorded))
        ' The timed-out run shows 9.999, but the average stays at the earlier 1.1 and arrayAVG(2,
        ' 1) stays 0.
        Assert.Equal("9.999", form.textboxPerceptionTime.Text)
        Assert.Equal(1.1D, CDec(form.textboxPerceptionTime3.Text))
        Assert.Equal(0D, arrayAVG(2, 1))
    End Sub

    <Fact>
    Public Sub TooSlowRun_ShowsTimesNotRecorded_AddsNothing_AndTheNextRunClearsIt()
        Dim form = LoadedDIRT()
        form.subClearRunTimes()
        VisualRun(form, 1.2D, 0.3D)

        ' What subReactionTime does when the space bar comes too late.
        form.subTimesNotRecordedOn()
        ' While times-not-recorded is on, the 9.999 run is not added: the counter stays at 1, the
        ' average stays 1.2, and the tag box is hidden.
        VisualRun(form, 1.0D, 9.999D)
        Assert.True(OwnVisible(form.textboxTimeNotRecorded))
        Assert.False(OwnVisible(form.textboxTAG))
        Assert.Equal(1D, decimalAVGcounter)
        Assert.Equal(1.2D, CDec(form.textboxPerceptionTime3.Text))

        ' Turning it off swaps the two boxes' visibility back.
        form.subTimesNotRecordedOff()
        Assert.False(OwnVisible(form.textboxTimeNotRecorded))
        Assert.True(OwnVisible(form.textboxTAG))
    End Sub

    <Fact>
    Public Sub SpeedScrollBar_MovesBy10Between20And150()
        Dim form = LoadedDIRT()
        ' SmallDecrement raises the speed from 60 to 70 and holds at 150; LargeIncrement lowers it
        ' from 30 to 20 and holds at 20.
        Dim up As New ScrollEventArgs(ScrollEventType.SmallDecrement, 0)
        Dim down As New ScrollEventArgs(ScrollEventType.LargeIncrement, 0)

        Raise(form.vscrollbarSpeed, "OnScroll", up)
        Assert.Equal("70", form.textboxSpeed.Text)
        form.textboxSpeed.Text = "150"
        Raise(form.vscrollbarSpeed, "OnScroll", up)
        Assert.Equal("150", form.textboxSpeed.Text)
        form.textboxSpeed.Text = "30"
        Raise(form.vscrollbarSpeed, "OnScroll", down)
        Raise(form.vscrollbarSpeed, "OnScroll", down)
        Assert.Equal("20", form.textboxSpeed.Text)
    End Sub

    <Fact>
    Public Sub Metric_SwitchesLabelsAndDistanceBetweenFeetAndMeters()
        Dim form = LoadedDIRT()
        VisualRun(form, 1.2D, 0.3D)

        form.MenuItemMetric.PerformClick()
        Assert.True(booleanMetric)
        Assert.Equal("km/h is", form.labelPerHourIs.Text)
        Assert.Equal("meters.", form.labelMeasurementSystem.Text)
        ' In metric, 60 ÷ 3.6 = 16.667 m/s × 1.5 s gives 25 meters; switching back restores 132
        ' feet.
        Assert.Equal(25D, Math.Round(CDec(form.textboxDistanceTraveled.Text), 3))

        form.MenuItemMetric.PerformClick()
        Assert.Equal("MPH is", form.labelPerHourIs.Text)
        Assert.Equal("feet.", form.labelMeasurementSystem.Text)
        Assert.Equal(132D, CDec(form.textboxDistanceTraveled.Text))
    End Sub

    <Fact>
    Public Sub Sounds_MenuItemTurnsSoundsOffAndOn()
        Dim form = LoadedDIRT()

        ' Each click toggles booleanSounds and the menu check mark together, starting from sounds
        ' on.
        form.toolstripMenuSounds.PerformClick()
        Assert.False(booleanSounds)
        Assert.False(form.toolstripMenuSounds.Checked)
        form.toolstripMenuSounds.PerformClick()
        Assert.True(booleanSounds)
        Assert.True(form.toolstripMenuSounds.Checked)
    End Sub

End Class
