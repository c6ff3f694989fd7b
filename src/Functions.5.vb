' Copies switching frequency, duty cycle and slope compensation from SMPS onto Form1's controller
' tabs. It then reads the ramp-generator inputs from the form and evaluates SMPS.RampGen in four
' modes, showing each mode's results. Option Strict Off lets numbers be assigned straight to Text,
' and lets Text be multiplied as a number.
Option Strict Off
Option Explicit On

Imports System.Math

Partial Module Functions

    Public Sub UpdateRampGen()

        'UPDATE NUMBERS
        Form1.tFswGeneric.Text = SMPS.Vars.Fsw / 1000
        Form1.tFsw1216.Text = SMPS.Vars.Fsw / 1000
        Form1.tFsw1271.Text = SMPS.Vars.Fsw / 1000

        ' Rounding happens before scaling, so a D of 0.456 becomes 0.46 and shows as 46.
        Form1.tDcGeneric.Text = Round(SMPS.Mode.D, 2) * 100
        Form1.tDc1216.Text = Round(SMPS.Mode.D, 2) * 100
        Form1.tDc1271.Text = Round(SMPS.Mode.D, 2) * 100

        Form1.tSeGeneric.Text = Round(SMPS.Mode.Se / 1000, 2)
        Form1.tSe1216.Text = Round(SMPS.Mode.Se / 1000, 2)
        Form1.tSe1271.Text = Round(SMPS.Mode.Se / 1000, 2)

        Form1.tRint1216.Text = 19.0
        Form1.tVpeak1216.Text = 2.9
        Form1.tRint1230.Text = 18.0
        Form1.tVpeak1230.Text = 2.3
        Form1.tIpeak1271.Text = 100.0


        'Apply Numbers
        SMPS.Vars.RampGenR = Form1.tR1.Text * 1000
        ' The entry is scaled by 1e-9, so 2.2 becomes 2.2e-9.
        SMPS.Vars.RampGenC = Form1.tC1.Text * 0.000000001
        SMPS.Vars.RampGenVdrv = CDbl(Form1.tVdrv.Text)

        SMPS.RampGen.Se = SMPS.Mode.Se
        SMPS.Vars.RampGenRint = Form1.tRint.Text * 1000
        SMPS.RampGen.Init("gen")
        Form1.tVpeakGen.Text = Round(SMPS.RampGen.Vpeak, 1)
        Form1.tSrampGen.Text = Round(SMPS.RampGen.Sramp / 1000, 2)
        Form1.tRrampGen.Text = Round(SMPS.RampGen.Rramp / 1000, 2)

        ' The same RampGen object is reused, so each mode's Sramp and Rramp are read right after
        ' its own Init call and before the next one.
        SMPS.RampGen.Init("NCP1216")
        Form1.tSramp1216.Text = Round(SMPS.RampGen.Sramp / 1000, 2)
        Form1.tRramp1216.Text = Round(SMPS.RampGen.Rramp / 1000, 2)

        SMPS.RampGen.Init("NCP1230")
        Form1.tSramp1230.Text = Round(SMPS.RampGen.Sramp / 1000, 2)
        Form1.tRramp1230.Text = Round(SMPS.RampGen.Rramp / 1000, 2)

        SMPS.RampGen.Init("NCP1271")
        Form1.tSramp1271.Text = Round(SMPS.RampGen.Sramp, 2)
        Form1.tRramp1271.Text = Round(SMPS.RampGen.Rramp / 1000, 2)

        'Enable Relevant Tabs
        Form1.TabControl2.TabPages.Item(1).Enabled = True
        Form1.TabControl2.TabPages.Item(2).Enabled = True
        Form1.TabControl2.TabPages.Item(3).Enabled = True

    End Sub


End Module
