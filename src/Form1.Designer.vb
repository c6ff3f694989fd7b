<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabControl1 = New TabControl()
        Me.TabPage1 = New TabPage()
        Me.TabPage2 = New TabPage()
        Me.TabPage3 = New TabPage()
        Me.TabPage4 = New TabPage()
        Me.TabPage5 = New TabPage()
        Me.TabPage6 = New TabPage()
        Me.TabPage7 = New TabPage()
        Me.TabRamp0 = New TabPage()
        Me.TabRamp1 = New TabPage()
        Me.TabRamp2 = New TabPage()
        Me.TabRamp3 = New TabPage()
        Me.ToolTip1 = New ToolTip(Me.components)
        Me.Label1 = New Label()
        Me.tVbulk = New TextBox()
        Me.Label2 = New Label()
        Me.tFsw = New TextBox()
        Me.Label3 = New Label()
        Me.tVout = New TextBox()
        Me.Label4 = New Label()
        Me.tIout = New TextBox()
        Me.Label5 = New Label()
        Me.tLp = New TextBox()
        Me.Label6 = New Label()
        Me.tNp = New TextBox()
        Me.Label7 = New Label()
        Me.tNs = New TextBox()
        Me.Label8 = New Label()
        Me.tGfb = New TextBox()
        Me.Label9 = New Label()
        Me.tRsense = New TextBox()
        Me.Label10 = New Label()
        Me.tCout = New TextBox()
        Me.Label11 = New Label()
        Me.tResr = New TextBox()
        Me.Label12 = New Label()
        Me.tRpullup = New TextBox()
        Me.Label13 = New Label()
        Me.tCTR = New TextBox()
        Me.Label14 = New Label()
        Me.tFopto = New TextBox()
        Me.Label15 = New Label()
        Me.tVfopto = New TextBox()
        Me.Label16 = New Label()
        Me.tVcesat = New TextBox()
        Me.Label17 = New Label()
        Me.tVdd = New TextBox()
        Me.CbutValidSpec = New Button()
        Me.lProgresBar = New Label()
        Me.RichTextBox1 = New RichTextBox()
        Me.Label18 = New Label()
        Me.tFcMaxUse = New TextBox()
        Me.CbutUpdateFirstFc = New Button()
        Me.lOperMode = New Label()
        Me.lVbulkCrit = New Label()
        Me.lIoutCrit = New Label()
        Me.lFcMax = New Label()
        Me.Label19 = New Label()
        Me.tMod = New TextBox()
        Me.Label20 = New Label()
        Me.tArg = New TextBox()
        Me.Label21 = New Label()
        Me.tG0 = New TextBox()
        Me.Label22 = New Label()
        Me.tFz1 = New TextBox()
        Me.Label23 = New Label()
        Me.tFz2 = New TextBox()
        Me.Label24 = New Label()
        Me.tFz3 = New TextBox()
        Me.Label25 = New Label()
        Me.tFp1 = New TextBox()
        Me.Label26 = New Label()
        Me.tFp2 = New TextBox()
        Me.Label27 = New Label()
        Me.tQp = New TextBox()
        Me.Label28 = New Label()
        Me.tDutyCycle = New TextBox()
        Me.Chart1 = New DataVisualization.Charting.Chart()
        Me.Chart1Area1 = New DataVisualization.Charting.ChartArea()
        Me.Chart1Area2 = New DataVisualization.Charting.ChartArea()
        Me.Chart1Series0 = New DataVisualization.Charting.Series()
        Me.Chart1Series1 = New DataVisualization.Charting.Series()
        Me.Chart1Series2 = New DataVisualization.Charting.Series()
        Me.Chart1Series3 = New DataVisualization.Charting.Series()
        Me.Chart1Series4 = New DataVisualization.Charting.Series()
        Me.Chart1Series5 = New DataVisualization.Charting.Series()
        Me.Chart1Series6 = New DataVisualization.Charting.Series()
        Me.Chart1Series7 = New DataVisualization.Charting.Series()
        Me.Chart1Series8 = New DataVisualization.Charting.Series()
        Me.Chart1Series9 = New DataVisualization.Charting.Series()
        Me.Chart1Series10 = New DataVisualization.Charting.Series()
        Me.Chart1Series11 = New DataVisualization.Charting.Series()
        Me.Chart1Series12 = New DataVisualization.Charting.Series()
        Me.TrackBar1 = New TrackBar()
        Me.lCursor1 = New Label()
        Me.TabControl2 = New TabControl()
        Me.Label29 = New Label()
        Me.tRampComp = New TextBox()
        Me.Label30 = New Label()
        Me.tRampCompSe = New TextBox()
        Me.CbutRampCompUpdate = New Button()
        Me.Label31 = New Label()
        Me.tR1 = New TextBox()
        Me.Label32 = New Label()
        Me.tC1 = New TextBox()
        Me.Label33 = New Label()
        Me.tVdrv = New TextBox()
        Me.Label34 = New Label()
        Me.tRint = New TextBox()
        Me.Label35 = New Label()
        Me.tFswGeneric = New TextBox()
        Me.Label36 = New Label()
        Me.tDcGeneric = New TextBox()
        Me.Label37 = New Label()
        Me.tSeGeneric = New TextBox()
        Me.Label38 = New Label()
        Me.tVpeakGen = New TextBox()
        Me.Label39 = New Label()
        Me.tSrampGen = New TextBox()
        Me.Label40 = New Label()
        Me.tRrampGen = New TextBox()
        Me.Label41 = New Label()
        Me.tFsw1216 = New TextBox()
        Me.Label42 = New Label()
        Me.tDc1216 = New TextBox()
        Me.Label43 = New Label()
        Me.tSe1216 = New TextBox()
        Me.Label44 = New Label()
        Me.tRint1216 = New TextBox()
        Me.Label45 = New Label()
        Me.tVpeak1216 = New TextBox()
        Me.Label46 = New Label()
        Me.tSramp1216 = New TextBox()
        Me.Label47 = New Label()
        Me.tRramp1216 = New TextBox()
        Me.Label48 = New Label()
        Me.tRint1230 = New TextBox()
        Me.Label49 = New Label()
        Me.tVpeak1230 = New TextBox()
        Me.Label50 = New Label()
        Me.tSramp1230 = New TextBox()
        Me.Label51 = New Label()
        Me.tRramp1230 = New TextBox()
        Me.Label52 = New Label()
        Me.tFsw1271 = New TextBox()
        Me.Label53 = New Label()
        Me.tDc1271 = New TextBox()
        Me.Label54 = New Label()
        Me.tSe1271 = New TextBox()
        Me.Label55 = New Label()
        Me.tIpeak1271 = New TextBox()
        Me.Label56 = New Label()
        Me.tSramp1271 = New TextBox()
        Me.Label57 = New Label()
        Me.tRramp1271 = New TextBox()
        Me.Chart2 = New DataVisualization.Charting.Chart()
        Me.Chart2Area1 = New DataVisualization.Charting.ChartArea()
        Me.Chart2Area2 = New DataVisualization.Charting.ChartArea()
        Me.Chart2Series0 = New DataVisualization.Charting.Series()
        Me.Chart2Series1 = New DataVisualization.Charting.Series()
        Me.Chart2Series2 = New DataVisualization.Charting.Series()
        Me.Chart2Series3 = New DataVisualization.Charting.Series()
        Me.Chart2Series4 = New DataVisualization.Charting.Series()
        Me.Chart2Series5 = New DataVisualization.Charting.Series()
        Me.Chart2Series6 = New DataVisualization.Charting.Series()
        Me.Chart2Series7 = New DataVisualization.Charting.Series()
        Me.Chart2Series8 = New DataVisualization.Charting.Series()
        Me.Chart2Series9 = New DataVisualization.Charting.Series()
        Me.Chart2Series10 = New DataVisualization.Charting.Series()
        Me.Chart2Series11 = New DataVisualization.Charting.Series()
        Me.Chart2Series12 = New DataVisualization.Charting.Series()
        Me.TrackBar2 = New TrackBar()
        Me.lCursor2 = New Label()
        Me.Label58 = New Label()
        Me.tFc = New TextBox()
        Me.Label59 = New Label()
        Me.lFcMaxLoop = New Label()
        Me.Label60 = New Label()
        Me.tPM = New TextBox()
        Me.CbutUpdateLoop = New Button()
        Me.Label61 = New Label()
        Me.tModLoop = New TextBox()
        Me.Label62 = New Label()
        Me.tArgLoop = New TextBox()
        Me.Label63 = New Label()
        Me.tNeededGain = New TextBox()
        Me.Label64 = New Label()
        Me.tNeededBoost = New TextBox()
        Me.Label65 = New Label()
        Me.tPole = New TextBox()
        Me.Label66 = New Label()
        Me.tZero = New TextBox()
        Me.CbutUpdatePoleZero = New Button()
        Me.lLoopFopto = New Label()
        Me.Chart3 = New DataVisualization.Charting.Chart()
        Me.Chart3Area1 = New DataVisualization.Charting.ChartArea()
        Me.Chart3Area2 = New DataVisualization.Charting.ChartArea()
        Me.Chart3Series0 = New DataVisualization.Charting.Series()
        Me.Chart3Series1 = New DataVisualization.Charting.Series()
        Me.Chart3Series2 = New DataVisualization.Charting.Series()
        Me.Chart3Series3 = New DataVisualization.Charting.Series()
        Me.Label67 = New Label()
        Me.tRpullupOpto = New TextBox()
        Me.Label68 = New Label()
        Me.tIbias = New TextBox()
        Me.Label69 = New Label()
        Me.tTL431 = New TextBox()
        Me.Label70 = New Label()
        Me.tRlower = New TextBox()
        Me.Label71 = New Label()
        Me.tRupper = New TextBox()
        Me.Label72 = New Label()
        Me.tRled = New TextBox()
        Me.Label73 = New Label()
        Me.tCzero = New TextBox()
        Me.Label74 = New Label()
        Me.tCpole = New TextBox()
        Me.Label75 = New Label()
        Me.tFinalFc = New TextBox()
        Me.Label76 = New Label()
        Me.tPhaseMargin = New TextBox()
        Me.Label77 = New Label()
        Me.tVbulkFP = New TextBox()
        Me.Label78 = New Label()
        Me.tIoutFP = New TextBox()
        Me.Label79 = New Label()
        Me.tResrFP = New TextBox()
        Me.Label80 = New Label()
        Me.tCTRFP = New TextBox()
        Me.CbutUpdateFinal = New Button()
        Me.lOperModeFP = New Label()
        Me.lVbulkCritFP = New Label()
        Me.lIoutCritFP = New Label()
        Me.Label81 = New Label()
        Me.tDutyCycleFP = New TextBox()
        Me.Label82 = New Label()
        Me.tFinalFcFP = New TextBox()
        Me.Label83 = New Label()
        Me.tPhaseMarginFP = New TextBox()
        Me.lCursor3 = New Label()
        Me.Chart4 = New DataVisualization.Charting.Chart()
        Me.Chart4Area1 = New DataVisualization.Charting.ChartArea()
        Me.Chart4Area2 = New DataVisualization.Charting.ChartArea()
        Me.Chart4Series0 = New DataVisualization.Charting.Series()
        Me.Chart4Series1 = New DataVisualization.Charting.Series()
        Me.Chart4Series2 = New DataVisualization.Charting.Series()
        Me.Chart4Series3 = New DataVisualization.Charting.Series()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Dock = DockStyle.Fill
        Me.TabControl1.Name = "TabControl1"
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "Specifications"
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "Power stage"
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "Ramp compensation"
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = "Loop"
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Text = "TL431"
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Text = "Final loop"
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Text = "Summary"
        Me.Label1.Location = New Point(8, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New Size(140, 18)
        Me.Label1.Text = "Vbulk (V)"
        Me.tVbulk.Location = New Point(150, 10)
        Me.tVbulk.Name = "tVbulk"
        Me.tVbulk.Size = New Size(90, 20)
        Me.Label2.Location = New Point(8, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New Size(140, 18)
        Me.Label2.Text = "Fsw (kHz)"
        Me.tFsw.Location = New Point(150, 36)
        Me.tFsw.Name = "tFsw"
        Me.tFsw.Size = New Size(90, 20)
        Me.Label3.Location = New Point(8, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New Size(140, 18)
        Me.Label3.Text = "Vout (V)"
        Me.tVout.Location = New Point(150, 62)
        Me.tVout.Name = "tVout"
        Me.tVout.Size = New Size(90, 20)
        Me.Label4.Location = New Point(8, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New Size(140, 18)
        Me.Label4.Text = "Iout (A)"
        Me.tIout.Location = New Point(150, 88)
        Me.tIout.Name = "tIout"
        Me.tIout.Size = New Size(90, 20)
        Me.Label5.Location = New Point(8, 117)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New Size(140, 18)
        Me.Label5.Text = "Lp (uH)"
        Me.tLp.Location = New Point(150, 114)
        Me.tLp.Name = "tLp"
        Me.tLp.Size = New Size(90, 20)
        Me.Label6.Location = New Point(8, 143)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New Size(140, 18)
        Me.Label6.Text = "Np"
        Me.tNp.Location = New Point(150, 140)
        Me.tNp.Name = "tNp"
        Me.tNp.Size = New Size(90, 20)
        Me.Label7.Location = New Point(8, 169)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New Size(140, 18)
        Me.Label7.Text = "Ns"
        Me.tNs.Location = New Point(150, 166)
        Me.tNs.Name = "tNs"
        Me.tNs.Size = New Size(90, 20)
        Me.Label8.Location = New Point(8, 195)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New Size(140, 18)
        Me.Label8.Text = "Gfb"
        Me.tGfb.Location = New Point(150, 192)
        Me.tGfb.Name = "tGfb"
        Me.tGfb.Size = New Size(90, 20)
        Me.Label9.Location = New Point(8, 221)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New Size(140, 18)
        Me.Label9.Text = "Rsense (mOhm)"
        Me.tRsense.Location = New Point(150, 218)
        Me.tRsense.Name = "tRsense"
        Me.tRsense.Size = New Size(90, 20)
        Me.Label10.Location = New Point(8, 247)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New Size(140, 18)
        Me.Label10.Text = "Cout (uF)"
        Me.tCout.Location = New Point(150, 244)
        Me.tCout.Name = "tCout"
        Me.tCout.Size = New Size(90, 20)
        Me.Label11.Location = New Point(8, 273)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New Size(140, 18)
        Me.Label11.Text = "Resr (mOhm)"
        Me.tResr.Location = New Point(150, 270)
        Me.tResr.Name = "tResr"
        Me.tResr.Size = New Size(90, 20)
        Me.Label12.Location = New Point(8, 299)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New Size(140, 18)
        Me.Label12.Text = "Rpullup (kOhm)"
        Me.tRpullup.Location = New Point(150, 296)
        Me.tRpullup.Name = "tRpullup"
        Me.tRpullup.Size = New Size(90, 20)
        Me.Label13.Location = New Point(8, 325)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New Size(140, 18)
        Me.Label13.Text = "CTR (%)"
        Me.tCTR.Location = New Point(150, 322)
        Me.tCTR.Name = "tCTR"
        Me.tCTR.Size = New Size(90, 20)
        Me.Label14.Location = New Point(8, 351)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New Size(140, 18)
        Me.Label14.Text = "Fopto (Hz)"
        Me.tFopto.Location = New Point(150, 348)
        Me.tFopto.Name = "tFopto"
        Me.tFopto.Size = New Size(90, 20)
        Me.Label15.Location = New Point(8, 377)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New Size(140, 18)
        Me.Label15.Text = "Vfopto (V)"
        Me.tVfopto.Location = New Point(150, 374)
        Me.tVfopto.Name = "tVfopto"
        Me.tVfopto.Size = New Size(90, 20)
        Me.Label16.Location = New Point(8, 403)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New Size(140, 18)
        Me.Label16.Text = "Vcesat (mV)"
        Me.tVcesat.Location = New Point(150, 400)
        Me.tVcesat.Name = "tVcesat"
        Me.tVcesat.Size = New Size(90, 20)
        Me.Label17.Location = New Point(8, 429)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New Size(140, 18)
        Me.Label17.Text = "Vdd (V)"
        Me.tVdd.Location = New Point(150, 426)
        Me.tVdd.Name = "tVdd"
        Me.tVdd.Size = New Size(90, 20)
        Me.CbutValidSpec.Location = New Point(8, 452)
        Me.CbutValidSpec.Name = "CbutValidSpec"
        Me.CbutValidSpec.Size = New Size(232, 24)
        Me.CbutValidSpec.Text = "Valid spec"
        Me.lProgresBar.BackColor = Color.SteelBlue
        Me.lProgresBar.Location = New Point(8, 482)
        Me.lProgresBar.Name = "lProgresBar"
        Me.lProgresBar.Size = New Size(232, 8)
        Me.lProgresBar.Text = ""
        Me.RichTextBox1.Location = New Point(320, 10)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New Size(420, 560)
        Me.Label18.Location = New Point(8, 13)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New Size(140, 18)
        Me.Label18.Text = "Crossover fc (Hz)"
        Me.tFcMaxUse.Location = New Point(150, 10)
        Me.tFcMaxUse.Name = "tFcMaxUse"
        Me.tFcMaxUse.Size = New Size(90, 20)
        Me.CbutUpdateFirstFc.Location = New Point(8, 36)
        Me.CbutUpdateFirstFc.Name = "CbutUpdateFirstFc"
        Me.CbutUpdateFirstFc.Size = New Size(232, 24)
        Me.CbutUpdateFirstFc.Text = "Update fc"
        Me.lOperMode.Location = New Point(8, 66)
        Me.lOperMode.Name = "lOperMode"
        Me.lOperMode.Size = New Size(232, 20)
        Me.lOperMode.Text = ""
        Me.lVbulkCrit.Location = New Point(8, 90)
        Me.lVbulkCrit.Name = "lVbulkCrit"
        Me.lVbulkCrit.Size = New Size(232, 20)
        Me.lVbulkCrit.Text = ""
        Me.lIoutCrit.Location = New Point(8, 114)
        Me.lIoutCrit.Name = "lIoutCrit"
        Me.lIoutCrit.Size = New Size(232, 20)
        Me.lIoutCrit.Text = ""
        Me.lFcMax.Location = New Point(8, 138)
        Me.lFcMax.Name = "lFcMax"
        Me.lFcMax.Size = New Size(232, 34)
        Me.lFcMax.Text = ""
        Me.Label19.Location = New Point(8, 179)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New Size(140, 18)
        Me.Label19.Text = "Gain at fc (dB)"
        Me.tMod.ReadOnly = True
        Me.tMod.Location = New Point(150, 176)
        Me.tMod.Name = "tMod"
        Me.tMod.Size = New Size(90, 20)
        Me.Label20.Location = New Point(8, 205)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New Size(140, 18)
        Me.Label20.Text = "Phase at fc (deg)"
        Me.tArg.ReadOnly = True
        Me.tArg.Location = New Point(150, 202)
        Me.tArg.Name = "tArg"
        Me.tArg.Size = New Size(90, 20)
        Me.Label21.Location = New Point(8, 231)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New Size(140, 18)
        Me.Label21.Text = "G0 (dB)"
        Me.tG0.ReadOnly = True
        Me.tG0.Location = New Point(150, 228)
        Me.tG0.Name = "tG0"
        Me.tG0.Size = New Size(90, 20)
        Me.Label22.Location = New Point(8, 257)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New Size(140, 18)
        Me.Label22.Text = "fz1 (Hz)"
        Me.tFz1.ReadOnly = True
        Me.tFz1.Location = New Point(150, 254)
        Me.tFz1.Name = "tFz1"
        Me.tFz1.Size = New Size(90, 20)
        Me.Label23.Location = New Point(8, 283)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New Size(140, 18)
        Me.Label23.Text = "fz2 (Hz)"
        Me.tFz2.ReadOnly = True
        Me.tFz2.Location = New Point(150, 280)
        Me.tFz2.Name = "tFz2"
        Me.tFz2.Size = New Size(90, 20)
        Me.Label24.Location = New Point(8, 309)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New Size(140, 18)
        Me.Label24.Text = "fz3 (Hz)"
        Me.tFz3.ReadOnly = True
        Me.tFz3.Location = New Point(150, 306)
        Me.tFz3.Name = "tFz3"
        Me.tFz3.Size = New Size(90, 20)
        Me.Label25.Location = New Point(8, 335)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New Size(140, 18)
        Me.Label25.Text = "fp1 (Hz)"
        Me.tFp1.ReadOnly = True
        Me.tFp1.Location = New Point(150, 332)
        Me.tFp1.Name = "tFp1"
        Me.tFp1.Size = New Size(90, 20)
        Me.Label26.Location = New Point(8, 361)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New Size(140, 18)
        Me.Label26.Text = "fp2 (Hz)"
        Me.tFp2.ReadOnly = True
        Me.tFp2.Location = New Point(150, 358)
        Me.tFp2.Name = "tFp2"
        Me.tFp2.Size = New Size(90, 20)
        Me.Label27.Location = New Point(8, 387)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New Size(140, 18)
        Me.Label27.Text = "Qp"
        Me.tQp.ReadOnly = True
        Me.tQp.Location = New Point(150, 384)
        Me.tQp.Name = "tQp"
        Me.tQp.Size = New Size(90, 20)
        Me.Label28.Location = New Point(8, 413)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New Size(140, 18)
        Me.Label28.Text = "Duty cycle (%)"
        Me.tDutyCycle.ReadOnly = True
        Me.tDutyCycle.Location = New Point(150, 410)
        Me.tDutyCycle.Name = "tDutyCycle"
        Me.tDutyCycle.Size = New Size(90, 20)
        Me.Chart1Area1.Name = "Chart1Area1"
        Me.Chart1Area1.AxisX.IsLogarithmic = True
        Me.Chart1Area1.AxisX.Minimum = 1
        Me.Chart1Area1.AxisX.Maximum = 100000
        Me.Chart1.ChartAreas.Add(Me.Chart1Area1)
        Me.Chart1Area2.Name = "Chart1Area2"
        Me.Chart1Area2.AxisX.IsLogarithmic = True
        Me.Chart1Area2.AxisX.Minimum = 1
        Me.Chart1Area2.AxisX.Maximum = 100000
        Me.Chart1.ChartAreas.Add(Me.Chart1Area2)
        Me.Chart1Series0.Name = "Series0"
        Me.Chart1Series0.ChartArea = "Chart1Area1"
        Me.Chart1Series0.ChartType = DataVisualization.Charting.SeriesChartType.Range
        Me.Chart1.Series.Add(Me.Chart1Series0)
        Me.Chart1Series1.Name = "Series1"
        Me.Chart1Series1.ChartArea = "Chart1Area1"
        Me.Chart1Series1.ChartType = DataVisualization.Charting.SeriesChartType.Range
        Me.Chart1.Series.Add(Me.Chart1Series1)
        Me.Chart1Series2.Name = "Series2"
        Me.Chart1Series2.ChartArea = "Chart1Area1"
        Me.Chart1Series2.ChartType = DataVisualization.Charting.SeriesChartType.Range
        Me.Chart1.Series.Add(Me.Chart1Series2)
        Me.Chart1Series3.Name = "Series3"
        Me.Chart1Series3.ChartArea = "Chart1Area1"
        Me.Chart1.Series.Add(Me.Chart1Series3)
        Me.Chart1Series4.Name = "Series4"
        Me.Chart1Series4.ChartArea = "Chart1Area2"
        Me.Chart1.Series.Add(Me.Chart1Series4)
        Me.Chart1Series5.Name = "Series5"
        Me.Chart1Series5.ChartArea = "Chart1Area1"
        Me.Chart1.Series.Add(Me.Chart1Series5)
        Me.Chart1Series6.Name = "Series6"
        Me.Chart1Series6.ChartArea = "Chart1Area1"
        Me.Chart1Series6.ChartType = DataVisualization.Charting.SeriesChartType.Point
        Me.Chart1.Series.Add(Me.Chart1Series6)
        Me.Chart1Series7.Name = "Series7"
        Me.Chart1Series7.ChartArea = "Chart1Area2"
        Me.Chart1Series7.ChartType = DataVisualization.Charting.SeriesChartType.Point
        Me.Chart1.Series.Add(Me.Chart1Series7)
        Me.Chart1Series8.Name = "Series8"
        Me.Chart1Series8.ChartArea = "Chart1Area1"
        Me.Chart1.Series.Add(Me.Chart1Series8)
        Me.Chart1Series9.Name = "Series9"
        Me.Chart1Series9.ChartArea = "Chart1Area1"
        Me.Chart1.Series.Add(Me.Chart1Series9)
        Me.Chart1Series10.Name = "Series10"
        Me.Chart1Series10.ChartArea = "Chart1Area1"
        Me.Chart1Series10.ChartType = DataVisualization.Charting.SeriesChartType.Range
        Me.Chart1.Series.Add(Me.Chart1Series10)
        Me.Chart1Series11.Name = "Series11"
        Me.Chart1Series11.ChartArea = "Chart1Area1"
        Me.Chart1Series11.ChartType = DataVisualization.Charting.SeriesChartType.Range
        Me.Chart1.Series.Add(Me.Chart1Series11)
        Me.Chart1Series12.Name = "Series12"
        Me.Chart1Series12.ChartArea = "Chart1Area1"
        Me.Chart1Series12.ChartType = DataVisualization.Charting.SeriesChartType.Range
        Me.Chart1.Series.Add(Me.Chart1Series12)
        Me.Chart1.Location = New Point(250, 8)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Size = New Size(720, 500)
        Me.TrackBar1.Maximum = 449
        Me.TrackBar1.Location = New Point(250, 512)
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New Size(720, 45)
        Me.lCursor1.Location = New Point(250, 560)
        Me.lCursor1.Name = "lCursor1"
        Me.lCursor1.Size = New Size(400, 50)
        Me.lCursor1.Text = ""
        Me.TabControl2.Location = New Point(4, 8)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.Size = New Size(244, 420)
        Me.TabRamp0.Name = "TabRamp0"
        Me.TabRamp0.Text = "Ramp"
        Me.TabRamp1.Name = "TabRamp1"
        Me.TabRamp1.Text = "Generic"
        Me.TabRamp2.Name = "TabRamp2"
        Me.TabRamp2.Text = "NCP1216/1230"
        Me.TabRamp3.Name = "TabRamp3"
        Me.TabRamp3.Text = "NCP1271"
        Me.Label29.Location = New Point(4, 11)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New Size(136, 18)
        Me.Label29.Text = "Ramp (%)"
        Me.tRampComp.Location = New Point(142, 8)
        Me.tRampComp.Name = "tRampComp"
        Me.tRampComp.Size = New Size(90, 20)
        Me.Label30.Location = New Point(4, 37)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New Size(136, 18)
        Me.Label30.Text = "Se (V/s)"
        Me.tRampCompSe.ReadOnly = True
        Me.tRampCompSe.Location = New Point(142, 34)
        Me.tRampCompSe.Name = "tRampCompSe"
        Me.tRampCompSe.Size = New Size(90, 20)
        Me.CbutRampCompUpdate.Location = New Point(4, 60)
        Me.CbutRampCompUpdate.Name = "CbutRampCompUpdate"
        Me.CbutRampCompUpdate.Size = New Size(228, 24)
        Me.CbutRampCompUpdate.Text = "Update ramp"
        Me.Label31.Location = New Point(4, 11)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New Size(136, 18)
        Me.Label31.Text = "R1 (kOhm)"
        Me.tR1.Location = New Point(142, 8)
        Me.tR1.Name = "tR1"
        Me.tR1.Size = New Size(90, 20)
        Me.Label32.Location = New Point(4, 37)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New Size(136, 18)
        Me.Label32.Text = "C1 (nF)"
        Me.tC1.Location = New Point(142, 34)
        Me.tC1.Name = "tC1"
        Me.tC1.Size = New Size(90, 20)
        Me.Label33.Location = New Point(4, 63)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New Size(136, 18)
        Me.Label33.Text = "Vdrv (V)"
        Me.tVdrv.Location = New Point(142, 60)
        Me.tVdrv.Name = "tVdrv"
        Me.tVdrv.Size = New Size(90, 20)
        Me.Label34.Location = New Point(4, 89)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New Size(136, 18)
        Me.Label34.Text = "Rint (kOhm)"
        Me.tRint.Location = New Point(142, 86)
        Me.tRint.Name = "tRint"
        Me.tRint.Size = New Size(90, 20)
        Me.Label35.Location = New Point(4, 115)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New Size(136, 18)
        Me.Label35.Text = "Fsw (kHz)"
        Me.tFswGeneric.ReadOnly = True
        Me.tFswGeneric.Location = New Point(142, 112)
        Me.tFswGeneric.Name = "tFswGeneric"
        Me.tFswGeneric.Size = New Size(90, 20)
        Me.Label36.Location = New Point(4, 141)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New Size(136, 18)
        Me.Label36.Text = "D (%)"
        Me.tDcGeneric.ReadOnly = True
        Me.tDcGeneric.Location = New Point(142, 138)
        Me.tDcGeneric.Name = "tDcGeneric"
        Me.tDcGeneric.Size = New Size(90, 20)
        Me.Label37.Location = New Point(4, 167)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New Size(136, 18)
        Me.Label37.Text = "Se (V/ms)"
        Me.tSeGeneric.ReadOnly = True
        Me.tSeGeneric.Location = New Point(142, 164)
        Me.tSeGeneric.Name = "tSeGeneric"
        Me.tSeGeneric.Size = New Size(90, 20)
        Me.Label38.Location = New Point(4, 193)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New Size(136, 18)
        Me.Label38.Text = "Vpeak (V)"
        Me.tVpeakGen.ReadOnly = True
        Me.tVpeakGen.Location = New Point(142, 190)
        Me.tVpeakGen.Name = "tVpeakGen"
        Me.tVpeakGen.Size = New Size(90, 20)
        Me.Label39.Location = New Point(4, 219)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New Size(136, 18)
        Me.Label39.Text = "Sramp (V/ms)"
        Me.tSrampGen.ReadOnly = True
        Me.tSrampGen.Location = New Point(142, 216)
        Me.tSrampGen.Name = "tSrampGen"
        Me.tSrampGen.Size = New Size(90, 20)
        Me.Label40.Location = New Point(4, 245)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New Size(136, 18)
        Me.Label40.Text = "Rramp (kOhm)"
        Me.tRrampGen.ReadOnly = True
        Me.tRrampGen.Location = New Point(142, 242)
        Me.tRrampGen.Name = "tRrampGen"
        Me.tRrampGen.Size = New Size(90, 20)
        Me.Label41.Location = New Point(4, 11)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New Size(136, 18)
        Me.Label41.Text = "Fsw (kHz)"
        Me.tFsw1216.ReadOnly = True
        Me.tFsw1216.Location = New Point(142, 8)
        Me.tFsw1216.Name = "tFsw1216"
        Me.tFsw1216.Size = New Size(90, 20)
        Me.Label42.Location = New Point(4, 37)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New Size(136, 18)
        Me.Label42.Text = "D (%)"
        Me.tDc1216.ReadOnly = True
        Me.tDc1216.Location = New Point(142, 34)
        Me.tDc1216.Name = "tDc1216"
        Me.tDc1216.Size = New Size(90, 20)
        Me.Label43.Location = New Point(4, 63)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New Size(136, 18)
        Me.Label43.Text = "Se (V/ms)"
        Me.tSe1216.ReadOnly = True
        Me.tSe1216.Location = New Point(142, 60)
        Me.tSe1216.Name = "tSe1216"
        Me.tSe1216.Size = New Size(90, 20)
        Me.Label44.Location = New Point(4, 89)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New Size(136, 18)
        Me.Label44.Text = "1216 Rint (kOhm)"
        Me.tRint1216.ReadOnly = True
        Me.tRint1216.Location = New Point(142, 86)
        Me.tRint1216.Name = "tRint1216"
        Me.tRint1216.Size = New Size(90, 20)
        Me.Label45.Location = New Point(4, 115)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New Size(136, 18)
        Me.Label45.Text = "1216 Vpeak (V)"
        Me.tVpeak1216.ReadOnly = True
        Me.tVpeak1216.Location = New Point(142, 112)
        Me.tVpeak1216.Name = "tVpeak1216"
        Me.tVpeak1216.Size = New Size(90, 20)
        Me.Label46.Location = New Point(4, 141)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New Size(136, 18)
        Me.Label46.Text = "1216 Sramp (V/ms)"
        Me.tSramp1216.ReadOnly = True
        Me.tSramp1216.Location = New Point(142, 138)
        Me.tSramp1216.Name = "tSramp1216"
        Me.tSramp1216.Size = New Size(90, 20)
        Me.Label47.Location = New Point(4, 167)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New Size(136, 18)
        Me.Label47.Text = "1216 Rramp (kOhm)"
        Me.tRramp1216.ReadOnly = True
        Me.tRramp1216.Location = New Point(142, 164)
        Me.tRramp1216.Name = "tRramp1216"
        Me.tRramp1216.Size = New Size(90, 20)
        Me.Label48.Location = New Point(4, 193)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New Size(136, 18)
        Me.Label48.Text = "1230 Rint (kOhm)"
        Me.tRint1230.ReadOnly = True
        Me.tRint1230.Location = New Point(142, 190)
        Me.tRint1230.Name = "tRint1230"
        Me.tRint1230.Size = New Size(90, 20)
        Me.Label49.Location = New Point(4, 219)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New Size(136, 18)
        Me.Label49.Text = "1230 Vpeak (V)"
        Me.tVpeak1230.ReadOnly = True
        Me.tVpeak1230.Location = New Point(142, 216)
        Me.tVpeak1230.Name = "tVpeak1230"
        Me.tVpeak1230.Size = New Size(90, 20)
        Me.Label50.Location = New Point(4, 245)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New Size(136, 18)
        Me.Label50.Text = "1230 Sramp (V/ms)"
        Me.tSramp1230.ReadOnly = True
        Me.tSramp1230.Location = New Point(142, 242)
        Me.tSramp1230.Name = "tSramp1230"
        Me.tSramp1230.Size = New Size(90, 20)
        Me.Label51.Location = New Point(4, 271)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New Size(136, 18)
        Me.Label51.Text = "1230 Rramp (kOhm)"
        Me.tRramp1230.ReadOnly = True
        Me.tRramp1230.Location = New Point(142, 268)
        Me.tRramp1230.Name = "tRramp1230"
        Me.tRramp1230.Size = New Size(90, 20)
        Me.Label52.Location = New Point(4, 11)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New Size(136, 18)
        Me.Label52.Text = "Fsw (kHz)"
        Me.tFsw1271.ReadOnly = True
        Me.tFsw1271.Location = New Point(142, 8)
        Me.tFsw1271.Name = "tFsw1271"
        Me.tFsw1271.Size = New Size(90, 20)
        Me.Label53.Location = New Point(4, 37)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New Size(136, 18)
        Me.Label53.Text = "D (%)"
        Me.tDc1271.ReadOnly = True
        Me.tDc1271.Location = New Point(142, 34)
        Me.tDc1271.Name = "tDc1271"
        Me.tDc1271.Size = New Size(90, 20)
        Me.Label54.Location = New Point(4, 63)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New Size(136, 18)
        Me.Label54.Text = "Se (V/ms)"
        Me.tSe1271.ReadOnly = True
        Me.tSe1271.Location = New Point(142, 60)
        Me.tSe1271.Name = "tSe1271"
        Me.tSe1271.Size = New Size(90, 20)
        Me.Label55.Location = New Point(4, 89)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New Size(136, 18)
        Me.Label55.Text = "Ipeak (uA)"
        Me.tIpeak1271.ReadOnly = True
        Me.tIpeak1271.Location = New Point(142, 86)
        Me.tIpeak1271.Name = "tIpeak1271"
        Me.tIpeak1271.Size = New Size(90, 20)
        Me.Label56.Location = New Point(4, 115)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New Size(136, 18)
        Me.Label56.Text = "Sramp (A/s)"
        Me.tSramp1271.ReadOnly = True
        Me.tSramp1271.Location = New Point(142, 112)
        Me.tSramp1271.Name = "tSramp1271"
        Me.tSramp1271.Size = New Size(90, 20)
        Me.Label57.Location = New Point(4, 141)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New Size(136, 18)
        Me.Label57.Text = "Rramp (kOhm)"
        Me.tRramp1271.ReadOnly = True
        Me.tRramp1271.Location = New Point(142, 138)
        Me.tRramp1271.Name = "tRramp1271"
        Me.tRramp1271.Size = New Size(90, 20)
        Me.Chart2Area1.Name = "Chart2Area1"
        Me.Chart2Area1.AxisX.IsLogarithmic = True
        Me.Chart2Area1.AxisX.Minimum = 1
        Me.Chart2Area1.AxisX.Maximum = 100000
        Me.Chart2.ChartAreas.Add(Me.Chart2Area1)
        Me.Chart2Area2.Name = "Chart2Area2"
        Me.Chart2Area2.AxisX.IsLogarithmic = True
        Me.Chart2Area2.AxisX.Minimum = 1
        Me.Chart2Area2.AxisX.Maximum = 100000
        Me.Chart2.ChartAreas.Add(Me.Chart2Area2)
        Me.Chart2Series0.Name = "Series0"
        Me.Chart2Series0.ChartArea = "Chart2Area1"
        Me.Chart2Series0.ChartType = DataVisualization.Charting.SeriesChartType.Range
        Me.Chart2.Series.Add(Me.Chart2Series0)
        Me.Chart2Series1.Name = "Series1"
        Me.Chart2Series1.ChartArea = "Chart2Area1"
        Me.Chart2Series1.ChartType = DataVisualization.Charting.SeriesChartType.Range
        Me.Chart2.Series.Add(Me.Chart2Series1)
        Me.Chart2Series2.Name = "Series2"
        Me.Chart2Series2.ChartArea = "Chart2Area1"
        Me.Chart2Series2.ChartType = DataVisualization.Charting.SeriesChartType.Range
        Me.Chart2.Series.Add(Me.Chart2Series2)
        Me.Chart2Series3.Name = "Series3"
        Me.Chart2Series3.ChartArea = "Chart2Area1"
        Me.Chart2.Series.Add(Me.Chart2Series3)
        Me.Chart2Series4.Name = "Series4"
        Me.Chart2Series4.ChartArea = "Chart2Area2"
        Me.Chart2.Series.Add(Me.Chart2Series4)
        Me.Chart2Series5.Name = "Series5"
        Me.Chart2Series5.ChartArea = "Chart2Area1"
        Me.Chart2.Series.Add(Me.Chart2Series5)
        Me.Chart2Series6.Name = "Series6"
        Me.Chart2Series6.ChartArea = "Chart2Area1"
        Me.Chart2Series6.ChartType = DataVisualization.Charting.SeriesChartType.Point
        Me.Chart2.Series.Add(Me.Chart2Series6)
        Me.Chart2Series7.Name = "Series7"
        Me.Chart2Series7.ChartArea = "Chart2Area2"
        Me.Chart2Series7.ChartType = DataVisualization.Charting.SeriesChartType.Point
        Me.Chart2.Series.Add(Me.Chart2Series7)
        Me.Chart2Series8.Name = "Series8"
        Me.Chart2Series8.ChartArea = "Chart2Area1"
        Me.Chart2.Series.Add(Me.Chart2Series8)
        Me.Chart2Series9.Name = "Series9"
        Me.Chart2Series9.ChartArea = "Chart2Area1"
        Me.Chart2.Series.Add(Me.Chart2Series9)
        Me.Chart2Series10.Name = "Series10"
        Me.Chart2Series10.ChartArea = "Chart2Area1"
        Me.Chart2Series10.ChartType = DataVisualization.Charting.SeriesChartType.Range
        Me.Chart2.Series.Add(Me.Chart2Series10)
        Me.Chart2Series11.Name = "Series11"
        Me.Chart2Series11.ChartArea = "Chart2Area1"
        Me.Chart2Series11.ChartType = DataVisualization.Charting.SeriesChartType.Range
        Me.Chart2.Series.Add(Me.Chart2Series11)
        Me.Chart2Series12.Name = "Series12"
        Me.Chart2Series12.ChartArea = "Chart2Area1"
        Me.Chart2Series12.ChartType = DataVisualization.Charting.SeriesChartType.Range
        Me.Chart2.Series.Add(Me.Chart2Series12)
        Me.Chart2.Location = New Point(250, 8)
        Me.Chart2.Name = "Chart2"
        Me.Chart2.Size = New Size(720, 500)
        Me.TrackBar2.Maximum = 449
        Me.TrackBar2.Location = New Point(250, 512)
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.Size = New Size(720, 45)
        Me.lCursor2.Location = New Point(250, 560)
        Me.lCursor2.Name = "lCursor2"
        Me.lCursor2.Size = New Size(400, 50)
        Me.lCursor2.Text = ""
        Me.Label58.Location = New Point(8, 13)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New Size(140, 18)
        Me.Label58.Text = "Crossover fc (Hz)"
        Me.tFc.Location = New Point(150, 10)
        Me.tFc.Name = "tFc"
        Me.tFc.Size = New Size(90, 20)
        Me.Label59.Location = New Point(8, 39)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New Size(140, 18)
        Me.Label59.Text = "(must be under"
        Me.lFcMaxLoop.Location = New Point(150, 39)
        Me.lFcMaxLoop.Name = "lFcMaxLoop"
        Me.lFcMaxLoop.Size = New Size(90, 18)
        Me.lFcMaxLoop.Text = ""
        Me.Label60.Location = New Point(8, 65)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New Size(140, 18)
        Me.Label60.Text = "Phase margin (deg)"
        Me.tPM.Location = New Point(150, 62)
        Me.tPM.Name = "tPM"
        Me.tPM.Size = New Size(90, 20)
        Me.CbutUpdateLoop.Location = New Point(8, 88)
        Me.CbutUpdateLoop.Name = "CbutUpdateLoop"
        Me.CbutUpdateLoop.Size = New Size(232, 24)
        Me.CbutUpdateLoop.Text = "Update loop"
        Me.Label61.Location = New Point(8, 121)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New Size(140, 18)
        Me.Label61.Text = "H gain at fc (dB)"
        Me.tModLoop.ReadOnly = True
        Me.tModLoop.Location = New Point(150, 118)
        Me.tModLoop.Name = "tModLoop"
        Me.tModLoop.Size = New Size(90, 20)
        Me.Label62.Location = New Point(8, 147)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New Size(140, 18)
        Me.Label62.Text = "H phase at fc (deg)"
        Me.tArgLoop.ReadOnly = True
        Me.tArgLoop.Location = New Point(150, 144)
        Me.tArgLoop.Name = "tArgLoop"
        Me.tArgLoop.Size = New Size(90, 20)
        Me.Label63.Location = New Point(8, 173)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New Size(140, 18)
        Me.Label63.Text = "Needed gain (dB)"
        Me.tNeededGain.ReadOnly = True
        Me.tNeededGain.Location = New Point(150, 170)
        Me.tNeededGain.Name = "tNeededGain"
        Me.tNeededGain.Size = New Size(90, 20)
        Me.Label64.Location = New Point(8, 199)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New Size(140, 18)
        Me.Label64.Text = "Needed boost (deg)"
        Me.tNeededBoost.ReadOnly = True
        Me.tNeededBoost.Location = New Point(150, 196)
        Me.tNeededBoost.Name = "tNeededBoost"
        Me.tNeededBoost.Size = New Size(90, 20)
        Me.Label65.Location = New Point(8, 225)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New Size(140, 18)
        Me.Label65.Text = "Pole (Hz)"
        Me.tPole.Location = New Point(150, 222)
        Me.tPole.Name = "tPole"
        Me.tPole.Size = New Size(90, 20)
        Me.Label66.Location = New Point(8, 251)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New Size(140, 18)
        Me.Label66.Text = "Zero (Hz)"
        Me.tZero.Location = New Point(150, 248)
        Me.tZero.Name = "tZero"
        Me.tZero.Size = New Size(90, 20)
        Me.CbutUpdatePoleZero.Location = New Point(8, 274)
        Me.CbutUpdatePoleZero.Name = "CbutUpdatePoleZero"
        Me.CbutUpdatePoleZero.Size = New Size(232, 24)
        Me.CbutUpdatePoleZero.Text = "Update pole and zero"
        Me.lLoopFopto.Location = New Point(8, 304)
        Me.lLoopFopto.Name = "lLoopFopto"
        Me.lLoopFopto.Size = New Size(232, 100)
        Me.lLoopFopto.Text = ""
        Me.Chart3Area1.Name = "Chart3Area1"
        Me.Chart3Area1.AxisX.IsLogarithmic = True
        Me.Chart3Area1.AxisX.Minimum = 1
        Me.Chart3Area1.AxisX.Maximum = 100000
        Me.Chart3.ChartAreas.Add(Me.Chart3Area1)
        Me.Chart3Area2.Name = "Chart3Area2"
        Me.Chart3Area2.AxisX.IsLogarithmic = True
        Me.Chart3Area2.AxisX.Minimum = 1
        Me.Chart3Area2.AxisX.Maximum = 100000
        Me.Chart3.ChartAreas.Add(Me.Chart3Area2)
        Me.Chart3Series0.Name = "Series0"
        Me.Chart3Series0.ChartArea = "Chart3Area2"
        Me.Chart3.Series.Add(Me.Chart3Series0)
        Me.Chart3Series1.Name = "Series1"
        Me.Chart3Series1.ChartArea = "Chart3Area1"
        Me.Chart3.Series.Add(Me.Chart3Series1)
        Me.Chart3Series2.Name = "Series2"
        Me.Chart3Series2.ChartArea = "Chart3Area1"
        Me.Chart3Series2.ChartType = DataVisualization.Charting.SeriesChartType.Point
        Me.Chart3.Series.Add(Me.Chart3Series2)
        Me.Chart3Series3.Name = "Series3"
        Me.Chart3Series3.ChartArea = "Chart3Area2"
        Me.Chart3Series3.ChartType = DataVisualization.Charting.SeriesChartType.Point
        Me.Chart3.Series.Add(Me.Chart3Series3)
        Me.Chart3.Location = New Point(250, 8)
        Me.Chart3.Name = "Chart3"
        Me.Chart3.Size = New Size(720, 560)
        Me.Label67.Location = New Point(8, 13)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New Size(140, 18)
        Me.Label67.Text = "Rpullup (kOhm)"
        Me.tRpullupOpto.ReadOnly = True
        Me.tRpullupOpto.Location = New Point(150, 10)
        Me.tRpullupOpto.Name = "tRpullupOpto"
        Me.tRpullupOpto.Size = New Size(90, 20)
        Me.Label68.Location = New Point(8, 39)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New Size(140, 18)
        Me.Label68.Text = "Ibias (uA)"
        Me.tIbias.Location = New Point(150, 36)
        Me.tIbias.Name = "tIbias"
        Me.tIbias.Size = New Size(90, 20)
        Me.Label69.Location = New Point(8, 65)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New Size(140, 18)
        Me.Label69.Text = "Reference"
        Me.tTL431.ReadOnly = True
        Me.tTL431.Location = New Point(150, 62)
        Me.tTL431.Name = "tTL431"
        Me.tTL431.Size = New Size(90, 20)
        Me.Label70.Location = New Point(8, 91)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New Size(140, 18)
        Me.Label70.Text = "Rlower (kOhm)"
        Me.tRlower.ReadOnly = True
        Me.tRlower.Location = New Point(150, 88)
        Me.tRlower.Name = "tRlower"
        Me.tRlower.Size = New Size(90, 20)
        Me.Label71.Location = New Point(8, 117)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New Size(140, 18)
        Me.Label71.Text = "Rupper (kOhm)"
        Me.tRupper.ReadOnly = True
        Me.tRupper.Location = New Point(150, 114)
        Me.tRupper.Name = "tRupper"
        Me.tRupper.Size = New Size(90, 20)
        Me.Label72.Location = New Point(8, 143)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New Size(140, 18)
        Me.Label72.Text = "Rled (kOhm)"
        Me.tRled.ReadOnly = True
        Me.tRled.Location = New Point(150, 140)
        Me.tRled.Name = "tRled"
        Me.tRled.Size = New Size(90, 20)
        Me.Label73.Location = New Point(8, 169)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New Size(140, 18)
        Me.Label73.Text = "Czero (nF)"
        Me.tCzero.ReadOnly = True
        Me.tCzero.Location = New Point(150, 166)
        Me.tCzero.Name = "tCzero"
        Me.tCzero.Size = New Size(90, 20)
        Me.Label74.Location = New Point(8, 195)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New Size(140, 18)
        Me.Label74.Text = "Cpole (nF)"
        Me.tCpole.ReadOnly = True
        Me.tCpole.Location = New Point(150, 192)
        Me.tCpole.Name = "tCpole"
        Me.tCpole.Size = New Size(90, 20)
        Me.Label75.Location = New Point(8, 13)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New Size(140, 18)
        Me.Label75.Text = "Design fc (Hz)"
        Me.tFinalFc.ReadOnly = True
        Me.tFinalFc.Location = New Point(150, 10)
        Me.tFinalFc.Name = "tFinalFc"
        Me.tFinalFc.Size = New Size(90, 20)
        Me.Label76.Location = New Point(8, 39)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New Size(140, 18)
        Me.Label76.Text = "Design PM (deg)"
        Me.tPhaseMargin.ReadOnly = True
        Me.tPhaseMargin.Location = New Point(150, 36)
        Me.tPhaseMargin.Name = "tPhaseMargin"
        Me.tPhaseMargin.Size = New Size(90, 20)
        Me.Label77.Location = New Point(8, 65)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New Size(140, 18)
        Me.Label77.Text = "Vbulk (V)"
        Me.tVbulkFP.Location = New Point(150, 62)
        Me.tVbulkFP.Name = "tVbulkFP"
        Me.tVbulkFP.Size = New Size(90, 20)
        Me.Label78.Location = New Point(8, 91)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New Size(140, 18)
        Me.Label78.Text = "Iout (A)"
        Me.tIoutFP.Location = New Point(150, 88)
        Me.tIoutFP.Name = "tIoutFP"
        Me.tIoutFP.Size = New Size(90, 20)
        Me.Label79.Location = New Point(8, 117)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New Size(140, 18)
        Me.Label79.Text = "Resr (mOhm)"
        Me.tResrFP.Location = New Point(150, 114)
        Me.tResrFP.Name = "tResrFP"
        Me.tResrFP.Size = New Size(90, 20)
        Me.Label80.Location = New Point(8, 143)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New Size(140, 18)
        Me.Label80.Text = "CTR (%)"
        Me.tCTRFP.Location = New Point(150, 140)
        Me.tCTRFP.Name = "tCTRFP"
        Me.tCTRFP.Size = New Size(90, 20)
        Me.CbutUpdateFinal.Location = New Point(8, 166)
        Me.CbutUpdateFinal.Name = "CbutUpdateFinal"
        Me.CbutUpdateFinal.Size = New Size(232, 24)
        Me.CbutUpdateFinal.Text = "Update final"
        Me.lOperModeFP.Location = New Point(8, 196)
        Me.lOperModeFP.Name = "lOperModeFP"
        Me.lOperModeFP.Size = New Size(232, 20)
        Me.lOperModeFP.Text = ""
        Me.lVbulkCritFP.Location = New Point(8, 220)
        Me.lVbulkCritFP.Name = "lVbulkCritFP"
        Me.lVbulkCritFP.Size = New Size(232, 20)
        Me.lVbulkCritFP.Text = ""
        Me.lIoutCritFP.Location = New Point(8, 244)
        Me.lIoutCritFP.Name = "lIoutCritFP"
        Me.lIoutCritFP.Size = New Size(232, 20)
        Me.lIoutCritFP.Text = ""
        Me.Label81.Location = New Point(8, 271)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New Size(140, 18)
        Me.Label81.Text = "Duty cycle (%)"
        Me.tDutyCycleFP.ReadOnly = True
        Me.tDutyCycleFP.Location = New Point(150, 268)
        Me.tDutyCycleFP.Name = "tDutyCycleFP"
        Me.tDutyCycleFP.Size = New Size(90, 20)
        Me.Label82.Location = New Point(8, 297)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New Size(140, 18)
        Me.Label82.Text = "Crossover here (Hz)"
        Me.tFinalFcFP.ReadOnly = True
        Me.tFinalFcFP.Location = New Point(150, 294)
        Me.tFinalFcFP.Name = "tFinalFcFP"
        Me.tFinalFcFP.Size = New Size(90, 20)
        Me.Label83.Location = New Point(8, 323)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New Size(140, 18)
        Me.Label83.Text = "PM here (deg)"
        Me.tPhaseMarginFP.ReadOnly = True
        Me.tPhaseMarginFP.Location = New Point(150, 320)
        Me.tPhaseMarginFP.Name = "tPhaseMarginFP"
        Me.tPhaseMarginFP.Size = New Size(90, 20)
        Me.lCursor3.Location = New Point(8, 346)
        Me.lCursor3.Name = "lCursor3"
        Me.lCursor3.Size = New Size(232, 50)
        Me.lCursor3.Text = ""
        Me.Chart4Area1.Name = "Chart4Area1"
        Me.Chart4Area1.AxisX.IsLogarithmic = True
        Me.Chart4Area1.AxisX.Minimum = 1
        Me.Chart4Area1.AxisX.Maximum = 100000
        Me.Chart4.ChartAreas.Add(Me.Chart4Area1)
        Me.Chart4Area2.Name = "Chart4Area2"
        Me.Chart4Area2.AxisX.IsLogarithmic = True
        Me.Chart4Area2.AxisX.Minimum = 1
        Me.Chart4Area2.AxisX.Maximum = 100000
        Me.Chart4.ChartAreas.Add(Me.Chart4Area2)
        Me.Chart4Series0.Name = "Series0"
        Me.Chart4Series0.ChartArea = "Chart4Area2"
        Me.Chart4.Series.Add(Me.Chart4Series0)
        Me.Chart4Series1.Name = "Series1"
        Me.Chart4Series1.ChartArea = "Chart4Area1"
        Me.Chart4.Series.Add(Me.Chart4Series1)
        Me.Chart4Series2.Name = "Series2"
        Me.Chart4Series2.ChartArea = "Chart4Area1"
        Me.Chart4Series2.ChartType = DataVisualization.Charting.SeriesChartType.Point
        Me.Chart4.Series.Add(Me.Chart4Series2)
        Me.Chart4Series3.Name = "Series3"
        Me.Chart4Series3.ChartArea = "Chart4Area2"
        Me.Chart4Series3.ChartType = DataVisualization.Charting.SeriesChartType.Point
        Me.Chart4.Series.Add(Me.Chart4Series3)
        Me.Chart4.Location = New Point(250, 8)
        Me.Chart4.Name = "Chart4"
        Me.Chart4.Size = New Size(720, 560)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.tVbulk)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.tFsw)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.tVout)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.tIout)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.tLp)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.tNp)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.tNs)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.tGfb)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.tRsense)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.tCout)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.tResr)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.tRpullup)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.tCTR)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.tFopto)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.tVfopto)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.tVcesat)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.tVdd)
        Me.TabPage1.Controls.Add(Me.CbutValidSpec)
        Me.TabPage1.Controls.Add(Me.lProgresBar)
        Me.TabPage1.Controls.Add(Me.RichTextBox1)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.tFcMaxUse)
        Me.TabPage2.Controls.Add(Me.CbutUpdateFirstFc)
        Me.TabPage2.Controls.Add(Me.lOperMode)
        Me.TabPage2.Controls.Add(Me.lVbulkCrit)
        Me.TabPage2.Controls.Add(Me.lIoutCrit)
        Me.TabPage2.Controls.Add(Me.lFcMax)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.tMod)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.tArg)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.tG0)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.tFz1)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.tFz2)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.tFz3)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.tFp1)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.tFp2)
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.TabPage2.Controls.Add(Me.tQp)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.tDutyCycle)
        Me.TabPage2.Controls.Add(Me.Chart1)
        Me.TabPage2.Controls.Add(Me.TrackBar1)
        Me.TabPage2.Controls.Add(Me.lCursor1)
        Me.TabPage3.Controls.Add(Me.TabControl2)
        Me.TabPage3.Controls.Add(Me.Chart2)
        Me.TabPage3.Controls.Add(Me.TrackBar2)
        Me.TabPage3.Controls.Add(Me.lCursor2)
        Me.TabControl2.Controls.Add(Me.TabRamp0)
        Me.TabControl2.Controls.Add(Me.TabRamp1)
        Me.TabControl2.Controls.Add(Me.TabRamp2)
        Me.TabControl2.Controls.Add(Me.TabRamp3)
        Me.TabRamp0.Controls.Add(Me.Label29)
        Me.TabRamp0.Controls.Add(Me.tRampComp)
        Me.TabRamp0.Controls.Add(Me.Label30)
        Me.TabRamp0.Controls.Add(Me.tRampCompSe)
        Me.TabRamp0.Controls.Add(Me.CbutRampCompUpdate)
        Me.TabRamp1.Controls.Add(Me.Label31)
        Me.TabRamp1.Controls.Add(Me.tR1)
        Me.TabRamp1.Controls.Add(Me.Label32)
        Me.TabRamp1.Controls.Add(Me.tC1)
        Me.TabRamp1.Controls.Add(Me.Label33)
        Me.TabRamp1.Controls.Add(Me.tVdrv)
        Me.TabRamp1.Controls.Add(Me.Label34)
        Me.TabRamp1.Controls.Add(Me.tRint)
        Me.TabRamp1.Controls.Add(Me.Label35)
        Me.TabRamp1.Controls.Add(Me.tFswGeneric)
        Me.TabRamp1.Controls.Add(Me.Label36)
        Me.TabRamp1.Controls.Add(Me.tDcGeneric)
        Me.TabRamp1.Controls.Add(Me.Label37)
        Me.TabRamp1.Controls.Add(Me.tSeGeneric)
        Me.TabRamp1.Controls.Add(Me.Label38)
        Me.TabRamp1.Controls.Add(Me.tVpeakGen)
        Me.TabRamp1.Controls.Add(Me.Label39)
        Me.TabRamp1.Controls.Add(Me.tSrampGen)
        Me.TabRamp1.Controls.Add(Me.Label40)
        Me.TabRamp1.Controls.Add(Me.tRrampGen)
        Me.TabRamp2.Controls.Add(Me.Label41)
        Me.TabRamp2.Controls.Add(Me.tFsw1216)
        Me.TabRamp2.Controls.Add(Me.Label42)
        Me.TabRamp2.Controls.Add(Me.tDc1216)
        Me.TabRamp2.Controls.Add(Me.Label43)
        Me.TabRamp2.Controls.Add(Me.tSe1216)
        Me.TabRamp2.Controls.Add(Me.Label44)
        Me.TabRamp2.Controls.Add(Me.tRint1216)
        Me.TabRamp2.Controls.Add(Me.Label45)
        Me.TabRamp2.Controls.Add(Me.tVpeak1216)
        Me.TabRamp2.Controls.Add(Me.Label46)
        Me.TabRamp2.Controls.Add(Me.tSramp1216)
        Me.TabRamp2.Controls.Add(Me.Label47)
        Me.TabRamp2.Controls.Add(Me.tRramp1216)
        Me.TabRamp2.Controls.Add(Me.Label48)
        Me.TabRamp2.Controls.Add(Me.tRint1230)
        Me.TabRamp2.Controls.Add(Me.Label49)
        Me.TabRamp2.Controls.Add(Me.tVpeak1230)
        Me.TabRamp2.Controls.Add(Me.Label50)
        Me.TabRamp2.Controls.Add(Me.tSramp1230)
        Me.TabRamp2.Controls.Add(Me.Label51)
        Me.TabRamp2.Controls.Add(Me.tRramp1230)
        Me.TabRamp3.Controls.Add(Me.Label52)
        Me.TabRamp3.Controls.Add(Me.tFsw1271)
        Me.TabRamp3.Controls.Add(Me.Label53)
        Me.TabRamp3.Controls.Add(Me.tDc1271)
        Me.TabRamp3.Controls.Add(Me.Label54)
        Me.TabRamp3.Controls.Add(Me.tSe1271)
        Me.TabRamp3.Controls.Add(Me.Label55)
        Me.TabRamp3.Controls.Add(Me.tIpeak1271)
        Me.TabRamp3.Controls.Add(Me.Label56)
        Me.TabRamp3.Controls.Add(Me.tSramp1271)
        Me.TabRamp3.Controls.Add(Me.Label57)
        Me.TabRamp3.Controls.Add(Me.tRramp1271)
        Me.TabPage4.Controls.Add(Me.Label58)
        Me.TabPage4.Controls.Add(Me.tFc)
        Me.TabPage4.Controls.Add(Me.Label59)
        Me.TabPage4.Controls.Add(Me.lFcMaxLoop)
        Me.TabPage4.Controls.Add(Me.Label60)
        Me.TabPage4.Controls.Add(Me.tPM)
        Me.TabPage4.Controls.Add(Me.CbutUpdateLoop)
        Me.TabPage4.Controls.Add(Me.Label61)
        Me.TabPage4.Controls.Add(Me.tModLoop)
        Me.TabPage4.Controls.Add(Me.Label62)
        Me.TabPage4.Controls.Add(Me.tArgLoop)
        Me.TabPage4.Controls.Add(Me.Label63)
        Me.TabPage4.Controls.Add(Me.tNeededGain)
        Me.TabPage4.Controls.Add(Me.Label64)
        Me.TabPage4.Controls.Add(Me.tNeededBoost)
        Me.TabPage4.Controls.Add(Me.Label65)
        Me.TabPage4.Controls.Add(Me.tPole)
        Me.TabPage4.Controls.Add(Me.Label66)
        Me.TabPage4.Controls.Add(Me.tZero)
        Me.TabPage4.Controls.Add(Me.CbutUpdatePoleZero)
        Me.TabPage4.Controls.Add(Me.lLoopFopto)
        Me.TabPage4.Controls.Add(Me.Chart3)
        Me.TabPage5.Controls.Add(Me.Label67)
        Me.TabPage5.Controls.Add(Me.tRpullupOpto)
        Me.TabPage5.Controls.Add(Me.Label68)
        Me.TabPage5.Controls.Add(Me.tIbias)
        Me.TabPage5.Controls.Add(Me.Label69)
        Me.TabPage5.Controls.Add(Me.tTL431)
        Me.TabPage5.Controls.Add(Me.Label70)
        Me.TabPage5.Controls.Add(Me.tRlower)
        Me.TabPage5.Controls.Add(Me.Label71)
        Me.TabPage5.Controls.Add(Me.tRupper)
        Me.TabPage5.Controls.Add(Me.Label72)
        Me.TabPage5.Controls.Add(Me.tRled)
        Me.TabPage5.Controls.Add(Me.Label73)
        Me.TabPage5.Controls.Add(Me.tCzero)
        Me.TabPage5.Controls.Add(Me.Label74)
        Me.TabPage5.Controls.Add(Me.tCpole)
        Me.TabPage6.Controls.Add(Me.Label75)
        Me.TabPage6.Controls.Add(Me.tFinalFc)
        Me.TabPage6.Controls.Add(Me.Label76)
        Me.TabPage6.Controls.Add(Me.tPhaseMargin)
        Me.TabPage6.Controls.Add(Me.Label77)
        Me.TabPage6.Controls.Add(Me.tVbulkFP)
        Me.TabPage6.Controls.Add(Me.Label78)
        Me.TabPage6.Controls.Add(Me.tIoutFP)
        Me.TabPage6.Controls.Add(Me.Label79)
        Me.TabPage6.Controls.Add(Me.tResrFP)
        Me.TabPage6.Controls.Add(Me.Label80)
        Me.TabPage6.Controls.Add(Me.tCTRFP)
        Me.TabPage6.Controls.Add(Me.CbutUpdateFinal)
        Me.TabPage6.Controls.Add(Me.lOperModeFP)
        Me.TabPage6.Controls.Add(Me.lVbulkCritFP)
        Me.TabPage6.Controls.Add(Me.lIoutCritFP)
        Me.TabPage6.Controls.Add(Me.Label81)
        Me.TabPage6.Controls.Add(Me.tDutyCycleFP)
        Me.TabPage6.Controls.Add(Me.Label82)
        Me.TabPage6.Controls.Add(Me.tFinalFcFP)
        Me.TabPage6.Controls.Add(Me.Label83)
        Me.TabPage6.Controls.Add(Me.tPhaseMarginFP)
        Me.TabPage6.Controls.Add(Me.lCursor3)
        Me.TabPage6.Controls.Add(Me.Chart4)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        '
        'Form1
        '
        Me.ClientSize = New Size(990, 660)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Form1"
        Me.Text = "FLYBACK AUTOMATION"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents TabPage7 As TabPage
    Friend WithEvents TabRamp0 As TabPage
    Friend WithEvents TabRamp1 As TabPage
    Friend WithEvents TabRamp2 As TabPage
    Friend WithEvents TabRamp3 As TabPage
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label1 As Label
    Friend WithEvents tVbulk As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents tFsw As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents tVout As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents tIout As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents tLp As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents tNp As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents tNs As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents tGfb As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents tRsense As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents tCout As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents tResr As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents tRpullup As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents tCTR As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents tFopto As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents tVfopto As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents tVcesat As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents tVdd As TextBox
    Friend WithEvents CbutValidSpec As Button
    Friend WithEvents lProgresBar As Label
    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents tFcMaxUse As TextBox
    Friend WithEvents CbutUpdateFirstFc As Button
    Friend WithEvents lOperMode As Label
    Friend WithEvents lVbulkCrit As Label
    Friend WithEvents lIoutCrit As Label
    Friend WithEvents lFcMax As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents tMod As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents tArg As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents tG0 As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents tFz1 As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents tFz2 As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents tFz3 As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents tFp1 As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents tFp2 As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents tQp As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents tDutyCycle As TextBox
    Friend WithEvents Chart1 As DataVisualization.Charting.Chart
    Friend WithEvents Chart1Area1 As DataVisualization.Charting.ChartArea
    Friend WithEvents Chart1Area2 As DataVisualization.Charting.ChartArea
    Friend WithEvents Chart1Series0 As DataVisualization.Charting.Series
    Friend WithEvents Chart1Series1 As DataVisualization.Charting.Series
    Friend WithEvents Chart1Series2 As DataVisualization.Charting.Series
    Friend WithEvents Chart1Series3 As DataVisualization.Charting.Series
    Friend WithEvents Chart1Series4 As DataVisualization.Charting.Series
    Friend WithEvents Chart1Series5 As DataVisualization.Charting.Series
    Friend WithEvents Chart1Series6 As DataVisualization.Charting.Series
    Friend WithEvents Chart1Series7 As DataVisualization.Charting.Series
    Friend WithEvents Chart1Series8 As DataVisualization.Charting.Series
    Friend WithEvents Chart1Series9 As DataVisualization.Charting.Series
    Friend WithEvents Chart1Series10 As DataVisualization.Charting.Series
    Friend WithEvents Chart1Series11 As DataVisualization.Charting.Series
    Friend WithEvents Chart1Series12 As DataVisualization.Charting.Series
    Friend WithEvents TrackBar1 As TrackBar
    Friend WithEvents lCursor1 As Label
    Friend WithEvents TabControl2 As TabControl
    Friend WithEvents Label29 As Label
    Friend WithEvents tRampComp As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents tRampCompSe As TextBox
    Friend WithEvents CbutRampCompUpdate As Button
    Friend WithEvents Label31 As Label
    Friend WithEvents tR1 As TextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents tC1 As TextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents tVdrv As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents tRint As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents tFswGeneric As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents tDcGeneric As TextBox
    Friend WithEvents Label37 As Label
    Friend WithEvents tSeGeneric As TextBox
    Friend WithEvents Label38 As Label
    Friend WithEvents tVpeakGen As TextBox
    Friend WithEvents Label39 As Label
    Friend WithEvents tSrampGen As TextBox
    Friend WithEvents Label40 As Label
    Friend WithEvents tRrampGen As TextBox
    Friend WithEvents Label41 As Label
    Friend WithEvents tFsw1216 As TextBox
    Friend WithEvents Label42 As Label
    Friend WithEvents tDc1216 As TextBox
    Friend WithEvents Label43 As Label
    Friend WithEvents tSe1216 As TextBox
    Friend WithEvents Label44 As Label
    Friend WithEvents tRint1216 As TextBox
    Friend WithEvents Label45 As Label
    Friend WithEvents tVpeak1216 As TextBox
    Friend WithEvents Label46 As Label
    Friend WithEvents tSramp1216 As TextBox
    Friend WithEvents Label47 As Label
    Friend WithEvents tRramp1216 As TextBox
    Friend WithEvents Label48 As Label
    Friend WithEvents tRint1230 As TextBox
    Friend WithEvents Label49 As Label
    Friend WithEvents tVpeak1230 As TextBox
    Friend WithEvents Label50 As Label
    Friend WithEvents tSramp1230 As TextBox
    Friend WithEvents Label51 As Label
    Friend WithEvents tRramp1230 As TextBox
    Friend WithEvents Label52 As Label
    Friend WithEvents tFsw1271 As TextBox
    Friend WithEvents Label53 As Label
    Friend WithEvents tDc1271 As TextBox
    Friend WithEvents Label54 As Label
    Friend WithEvents tSe1271 As TextBox
    Friend WithEvents Label55 As Label
    Friend WithEvents tIpeak1271 As TextBox
    Friend WithEvents Label56 As Label
    Friend WithEvents tSramp1271 As TextBox
    Friend WithEvents Label57 As Label
    Friend WithEvents tRramp1271 As TextBox
    Friend WithEvents Chart2 As DataVisualization.Charting.Chart
    Friend WithEvents Chart2Area1 As DataVisualization.Charting.ChartArea
    Friend WithEvents Chart2Area2 As DataVisualization.Charting.ChartArea
    Friend WithEvents Chart2Series0 As DataVisualization.Charting.Series
    Friend WithEvents Chart2Series1 As DataVisualization.Charting.Series
    Friend WithEvents Chart2Series2 As DataVisualization.Charting.Series
    Friend WithEvents Chart2Series3 As DataVisualization.Charting.Series
    Friend WithEvents Chart2Series4 As DataVisualization.Charting.Series
    Friend WithEvents Chart2Series5 As DataVisualization.Charting.Series
    Friend WithEvents Chart2Series6 As DataVisualization.Charting.Series
    Friend WithEvents Chart2Series7 As DataVisualization.Charting.Series
    Friend WithEvents Chart2Series8 As DataVisualization.Charting.Series
    Friend WithEvents Chart2Series9 As DataVisualization.Charting.Series
    Friend WithEvents Chart2Series10 As DataVisualization.Charting.Series
    Friend WithEvents Chart2Series11 As DataVisualization.Charting.Series
    Friend WithEvents Chart2Series12 As DataVisualization.Charting.Series
    Friend WithEvents TrackBar2 As TrackBar
    Friend WithEvents lCursor2 As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents tFc As TextBox
    Friend WithEvents Label59 As Label
    Friend WithEvents lFcMaxLoop As Label
    Friend WithEvents Label60 As Label
    Friend WithEvents tPM As TextBox
    Friend WithEvents CbutUpdateLoop As Button
    Friend WithEvents Label61 As Label
    Friend WithEvents tModLoop As TextBox
    Friend WithEvents Label62 As Label
    Friend WithEvents tArgLoop As TextBox
    Friend WithEvents Label63 As Label
    Friend WithEvents tNeededGain As TextBox
    Friend WithEvents Label64 As Label
    Friend WithEvents tNeededBoost As TextBox
    Friend WithEvents Label65 As Label
    Friend WithEvents tPole As TextBox
    Friend WithEvents Label66 As Label
    Friend WithEvents tZero As TextBox
    Friend WithEvents CbutUpdatePoleZero As Button
    Friend WithEvents lLoopFopto As Label
    Friend WithEvents Chart3 As DataVisualization.Charting.Chart
    Friend WithEvents Chart3Area1 As DataVisualization.Charting.ChartArea
    Friend WithEvents Chart3Area2 As DataVisualization.Charting.ChartArea
    Friend WithEvents Chart3Series0 As DataVisualization.Charting.Series
    Friend WithEvents Chart3Series1 As DataVisualization.Charting.Series
    Friend WithEvents Chart3Series2 As DataVisualization.Charting.Series
    Friend WithEvents Chart3Series3 As DataVisualization.Charting.Series
    Friend WithEvents Label67 As Label
    Friend WithEvents tRpullupOpto As TextBox
    Friend WithEvents Label68 As Label
    Friend WithEvents tIbias As TextBox
    Friend WithEvents Label69 As Label
    Friend WithEvents tTL431 As TextBox
    Friend WithEvents Label70 As Label
    Friend WithEvents tRlower As TextBox
    Friend WithEvents Label71 As Label
    Friend WithEvents tRupper As TextBox
    Friend WithEvents Label72 As Label
    Friend WithEvents tRled As TextBox
    Friend WithEvents Label73 As Label
    Friend WithEvents tCzero As TextBox
    Friend WithEvents Label74 As Label
    Friend WithEvents tCpole As TextBox
    Friend WithEvents Label75 As Label
    Friend WithEvents tFinalFc As TextBox
    Friend WithEvents Label76 As Label
    Friend WithEvents tPhaseMargin As TextBox
    Friend WithEvents Label77 As Label
    Friend WithEvents tVbulkFP As TextBox
    Friend WithEvents Label78 As Label
    Friend WithEvents tIoutFP As TextBox
    Friend WithEvents Label79 As Label
    Friend WithEvents tResrFP As TextBox
    Friend WithEvents Label80 As Label
    Friend WithEvents tCTRFP As TextBox
    Friend WithEvents CbutUpdateFinal As Button
    Friend WithEvents lOperModeFP As Label
    Friend WithEvents lVbulkCritFP As Label
    Friend WithEvents lIoutCritFP As Label
    Friend WithEvents Label81 As Label
    Friend WithEvents tDutyCycleFP As TextBox
    Friend WithEvents Label82 As Label
    Friend WithEvents tFinalFcFP As TextBox
    Friend WithEvents Label83 As Label
    Friend WithEvents tPhaseMarginFP As TextBox
    Friend WithEvents lCursor3 As Label
    Friend WithEvents Chart4 As DataVisualization.Charting.Chart
    Friend WithEvents Chart4Area1 As DataVisualization.Charting.ChartArea
    Friend WithEvents Chart4Area2 As DataVisualization.Charting.ChartArea
    Friend WithEvents Chart4Series0 As DataVisualization.Charting.Series
    Friend WithEvents Chart4Series1 As DataVisualization.Charting.Series
    Friend WithEvents Chart4Series2 As DataVisualization.Charting.Series
    Friend WithEvents Chart4Series3 As DataVisualization.Charting.Series

End Class
