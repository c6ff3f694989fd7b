''' <summary>
''' Checks the ramp-compensation update. A typed percentage sets Mc, the ramp-generator parts are
''' sized from R1 and C1, a too-small ramp is raised to the minimum, and chip presets in
''' RampGen.Init are applied. The results are read from SMPS and from the form's boxes.
''' </summary>
Public Class RampTests

    <Fact>
    Sub RampUpdateAppliesMcAndSizesTheGenerators()
        Dim form As Form1 = LoadedForm()
        Press(form, form.CbutValidSpec)
        form.tRampComp.Text = "100"
        form.tR1.Text = "10"
        form.tC1.Text = "2"
        Assert.Equal(Color.GreenYellow, form.CbutRampCompUpdate.BackColor)
        Press(form, form.CbutRampCompUpdate)
        ' 100 % gives Mc = 2, which fits Mc = 1 + percent / 100 (the next test writes Mc back as
        ' (Mc - 1) · 100).
        Assert.Equal(2.0, SMPS.Vars.Mc)
        ' At 100 % the external ramp Se equals Sn.
        Assert.Equal(SMPS.Mode.Sn, SMPS.Mode.Se)
        Assert.Equal(CStr(Math.Round(SMPS.Mode.Se, 0)), form.tRampCompSe.Text)
        Assert.Equal(450, form.Chart2.Series(5).Points.Count)
        ' The expected peak is 12 / R1 · D / (C1 · Fsw), with R1 10 kΩ (typed 10), C1 2 nF and Fsw
        ' 65 kHz.
        Dim vpeak As Double = 12 / 10000 * SMPS.RampGen.D / (0.000000002 * 65000)
        Dim sramp As Double = vpeak * 65000 / SMPS.RampGen.D
        Assert.Equal(CStr(Math.Round(vpeak, 1)), form.tVpeakGen.Text)
        Assert.Equal(CStr(Math.Round(sramp / 1000, 2)), form.tSrampGen.Text)
        Assert.Equal(CStr(Math.Round(SMPS.Mode.Se / sramp * 10000 / 1000, 2)), form.tRrampGen.Text)
        Assert.Equal(CStr(Math.Round(2.3 * 65000 / 1000, 2)), form.tSramp1230.Text)
        Assert.Equal(Color.Gainsboro, form.CbutRampCompUpdate.BackColor)
    End Sub

    <Fact>
    Sub RampUnderTheMinimumIsRaisedToItAndWrittenBack()
        Dim form As Form1 = LoadedForm()
        Press(form, form.CbutValidSpec)
        form.tRampComp.Text = "10"
        Press(form, form.CbutRampCompUpdate)
        Assert.Equal(OrigRampCompMc, SMPS.Vars.Mc)
        ' 10 % is under the minimum, so Mc becomes OrigRampCompMc and the box shows its
        ' percentage.
        Assert.Equal(CStr(Math.Round((OrigRampCompMc - 1) * 100, 1)), form.tRampComp.Text)
    End Sub

    <Fact>
    Sub ChipPresetsLeaveDutyCycleAndRintAsTheyWere()
        LoadedForm()
        Dim duty As Object = SMPS.RampGen.D
        SMPS.Vars.RampGenRint = 10000
        SMPS.RampGen.Se = 20000
        SMPS.RampGen.Init("NCP1216")
        Assert.Equal(2.9 * SMPS.Vars.Fsw, SMPS.RampGen.Sramp)
        Assert.Equal(20000 / SMPS.RampGen.Sramp * 19000, SMPS.RampGen.Rramp)
        Assert.Equal(duty, SMPS.RampGen.D)
        ' The NCP1216 preset sets Sramp to 2.9 · Fsw and Rramp from Se and 19000, and leaves D and
        ' RampGenRint as they were.
        Assert.Equal(10000, SMPS.Vars.RampGenRint)
    End Sub

End Class
