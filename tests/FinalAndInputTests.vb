''' <summary>
''' Drives a freshly loaded form through its buttons and text boxes. The tests cover the final-point
''' check, crossover picking in loadTabFinal, and input filtering with its BadVal count. LoadedForm
''' replaces the shared SMPS state at the start of each test, and Press selects the tab before
''' clicking, as a user would. The tests share module state, which is why the assembly turns off
''' test parallelization.
''' </summary>
Public Class FinalAndInputTests

    <Fact>
    Sub UpdateFinalChecksTheLoopAtAnotherOperatingPoint()
        Dim form As Form1 = LoadedForm()
        Press(form, form.CbutValidSpec)
        ' Valid spec already leaves the final-point button grey.
        Assert.Equal(Color.Gainsboro, form.CbutUpdateFinal.BackColor)
        Dim nominal As String() = {form.tFinalFcFP.Text, form.tPhaseMarginFP.Text}
        form.tVbulkFP.Text = "370"
        form.tIoutFP.Text = "0.5"
        Press(form, form.CbutUpdateFinal)
        Assert.Equal(Color.Gainsboro, form.CbutUpdateFinal.BackColor)
        ' At 370 V and 0.5 A the final operating point runs in DCM.
        Assert.Equal("DCM", form.lOperModeFP.Text)
        Assert.NotEqual(nominal(0), form.tFinalFcFP.Text)
        Assert.NotEqual(nominal(1), form.tPhaseMarginFP.Text)
        Assert.Contains("Frequency: " & form.tFinalFcFP.Text & " Hz", form.lCursor3.Text)
        ' The nominal Vbulk and Iout, and the CCM mode, are back in SMPS.Vars after the final
        ' check.
        Assert.Equal({120.0, 3.0}, {CDbl(SMPS.Vars.Vbulk), CDbl(SMPS.Vars.Iout)})
        Assert.True(SMPS.Vars.Mode)
    End Sub

    <Fact>
    Sub LoadTabFinalTakesTheFirstFallThroughZeroAtTheNearerPoint()
        LoadedForm()
        ' ModGs, ArgHs and ArgGs all point to one all-zero array, so only ModHs shapes the result.
        Dim zeros As Object() = Enumerable.Repeat(Of Object)(0.0, Elements + 1).ToArray()
        ModGs = zeros : ArgHs = zeros : ArgGs = zeros
        ' ModHs is +5 at indices 0 to 99 and 200 to 299, and -0.5 elsewhere. It therefore falls
        ' through zero between 99 (19 Hz) and 100 (20 Hz), and again between 299 and 300.
        ModHs = Enumerable.Range(0, Elements + 1).Select(Function(i) CObj(If(i < 100 OrElse (i >= 200 AndAlso i < 300), 5.0, -0.5))).ToArray()
        TabModule = New Object(Elements) {}
        TabArgument = New Object(Elements) {}
        loadTabFinal(1000, True)
        ' Index 100 is nearer zero (-0.5 against +5), so 20 Hz is picked; the later fall after 299
        ' is ignored.
        Assert.Equal(TabFrequency(100), SMPS.Vars.FuncPointFc.Value)
        ModHs(99) = 0.2
        ModHs(100) = -3.0
        loadTabFinal(1000, True)
        ' Now index 99 at 0.2 is nearer than index 100 at -3, so 19 Hz is picked.
        Assert.Equal(TabFrequency(99), SMPS.Vars.FuncPointFc.Value)
    End Sub

    <Fact>
    Sub TypedValuesAreCheckedAndMarkTheButtonThatAppliesThem()
        Dim form As Form1 = LoadedForm()
        Press(form, form.CbutValidSpec)
        form.tVout.Text = "19x"
        Assert.Equal("19", form.tVout.Text)
        form.tFc.Text = "800"
        Assert.Equal(Color.GreenYellow, form.CbutUpdateLoop.BackColor)
        Press(form, form.CbutUpdateLoop)
        Assert.Equal(Color.Gainsboro, form.CbutUpdateLoop.BackColor)
    End Sub

    <Fact>
    Sub EmptyValuesTurnRedAndCountUntilMended()
        Dim form As Form1 = LoadedForm()
        ' If() treats an unset count as zero, and the baseline keeps the test independent of
        ' counts left from earlier tests.
        Dim before As Integer = If(BadVal, 0)
        form.tVout.Text = ""
        Assert.Equal(Color.Red, form.tVout.BackColor)
        Assert.Equal(before + 1, BadVal)
        Assert.Equal(1, BoxesClosed(Sub() checkValVoid(form.tVout, 0)))
        Assert.Equal(before + 1, BadVal)
        form.tLp.Text = "200"
        Press(form, form.CbutValidSpec)
        ' Lp 200 alone would give DCM, so the unchanged "CCM" and "48" show that Valid spec
        ' returned early while tVout was empty.
        Assert.Equal({"CCM", "48"}, {form.lOperMode.Text, form.tDutyCycle.Text})
        form.tVout.Text = "19,"
        Assert.Equal("19" & Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator, form.tVout.Text)
        Assert.Equal(before, BadVal)
        form.tFsw.Text = "abc"
        Assert.Equal(Color.Red, form.tFsw.BackColor)
        Assert.Equal(before + 1, BadVal)
        Press(form, form.CbutValidSpec)
        ' The same check again, this time with tFsw bad.
        Assert.Equal({"CCM", "48"}, {form.lOperMode.Text, form.tDutyCycle.Text})
        form.tFsw.Text = "65"
        Assert.Equal(before, BadVal)
    End Sub

End Class
