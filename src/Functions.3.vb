' Copies the converter design inputs from Form1's text boxes into SMPS.Vars, converting entered
' units to base units, and then runs SMPS.Init. It then displays results and unlocks tabs in
' stages. The RegOk flag decides whether any results are shown, and the operating mode (CCM or
' DCM) decides which pole and zero fields apply. In CCM, a Qp of at least 1 starts ramp
' compensation. CompOk decides whether the loop tabs open. Every failure path leaves only TabPage1
' selected and shows a message box.
Imports System.Math

Partial Module Functions

    Sub InitAll(ByVal Value As Object)

        ' Starts from a locked state with only tab index 1 enabled, so the later branches only
        ' have to enable tabs.
        Form1.TabControl1.TabPages(1).Enabled = True
        Form1.TabControl1.TabPages(2).Enabled = False
        Form1.TabControl1.TabPages(3).Enabled = False
        Form1.TabControl1.TabPages(4).Enabled = False
        Form1.TabControl1.TabPages(5).Enabled = False
        Form1.TabControl1.TabPages(6).Enabled = False
        Form1.TabControl1.SelectTab("TabPage1")

        SMPS.Vars.Vout = CDbl(Form1.tVout.Text)
        SMPS.Vars.Iout = CDbl(Form1.tIout.Text)
        SMPS.Vars.Vbulk = CDbl(Form1.tVbulk.Text)
        ' Converts from entry units to base units: kHz to Hz, µH to H, mΩ to Ω, µF to F, kΩ to Ω,
        ' and percent to a fraction. For example, a tFsw entry of "65" becomes 65000. A text box
        ' that is not numeric throws an InvalidCastException here.
        SMPS.Vars.Fsw = Form1.tFsw.Text * 1000
        SMPS.Vars.Lp = Form1.tLp.Text / 1000000
        SMPS.Vars.Np = CDbl(Form1.tNp.Text)
        SMPS.Vars.Ns = CDbl(Form1.tNs.Text)
        SMPS.Vars.Gfb = CDbl(Form1.tGfb.Text)
        SMPS.Vars.Rsense = Form1.tRsense.Text / 1000
        SMPS.Vars.Cout = Form1.tCout.Text / 1000000
        SMPS.Vars.Resr = Form1.tResr.Text / 1000
        SMPS.Vars.Rpullup = Form1.tRpullup.Text * 1000
        SMPS.Vars.PowerStageFC = CDbl(Form1.tFcMaxUse.Text)
        SMPS.Vars.CTR = Form1.tCTR.Text / 100
        SMPS.Vars.Fopto = CDbl(Form1.tFopto.Text)
        SMPS.Vars.Vfopto = CDbl(Form1.tVfopto.Text)
        ' compRledMax reads Vdd and Vcesat from Cvars; Vcesat is entered in mV.
        SMPS.Vars.Cvars("Vdd").Value = CDbl(Form1.tVdd.Text)
        SMPS.Vars.Cvars("Vcesat").Value = Form1.tVcesat.Text / 1000

        SMPS.Vars.Mc = 1   'compute RampCompMc in RampCompUpdate

        ' Copies the pull-up resistor value to the opto tab so both fields show the same resistor.
        Form1.tRpullupOpto.Text = Form1.tRpullup.Text


        ' Must run after every Vars assignment above, because the values shown below are read from
        ' SMPS.Mode and SMPS.Vars afterwards.
        SMPS.Init()

        If SMPS.Vars.RegOk Then
            If SMPS.Mode.MaxFc < SMPS.Vars.PowerStageFC Then
                ' Keeps the crossover below the limit. A MaxFc of 1234.56 rounds to 1234.6, giving
                ' 1233.6 Hz.
                SMPS.Vars.PowerStageFC = Round(SMPS.Mode.MaxFc, 1) - 1
                ' Shown again, since the fc markers on Chart1 are placed from this box.
                Form1.tFcMaxUse.Text = SMPS.Vars.PowerStageFC
            End If

            Form1.lFcMax.Text = "The maximum crossover frequency allowed by the system is : " & (Round(SMPS.Mode.MaxFc, 1) - 1) & " Hz"
            Form1.lFcMaxLoop.Text = (Round(SMPS.Mode.MaxFc, 1) - 1) & " Hz)"

            Form1.lVbulkCrit.Text = "Iout = " & SMPS.Vars.Iout & " A => Vbulk, crit. = " & Round(SMPS.Vars.VbulkCrit, 1) & " V"
            Form1.lIoutCrit.Text = "Vbulk = " & SMPS.Vars.Vbulk & " V => Iout, crit. = " & Round(SMPS.Vars.IoutCrit, 1) & " A"


            ' Runs before LoadAndPlot, with the possibly clamped crossover frequency.
            ModArgCompute(SMPS.Vars.PowerStageFC, Form1.tMod.Text, Form1.tArg.Text)

            LoadAndPlot(SMPS.Vars.PowerStageFC, Form1.Chart1, "norm")

            Form1.tG0.Text = Round(SMPS.Mode.GoDb, 1)
            Form1.tFz1.Text = Round(SMPS.Mode.fz1, 1)
            Form1.tFz2.Text = Round(SMPS.Mode.fz2, 1)
            Form1.tFp1.Text = Round(SMPS.Mode.fp1, 1)

            ' A true Mode selects the CCM branch, which displays fz3, Qp and Fn. DCM has no fz3 or
            ' Qp, so those fields show "N/A" and fp2 is displayed instead.
            If SMPS.Vars.Mode Then
                Form1.lOperMode.Text = "CCM"
                Form1.tFz3.Enabled = True
                Form1.tFz3.Text = Round(SMPS.Mode.fz3, 1)

                Form1.tQp.Enabled = True
                Form1.tQp.Text = Round(SMPS.Mode.Qp, 2)

                Form1.tFp2.Text = SMPS.Mode.Fn

                If SMPS.Mode.Qp >= 1 Then
                    ' Sets the reference ramp factor from the duty cycle. For D = 0.4, this gives
                    ' (0.5 + 0.3183) / 0.6 ≈ 1.364. The ramp text box is zeroed before
                    ' RampCompUpdate runs.
                    OrigRampCompMc = ((0.5 + 1 / PI) / (1 - SMPS.Mode.D))
                    Form1.tRampComp.Text = 0
                    RampCompUpdate(SMPS.Vars.PowerStageFC)
                    Form1.TabControl1.TabPages(2).Enabled = True
                    Form1.TabControl1.SelectTab("TabPage2")
                Else
                    ' Below Qp = 1, ramp compensation is not offered, so its tab and three tabs of
                    ' TabControl2 stay locked.
                    Form1.TabControl1.TabPages(2).Enabled = False
                    Form1.TabControl2.TabPages(1).Enabled = False
                    Form1.TabControl2.TabPages(2).Enabled = False
                    Form1.TabControl2.TabPages(3).Enabled = False
                End If
            Else
                Form1.lOperMode.Text = "DCM"
                Form1.TabControl1.TabPages(2).Enabled = False
                Form1.TabControl2.TabPages(1).Enabled = False
                Form1.TabControl2.TabPages(2).Enabled = False
                Form1.TabControl2.TabPages(3).Enabled = False
                Form1.tFz3.Enabled = False
                Form1.tFz3.Text = "N/A"
                Form1.tQp.Enabled = False
                Form1.tQp.Text = "N/A"
                Form1.tFp2.Text = Round(SMPS.Mode.fp2, 1)
            End If

            ' Shows the duty cycle as a percentage with two-decimal rounding applied first. For
            ' example, D = 0.456 rounds to 0.46 and is shown as 46.
            Form1.tDutyCycle.Text = Round(SMPS.Mode.D, 2) * 100

            ' Only when compensation is possible does the code clear LoopUser, recompute the loop
            ' and open every tab except index 2. Tab 2 keeps the state set above.
            If SMPS.Vars.CompOk Then
                SMPS.Vars.LoopUser = False

                UpdateLoop()

                Form1.TabControl1.TabPages(1).Enabled = True
                Form1.TabControl1.TabPages(3).Enabled = True
                Form1.TabControl1.TabPages(4).Enabled = True
                Form1.TabControl1.TabPages(5).Enabled = True
                Form1.TabControl1.TabPages(6).Enabled = True
                Form1.TabControl1.SelectTab("TabPage2")

                ' Greys both update buttons and then enters the final-update step.
                BackColGrey(Form1.CbutRampCompUpdate)

                BackColGrey(Form1.CbutUpdateFirstFc)

                Form1.CbutUpdateFinal_Enter()
            Else


                ' Locks all tabs, including index 1 that was enabled at the start, so the user
                ' must change the inputs.
                Form1.TabControl1.TabPages(1).Enabled = False
                Form1.TabControl1.TabPages(2).Enabled = False
                Form1.TabControl1.TabPages(3).Enabled = False
                Form1.TabControl1.TabPages(4).Enabled = False
                Form1.TabControl1.TabPages(5).Enabled = False
                Form1.TabControl1.TabPages(6).Enabled = False
                Form1.TabControl1.SelectTab("TabPage1")
                MsgBox("At this crossover frequency, the system cannot be compensated")
                Form1.Refresh()
            End If
        Else

            ' Follows the same lock-down as the compensation failure, but is reached when
            ' SMPS.Init reports that regulation is impossible.
            Form1.TabControl1.TabPages(1).Enabled = False
            Form1.TabControl1.TabPages(2).Enabled = False
            Form1.TabControl1.TabPages(3).Enabled = False
            Form1.TabControl1.TabPages(4).Enabled = False
            Form1.TabControl1.TabPages(5).Enabled = False
            Form1.TabControl1.TabPages(6).Enabled = False
            Form1.TabControl1.SelectTab("TabPage1")
            MsgBox("Vout too low, the system cannot regulate")
            Form1.Refresh()
        End If
    End Sub

End Module
