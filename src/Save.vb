''' <summary>
''' Fills the main form's input boxes with a fixed set of default design values, writes those values
''' into a text report, plays a short progress-bar animation and then locks the tab control so only
''' its first page can be used. HodnotyDefaultLoad runs this sequence and calls
''' DefaultValuetoRichTextbox1. That method reads back the Text of the same boxes, so the boxes must
''' be filled before it is called. All the work touches Form1 controls directly and runs on the
''' caller's thread.
''' </summary>
Module Save
    Public Sub HodnotyDefaultLoad()

        ' Each integer literal becomes its string form when assigned to Text, so this box shows
        ' plain 120; units appear only in the report.
        Form1.tVbulk.Text = 120
        Form1.tFsw.Text = 65
        Form1.tVout.Text = 19
        Form1.tIout.Text = 3
        Form1.tLp.Text = 750
        Form1.tNp.Text = 100
        Form1.tNs.Text = 17
        Form1.tRpullup.Text = 20
        Form1.tGfb.Text = 4
        Form1.tRsense.Text = 330

        Form1.tCout.Text = 3000
        Form1.tResr.Text = 100
        Form1.tFcMaxUse.Text = 1000
        Form1.tRampComp.Text = 58

        Form1.tCTR.Text = 30
        Form1.tFopto.Text = 6000
        Form1.tVfopto.Text = 1
        Form1.tVcesat.Text = 300
        Form1.tVdd.Text = 5
        Form1.tFc.Text = 1000
        Form1.tPM.Text = 45
        Form1.tZero.Text = 1000
        Form1.tPole.Text = 1000

        Form1.tVbulkFP.Text = 120
        Form1.tIoutFP.Text = 3
        Form1.tResrFP.Text = 100
        Form1.tCTRFP.Text = 30
        Form1.tIbias.Text = 250
        Form1.tVdrv.Text = 12

        Form1.tR1.Text = 18
        Form1.tRint.Text = 10
        Form1.tC1.Text = 1

        ' This call comes after every box is set because the report is built from the boxes'
        ' current Text, not from the literals above.
        DefaultValuetoRichTextbox1() 'RichTextBox

        ' The sleeps block the calling thread, so the form cannot react to input until the
        ' animation ends.
        System.Threading.Thread.Sleep(50)
        Dim x As Integer = 0
        ' x takes the values 0, 3, ..., 300, which is 101 widths. At 8 ms per step plus the 50 ms
        ' and 150 ms pauses, the UI is held for about 1 s. Refresh is needed on every step because
        ' the blocked thread cannot handle normal paint messages.
        For x = 0 To 300 Step 3
            Form1.lProgresBar.Width = x
            Form1.lProgresBar.Refresh()
            System.Threading.Thread.Sleep(8)  'Slow it down so a progress is visible
        Next
        System.Threading.Thread.Sleep(150)
        ' Setting the width to 0 hides the bar again once the animation is done.
        Form1.lProgresBar.Width = 0

        'PovoleniZalozeki
        Form1.CbutValidSpec_Enter()
        ' Only page 0 stays enabled and pages 1 to 6 are disabled. The control must hold at least
        ' seven pages, or the index throws.
        Form1.TabControl1.TabPages(0).Enabled = True
        Form1.TabControl1.TabPages(1).Enabled = False
        Form1.TabControl1.TabPages(2).Enabled = False
        Form1.TabControl1.TabPages(3).Enabled = False

        Form1.TabControl1.TabPages(4).Enabled = False
        Form1.TabControl1.TabPages(5).Enabled = False
        Form1.TabControl1.TabPages(6).Enabled = False
        Form1.TabControl1.Refresh()
        Form1.TabControl2.Refresh()
        ' The page is selected by name, so this relies on a page called TabPage1 existing.
        Form1.TabControl1.SelectTab("TabPage1")
    End Sub
    ''' <summary>
    ''' Rebuilds the report from scratch. Clear empties the box, the header then replaces Text, and
    ''' each field is appended as its name, the box's current text and a fixed unit label.
    ''' </summary>
    Public Sub DefaultValuetoRichTextbox1()
        Form1.RichTextBox1.Clear()

        ' The header stamps the current local date and time in long formats, so two calls give
        ' different text.
        Form1.RichTextBox1.Text = "DEFAULT SETTING" & vbNewLine & vbNewLine & "Assembly information (GUID=c9e9ebc0-6b3c-4e5d-951a-6c02e6ca27d9)" & vbNewLine & DateTime.Now.ToLongDateString & " - " & DateTime.Now.ToLongTimeString & vbNewLine & vbNewLine
        ' Each += reads and rewrites the whole Text, so the report grows one line at a time. The
        ' units are literal labels only, and no value is converted.
        Form1.RichTextBox1.Text += "Vbulk = " + Form1.tVbulk.Text + " V" & vbCrLf
        Form1.RichTextBox1.Text += "Fsw = " + Form1.tFsw.Text + " kHz" & vbCrLf
        Form1.RichTextBox1.Text += "Vout = " + Form1.tVout.Text + " V" & vbCrLf
        Form1.RichTextBox1.Text += "Iout = " + Form1.tIout.Text + " A" & vbCrLf
        Form1.RichTextBox1.Text += "Lp = " + Form1.tLp.Text + " uH" & vbCrLf
        Form1.RichTextBox1.Text += "Np = " + Form1.tNp.Text + " " & vbCrLf
        Form1.RichTextBox1.Text += "Ns = " + Form1.tNs.Text + " " & vbCrLf
        Form1.RichTextBox1.Text += "Rpullup = " + Form1.tRpullup.Text + " kOhm" & vbCrLf
        Form1.RichTextBox1.Text += "Gfb = " + Form1.tGfb.Text + " " & vbCrLf
        Form1.RichTextBox1.Text += "Rsense = " + Form1.tRsense.Text + " mOhm" & vbCrLf
        Form1.RichTextBox1.Text += "Cout = " + Form1.tCout.Text + " uF" & vbCrLf
        Form1.RichTextBox1.Text += "Resr = " + Form1.tResr.Text + " mOhm" & vbCrLf
        Form1.RichTextBox1.Text += "FcMaxUse = " + Form1.tFcMaxUse.Text + " Hz" & vbCrLf
        Form1.RichTextBox1.Text += "RampComp = " + Form1.tRampComp.Text + " %" & vbCrLf
        Form1.RichTextBox1.Text += "CTR = " + Form1.tCTR.Text + " %" & vbCrLf
        Form1.RichTextBox1.Text += "Fopto = " + Form1.tFopto.Text + " Hz" & vbCrLf
        Form1.RichTextBox1.Text += "Vfopto = " + Form1.tVfopto.Text + " V" & vbCrLf
        Form1.RichTextBox1.Text += "Vcesat = " + Form1.tVcesat.Text + " mV" & vbCrLf
        Form1.RichTextBox1.Text += "Vdd = " + Form1.tVdd.Text + " V" & vbCrLf
        Form1.RichTextBox1.Text += "Fc = " + Form1.tFc.Text + " Hz" & vbCrLf
        Form1.RichTextBox1.Text += "PM = " + Form1.tPM.Text + " deg" & vbCrLf
        Form1.RichTextBox1.Text += "Zero = " + Form1.tZero.Text + " Hz" & vbCrLf
        Form1.RichTextBox1.Text += "Pole = " + Form1.tPole.Text + " Hz" & vbCrLf
        Form1.RichTextBox1.Text += "VbulkFP = " + Form1.tVbulkFP.Text + " V" & vbCrLf
        Form1.RichTextBox1.Text += "IoutFP = " + Form1.tIoutFP.Text + " A" & vbCrLf
        Form1.RichTextBox1.Text += "ResrFP = " + Form1.tResrFP.Text + " mOhm" & vbCrLf
        Form1.RichTextBox1.Text += "CTRFP = " + Form1.tCTRFP.Text + " %" & vbCrLf
        Form1.RichTextBox1.Text += "Ibias = " + Form1.tIbias.Text + " uA" & vbCrLf
        Form1.RichTextBox1.Text += "Vdrv = " + Form1.tVdrv.Text + " V" & vbCrLf
        Form1.RichTextBox1.Text += "R1 = " + Form1.tR1.Text + " kOhm" & vbCrLf
        Form1.RichTextBox1.Text += "R3 = " + Form1.tRint.Text + " kOhm" & vbCrLf
        Form1.RichTextBox1.Text += "C1 = " + Form1.tC1.Text + " nF" & vbCrLf

    End Sub


End Module
