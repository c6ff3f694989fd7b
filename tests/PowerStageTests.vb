''' <summary>
''' Checks the power-stage step. The tests cover the defaults shown at load, the CCM/DCM choice from
''' Lp against Lpcrit, the cursor following a track bar, a Vout that neither reference can regulate,
''' how GetZone groups the tabulated points, and clamping of the first crossover. Most tests go
''' through a loaded form. Two call SMPSVars or GetZone directly to pin exact boundaries.
''' </summary>
Public Class PowerStageTests

    <Fact>
    Sub StartShowsTheDefaultsAndTheirPowerStage()
        Dim form As Form1 = LoadedForm()
        Assert.Equal({"120", "65", "19", "3", "750"}, {form.tVbulk.Text, form.tFsw.Text, form.tVout.Text, form.tIout.Text, form.tLp.Text})
        Assert.Contains("Vbulk = 120 V", form.RichTextBox1.Text)
        Assert.Contains("C1 = 1 nF", form.RichTextBox1.Text)
        ' After load only the first tab is enabled.
        Assert.Equal({True, False, False, False, False, False, False}, form.TabControl1.TabPages.Cast(Of TabPage)().Select(Function(p) p.Enabled))
        Assert.Equal("CCM", form.lOperMode.Text)
        Assert.Equal("48", form.tDutyCycle.Text)
    End Sub

    <Fact>
    Sub ValidSpecWithASmallLpGivesDcmAndTheCursorFollowsHf()
        Dim form As Form1 = LoadedForm()
        form.tLp.Text = "200"
        Press(form, form.CbutValidSpec)
        Assert.Equal("DCM", form.lOperMode.Text)
        ' In DCM the boxes for Fz3 and Qp show "N/A".
        Assert.Equal("N/A", form.tFz3.Text)
        Assert.Equal("N/A", form.tQp.Text)
        Assert.Equal(450, form.Chart1.Series(5).Points.Count)
        Assert.True(form.TabPage4.Enabled)
        ' A DCM design enables TabPage4 and leaves TabPage3 disabled.
        Assert.False(form.TabPage3.Enabled)

        form.TrackBar1.Value = 90
        ' Setting Value does not raise Scroll in WinForms, so OnScroll is invoked by reflection to
        ' reach the form's handler.
        GetType(TrackBar).GetMethod("OnScroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.TrackBar1, {EventArgs.Empty})
        ' Index 90 is 10 Hz, and log10(10) is 1.0.
        Assert.Equal(1.0, form.Chart1.ChartAreas(0).CursorX.Position, 9)
        Assert.StartsWith("Frequency: 10 Hz" & vbCrLf & "Magnitude: " & Math.Round(ModHsPower(90), 1) & " dB", form.lCursor1.Text)
    End Sub

    <Fact>
    Sub ModeIsCcmOnlyAboveLpcrit()
        ' Fsw is in Hz here (65000), while the form's box shows 65.
        Dim vars As New SMPSVars With {.Vbulk = 120, .Fsw = 65000, .Vout = 19, .Iout = 3, .Np = 100, .Ns = 17}
        vars.compRload()
        vars.compTurnRatio()
        vars.compLpcrit()
        ' Lpcrit is about 452 µH. This is consistent with the form giving CCM at the default 750
        ' µH and DCM at 200 µH.
        Assert.InRange(CDbl(vars.Lpcrit), 0.000451, 0.000453)
        vars.Lp = vars.Lpcrit
        vars.compMode()
        ' Lp exactly at Lpcrit counts as DCM (Mode False); only a larger Lp gives CCM.
        Assert.False(vars.Mode)
        vars.Lp = vars.Lpcrit * 1.001
        vars.compMode()
        Assert.True(vars.Mode)
    End Sub

    <Fact>
    Sub VoutTooLowForBothReferencesCannotRegulate()
        Dim form As Form1 = LoadedForm()
        form.tVout.Text = "3"
        Press(form, form.CbutValidSpec)
        ' At 3 V the TLV431 is selected.
        Assert.True(SMPS.Vars.TLV431)
        ' The design before Vout 2 is DCM, the mode that Vout 2 would give is CCM.
        form.tLp.Text = "200"
        Press(form, form.CbutValidSpec)
        Assert.Equal("DCM", form.lOperMode.Text)
        form.tVout.Text = "2"
        Assert.Equal(1, BoxesClosed(Sub() Press(form, form.CbutValidSpec)))
        Assert.False(SMPS.Vars.RegOk)
        Assert.True(SMPS.Vars.Mode)
        ' A Vout that cannot be regulated resets the tabs to the first one only.
        Assert.Equal({True, False, False, False, False, False, False}, form.TabControl1.TabPages.Cast(Of TabPage)().Select(Function(p) p.Enabled))
        form.tVout.Text = "19"
        form.tLp.Text = "750"
        Press(form, form.CbutValidSpec)
        ' Going back to the defaults restores CCM, a 48 % duty cycle and -11.6 in tModLoop.
        Assert.Equal({"CCM", "48", "-11.6"}, {form.lOperMode.Text, form.tDutyCycle.Text, form.tModLoop.Text})
    End Sub

    <Fact>
    Sub GetZoneAddsAnEntryAtTheFirstPointEachChangeAndTheLastPoint()
        LoadedForm()
        SMPS.Vars.G0mindb = 10
        Dim zones As New Collection
        GetZone(0, 0, TabFrequency(0), zones)
        GetZone(-10.5, 0, TabFrequency(1), zones)
        GetZone(-30, 0, TabFrequency(2), zones)
        GetZone(-10, 0, TabFrequency(3), zones)
        GetZone(-10, 0, TabFrequency(448), zones)
        GetZone(-10, 0, TabFrequency(Elements - 1), zones)
        Dim entries = zones.Cast(Of SMPSZone)()
        Assert.Equal({1, 2, 1, 1}, entries.Select(Function(z) CInt(z.CompType)))
        ' Trace with G0mindb 10: 1 Hz at 0 dB opens a type 1 entry. 1.1 Hz at -10.5 dB changes to
        ' type 2, and 1.2 Hz at -30 dB stays type 2. 1.3 Hz at exactly -10 dB is back to type 1.
        ' 98 kHz adds nothing, and the last point (99 kHz) adds a closing entry.
        Assert.Equal({1.0, 1.1, 1.3, 99000.0}, entries.Select(Function(z) Math.Round(z.LastFreq, 6)))
    End Sub

    <Fact>
    Sub CrossoverAboveTheMaximumIsClampedUnderIt()
        Dim form As Form1 = LoadedForm()
        Press(form, form.CbutValidSpec)
        form.tFcMaxUse.Text = "20000"
        Press(form, form.CbutUpdateFirstFc)
        ' Requesting 20000 Hz gives one hertz under the rounded maximum crossover.
        Dim shown As Double = Math.Round(SMPS.Mode.MaxFc, 1) - 1
        Assert.Equal(shown, SMPS.Vars.PowerStageFC)
        Assert.Equal(CStr(shown), form.tFcMaxUse.Text)
        Assert.EndsWith(": " & shown & " Hz", form.lFcMax.Text)
        ' The power stage box shows H(f) without the ramp, Mc = 1.
        SMPS.Vars.Mc = 1
        SMPS.Mode.Init()
        ' With Mc 1 the power-stage box holds modulek without the ramp.
        Assert.Equal(CStr(Math.Round(SMPS.Mode.modulek(shown), 1)), form.tMod.Text)
        ' At 1 Hz, the first tabulated frequency, the cursors move to index 0.
        form.tFcMaxUse.Text = "1"
        Press(form, form.CbutUpdateFirstFc)
        Press(form, form.CbutRampCompUpdate)
        ' 1 Hz is index 0, so both track bars go to 0.
        Assert.Equal({0, 0}, {form.TrackBar1.Value, form.TrackBar2.Value})
    End Sub

End Class
