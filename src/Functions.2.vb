' Computes loop compensation at the chosen crossover frequency LoopFC, shows the gain, boost,
' pole, zero and phase margin in the form, and plots the loop and final responses.
Imports System.Math

Partial Module Functions
    Sub PlotLoop()
        ' The needed gain is the negated plant modulek at LoopFC.
        SMPS.LoopControl.NeededGain = -SMPS.Mode.modulek(SMPS.Vars.LoopFC)
        SMPS.LoopControl.FcArg = SMPS.Mode.argument(SMPS.Vars.LoopFC)
        SMPS.LoopControl.Init()
        CheckFpole()
        ModArgCompute(SMPS.Vars.LoopFC, Form1.tModLoop.Text, Form1.tArgLoop.Text)

        Form1.tNeededGain.Text = Math.Round(SMPS.LoopControl.NeededGain, 1)
        Form1.tNeededBoost.Text = Math.Round(SMPS.LoopControl.NeededBoost, 1)

        Form1.tPole.Text = Math.Round(SMPS.LoopControl.fpk1, 1)
        Form1.tZero.Text = Math.Round(SMPS.LoopControl.fzk1, 1)
        ' Pole and zero are stored from the rounded text, so 1234.56 is kept as 1234.6.
        SMPS.Vars.LoopPole = CSng(Form1.tPole.Text)
        SMPS.Vars.LoopZero = CSng(Form1.tZero.Text)

        LoadAndPlot(SMPS.Vars.LoopFC, Form1.Chart3, "loop")
        LoadAndPlot(SMPS.Vars.LoopFC, Form1.Chart4, "final")
        Form1.tFinalFc.Text = SMPS.Vars.LoopFC
        ' Phase margin combines the plant argument with the compensator argument at LoopFC.
        Form1.tPhaseMargin.Text = Math.Round(SMPS.FinalComp.PhaseMargin(SMPS.LoopControl.FcArg, SMPS.LoopControl.argument(SMPS.Vars.LoopFC)), 1)

    End Sub



End Module
