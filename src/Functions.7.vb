' Works out the converter at a separate functional point taken from the FP text boxes. It shows
' that point's critical values, conduction mode, duty cycle, crossover and phase margin, then
' reloads the main inputs and recomputes the power stage so the shared SMPS.Vars end at the main
' point.
Imports System.Math
Partial Module Functions


      
    Sub FunctionalPoint()
        SMPS.Vars.Iout = CDbl(Form1.tIoutFP.Text)
        SMPS.Vars.Vbulk = CDbl(Form1.tVbulkFP.Text)
        ' Resr is scaled by 1/1000 and CTR by 1/100, so a typed CTR of 50 becomes 0.5.
        SMPS.Vars.Resr = Form1.tResrFP.Text / 1000
        SMPS.Vars.CTR = Form1.tCTRFP.Text / 100


        SMPS.Init()


       Form1.lVbulkCritFP.Text = "Iout = " & SMPS.Vars.Iout & " A => Vbulk, crit. = " & Math.Round(SMPS.Vars.VbulkCrit, 1) & " V"
       Form1.lIoutCritFP.Text = "Vbulk = " & SMPS.Vars.Vbulk & " V => Iout, crit. = " & Math.Round(SMPS.Vars.IoutCrit, 1) & " A"

        If SMPS.Vars.Mode Then
            Form1.lOperModeFP.Text = "CCM"
        Else
            Form1.lOperModeFP.Text = "DCM"
        End If

        ' NeededGain is in dB; with Rpullup/RledNorm = 2 and CTR = 0.5 it is 20·log10(1) = 0 dB.
        ' Any CompType other than 1 or 2 leaves it unchanged.
        If SMPS.TL431.CompType = 2 Then
            SMPS.LoopControl.NeededGain = 20 * Math.Log10(SMPS.Vars.Rpullup / SMPS.TL431.RledNorm.Value * SMPS.Vars.CTR)
        ElseIf SMPS.TL431.CompType = 1 Then
            SMPS.LoopControl.NeededGain = 20 * Math.Log10(SMPS.Vars.Rpullup / (SMPS.TL431.RledNorm.Value * SMPS.TL431.Rupper * 2 * PI * SMPS.TL431.Czero * SMPS.Vars.LoopFC) * SMPS.Vars.CTR)
        End If

        ' This must follow the NeededGain assignment so the loop uses it.
        SMPS.LoopControl.Init()
        LoadAndPlot(SMPS.Vars.LoopFC, Form1.Chart4, "newFP")
        Form1.tDutyCycleFP.Text = Math.Round(SMPS.Mode.D, 2) * 100
        Form1.tFinalFcFP.Text = Math.Round(SMPS.Vars.FuncPointFc.Value, 0)
        Form1.tPhaseMarginFP.Text = Math.Round(SMPS.FinalComp.PhaseMargin(SMPS.Mode.argument(SMPS.Vars.FuncPointFc.Value), SMPS.LoopControl.argument(SMPS.Vars.FuncPointFc.Value)), 1)


        ' The main inputs are reloaded because SMPS.Vars is shared with the main computation.
        SMPS.Vars.Iout = CDbl(Form1.tIout.Text)
        SMPS.Vars.Vbulk = CDbl(Form1.tVbulk.Text)
        SMPS.Vars.Resr = Form1.tResr.Text / 1000
        SMPS.Vars.CTR = Form1.tCTR.Text / 100
        ' Mc is forced to 1 only for the power-stage computation and plot, then restored and the
        ' mode computed again with it, so that the loop sees the ramp.
        Dim savedMc As Object = SMPS.Vars.Mc
        SMPS.Vars.Mc = 1
        SMPS.Init()
        ModArgCompute(SMPS.Vars.PowerStageFC, Form1.tMod.Text, Form1.tArg.Text)
        LoadAndPlot(SMPS.Vars.PowerStageFC, Form1.Chart1, "norm")
        SMPS.Vars.Mc = savedMc
        SMPS.Mode.Init()
    End Sub

End Module
