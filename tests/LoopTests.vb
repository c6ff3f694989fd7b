''' <summary>
''' Checks the loop-compensation step. It covers automatic pole and zero placement, typed pole and
''' zero, replacement of out-of-range crossover and phase-margin requests with message boxes, the
''' TL431 divider and LED resistor for each compensator type, and rounding to standard values in
''' Normalized.
''' </summary>
Public Class LoopTests

    <Fact>
    Sub UpdateLoopPlacesPoleAndZeroAroundTheCrossover()
        Dim form As Form1 = LoadedForm()
        Press(form, form.CbutValidSpec)
        ' Valid spec ends with Update final; the loop then still sees the ramp.
        Dim arg As String = form.tArgLoop.Text
        Press(form, form.CbutUpdateLoop)
        ' Pressing Update loop with unchanged inputs reproduces the phase that Valid spec left.
        Assert.Equal(arg, form.tArgLoop.Text)
        form.tPM.Text = "70"
        Press(form, form.CbutUpdateLoop)
        Dim fc As Double = SMPS.Vars.LoopFC
        Dim pole As Double = CDbl(form.tPole.Text), zero As Double = CDbl(form.tZero.Text)
        Assert.True(CDbl(form.tNeededBoost.Text) > 0)
        Assert.True(pole > fc AndAlso zero < fc)
        ' The pole and zero sit symmetrically on a log scale around the crossover, so pole·zero =
        ' fc². For example, fc 1000 Hz with zero 500 Hz gives pole 2000 Hz.
        Assert.InRange(pole * zero / (fc * fc), 0.999, 1.001)
        Assert.Equal(CStr(Math.Round(SMPS.FinalComp.PhaseMargin(SMPS.LoopControl.FcArg, SMPS.LoopControl.argument(fc)), 1)), form.tPhaseMargin.Text)
        Assert.Equal(450, form.Chart3.Series(1).Points.Count)
        ' The expected expression adds 100 pF to the capacitance that puts 6 kHz at 20 kΩ (about
        ' 1.33 nF). That gives about 1.43 nF, so the limit comes out near 5.6 kHz.
        Assert.Equal(1 / (2 * Math.PI * 20000 * (0.0000000001 + 1 / (2 * Math.PI * 6000 * 20000))), SMPS.LoopControl.Fpk1Max, 6)
        Assert.Equal({"TL431", "10"}, {form.tTL431.Text, form.tRlower.Text})
        Assert.Equal(Color.Gainsboro, form.CbutUpdateLoop.BackColor)
    End Sub

    <Fact>
    Sub UserPoleAndZeroAreTakenAsTyped()
        Dim form As Form1 = LoadedForm()
        Press(form, form.CbutValidSpec)
        form.tPole.Text = "3000"
        form.tZero.Text = "300"
        Assert.Equal(Color.GreenYellow, form.CbutUpdatePoleZero.BackColor)
        Press(form, form.CbutUpdatePoleZero)
        Assert.True(SMPS.Vars.LoopUser)
        ' Typed values are stored as given and are also passed on to the TL431 stage.
        Assert.Equal({3000.0, 300.0}, {CDbl(SMPS.LoopControl.fpk1), CDbl(SMPS.LoopControl.fzk1)})
        Assert.Equal(3000.0, SMPS.TL431.fpk1)
        ' The pole capacitor is shown in nF, rounded to 3 decimals.
        Assert.Equal(CStr(Math.Round(SMPS.TL431.CpoleNorm.Value * 1000000000.0, 3)), form.tCpole.Text)
        Assert.Equal(Color.Black, form.lLoopFopto.ForeColor)
        ' A pole over the optocoupler's limit is kept as typed and shown in red.
        Dim fc As Object = SMPS.Vars.LoopFC
        ' 6000 Hz is above the roughly 5.6 kHz pole limit that the default inputs give in the test
        ' above.
        form.tPole.Text = "6000"
        Press(form, form.CbutUpdatePoleZero)
        Assert.Equal({6000.0, 300.0}, {CDbl(SMPS.LoopControl.fpk1), CDbl(SMPS.LoopControl.fzk1)})
        Assert.Equal({"6000", fc}, {form.tPole.Text, SMPS.Vars.LoopFC})
        Assert.Equal(Color.Red, form.lLoopFopto.ForeColor)
    End Sub

    <Fact>
    Sub CrossoverOverTheMaximumAndPhaseMarginUnder45AreReplaced()
        Dim form As Form1 = LoadedForm()
        Press(form, form.CbutValidSpec)
        form.tFc.Text = "20000"
        form.tPM.Text = "30"
        ' One message box is shown for the too-high crossover and one for the phase margin under
        ' 45.
        Assert.Equal(2, BoxesClosed(Sub() Press(form, form.CbutUpdateLoop)))
        Assert.Equal(SMPS.Vars.PowerStageFC, SMPS.Vars.LoopFC)
        Assert.Equal("45", form.tPM.Text)
    End Sub

    <Fact>
    Sub Tl431DividerAndRledFollowTheCompensatorType()
        LoadedForm()
        Dim tl As Object = SMPS.TL431
        SMPS.Vars.Ibias = 0.0003
        ' G, fpk1 and fzk1 are set directly on the TL431 object, so Init runs without any loop
        ' step before it.
        tl.G = 20
        tl.fpk1 = 1000
        tl.fzk1 = 100
        tl.CompType = 2
        tl.Init()
        Assert.Equal(8250.0, tl.RlowerNorm.Value, 6)
        ' Compensator type 2 sizes Rled from Rpullup and CTR, while type 1 takes RledMax.
        Assert.Equal(SMPS.Vars.Rpullup / 10 * SMPS.Vars.CTR, tl.Rled, 6)
        tl.CompType = 1
        tl.Init()
        Assert.Equal(SMPS.Vars.RledMax, tl.Rled)
    End Sub

    <Fact>
    Sub NormalizedRoundsResistorsToE96AndCapacitorsToE12InPicofarads()
        Dim func As New SMPSFunc, norm As New SMPSVarsVal
        func.Normalized(2340, norm, "res")
        ' The E96 neighbours of 2340 are 2320 and 2370, and 2320 is expected.
        Assert.Equal(2320.0, norm.Value, 6)
        func.Normalized(0.000000005, norm, "cap")
        ' The three expectations all fit taking the series value at or below the input. 5 nF gives
        ' 4.7 nF, and 6.2 nF, exactly midway between 5.6 and 6.8 nF, gives 5.6 nF.
        Assert.Equal(0.0000000047, norm.Value, 15)
        func.Normalized(0.0000000062, norm, "cap")
        Assert.Equal(0.0000000056, norm.Value, 15)
    End Sub

End Class
