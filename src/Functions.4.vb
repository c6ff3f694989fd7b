' Reads values typed into Form1 text boxes into the shared SMPS.Vars, keeps them within limits,
' re-initialises the SMPS objects and writes rounded results back to the form. RampCompUpdate sets
' the ramp factor and Mc, then refreshes Se and the ramp chart. UpdateLoop checks crossover
' frequency and phase margin, plots the loop, then calls UpdateTL431, which copies the zero, pole
' and gain from LoopControl before sizing parts, so the plot must run first.
Partial Module Functions
    Sub RampCompUpdate(ByVal locFc)

        ' The percent entry becomes a multiplier, e.g. 50 gives 1.5.
        SMPS.Vars.RampComp = Form1.tRampComp.Text / 100 + 1

        ' OrigRampCompMc is a floor; at or below it, Mc and RampComp are reset to it and the box
        ' shows it as a percent, e.g. 1.25 shows 25.
        If SMPS.Vars.RampComp > OrigRampCompMc Then
            SMPS.Vars.Mc = SMPS.Vars.RampComp
        Else
            SMPS.Vars.Mc = OrigRampCompMc
            SMPS.Vars.RampComp = OrigRampCompMc
            Form1.tRampComp.Text = Math.Round((SMPS.Vars.RampComp - 1) * 100, 1)
            Form1.ToolTip1.Show("Ramp Compensation minumun value: " + Form1.tRampComp.Text + " %", Form1.tRampComp, 2000)
        End If

        ' Init runs after Mc is set, so Se reflects the new value.
        SMPS.Mode.Init()
        Form1.tRampCompSe.Text = Math.Round(SMPS.Mode.Se, 0)


        LoadAndPlot(locFc, Form1.Chart2, "ramp")
        UpdateRampGen()

    End Sub
    Sub UpdateLoop()

        SMPS.Vars.LoopFC = Form1.tFc.Text
        SMPS.Vars.LoopPM = Form1.tPM.Text
        SMPS.Vars.Fopto = Form1.tFopto.Text

        ' A zero entry falls back to the power stage's crossover.
        If SMPS.Vars.LoopFC = 0 Then SMPS.Vars.LoopFC = SMPS.Vars.PowerStageFC

        If SMPS.Vars.LoopFC > SMPS.Mode.MaxFc Then
            MsgBox("Choosen crossover frequency must be under " & Math.Round(SMPS.Mode.MaxFc, 1) - 1 & " Hz; The crossover frequency defined in the power stage will be used", vbExclamation)
            SMPS.Vars.LoopFC = SMPS.Vars.PowerStageFC
        End If

        If SMPS.Vars.LoopPM < 45 Then
            MsgBox("the phase margin should be over 45°", vbExclamation)
            SMPS.Vars.LoopPM = 45
            Form1.tPM.Text = SMPS.Vars.LoopPM
        End If

        PlotLoop()
        UpdateTL431()

        ' Written back because LoopFC may have been replaced by the fallback.
        Form1.tFc.Text = SMPS.Vars.LoopFC
        Form1.tPM.Text = SMPS.Vars.LoopPM

        ' Greys both update buttons and marks the final step as next.
        BackColGrey(Form1.CbutUpdatePoleZero)
        BackColGrey(Form1.CbutUpdateLoop)
        Form1.CbutUpdateFinal.BackColor = Color.GreenYellow

    End Sub
    Sub UpdateTL431()
        ' Ibias is entered in uA; the compensator comes from the loop just plotted.
        SMPS.Vars.Ibias = Form1.tIbias.Text / 1000000
        SMPS.TL431.fzk1 = SMPS.LoopControl.fzk1
        SMPS.TL431.fpk1 = SMPS.LoopControl.fpk1
        SMPS.TL431.G = SMPS.LoopControl.NeededGain
        SMPS.TL431.CompType = CurCompType
        SMPS.TL431.Init()

        If SMPS.Vars.TLV431 Then Form1.tTL431.Text = "TLV431" Else Form1.tTL431.Text = "TL431"
        ' Resistors shown in kOhm, capacitors in nF.
        Form1.tRlower.Text = Math.Round(SMPS.TL431.RlowerNorm.Value / 1000, 2)
        Form1.tRupper.Text = Math.Round(SMPS.TL431.RupperNorm.Value / 1000, 2)
        Form1.tRled.Text = Math.Round(SMPS.TL431.RledNorm.Value / 1000, 2)
        Form1.tCzero.Text = Math.Round(SMPS.TL431.CzeroNorm.Value * 1000000000.0, 3)
        Form1.tCpole.Text = Math.Round(SMPS.TL431.CpoleNorm.Value * 1000000000.0, 3)
    End Sub
End Module
