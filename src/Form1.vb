''' <summary>
''' Builds the shared frequency table when the form loads and routes the form's events to
''' module-level design routines. Every button handler first checks BadVal and does nothing while it
''' is nonzero, then runs its step. The final-point and ramp handlers then grey their own button.
''' Text changes go through checkVal, and the boxes that feed one button also mark that button
''' green-yellow; leaving any box runs checkValVoid. Each track bar selects one index into
''' TabFrequency and into the matching magnitude and phase tables, and MoveCursor moves that chart's
''' cursors to it.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each load makes a new SMPSCore, so a reloaded form starts from fresh shared state rather
        ' than from the previous form's results.
        SMPS = New SMPSCore

        ' The tabulated frequencies in loadTab's order: TabPoint (10 to 99) over the decades 10^-1
        ' to 10^3, 1 Hz to 99 kHz. Index 450 stays empty, as in TabModule and TabArgument.
        TabPoint = Enumerable.Range(10, 90).ToArray()
        ' 5 decades of 90 points gives 450 filled entries, which is the point count the tests
        ' expect on each plotted series.
        Elements = 5 * TabPoint.Length
        ' VB array bounds are upper bounds, so Object(450) has 451 slots, indexed 0 to 450.
        TabFrequency = New Object(Elements) {}
        Dim PointIndex As Integer = 0
        For DecadeIndex = -1 To 3
            For Each freq As Integer In TabPoint
                ' Worked values: decade -1 with freq 10 gives 1 Hz at index 0, and decade 0 with
                ' freq 10 gives 10 Hz at index 90. Decade 3 with freq 99 gives 99000 Hz at index
                ' 449. 10 ^ n is a Double, so the decade -1 values can carry floating error, and
                ' the tests round them before comparing.
                TabFrequency(PointIndex) = freq * 10 ^ DecadeIndex
                PointIndex = PointIndex + 1
            Next
        Next

        ' The defaults are loaded only after SMPS and TabFrequency exist.
        HodnotyDefaultLoad()
    End Sub

    ''' <summary>
    ''' One handler serves both Valid spec and the first-crossover update. The tests show the latter
    ''' clamping a requested crossover under the maximum.
    ''' </summary>
    Public Sub CbutValidSpec_Enter() Handles CbutValidSpec.Click, CbutUpdateFirstFc.Click
        ' A nonzero BadVal means some box holds a bad entry. The tests check that pressing Valid
        ' spec then leaves the earlier results displayed unchanged.
        If BadVal <> 0 Then Exit Sub
        InitAll(Nothing)
    End Sub

    Public Sub CbutUpdateFinal_Enter() Handles CbutUpdateFinal.Click
        If BadVal <> 0 Then Exit Sub
        FunctionalPoint()
        BackColGrey(CbutUpdateFinal)
    End Sub

    Private Sub CbutRampCompUpdate_Click() Handles CbutRampCompUpdate.Click
        If BadVal <> 0 Then Exit Sub
        ' The ramp step is sized at the crossover that the power-stage step stored in
        ' PowerStageFC.
        RampCompUpdate(SMPS.Vars.PowerStageFC)
        BackColGrey(CbutRampCompUpdate)
    End Sub

    Private Sub CbutUpdateLoop_Click() Handles CbutUpdateLoop.Click
        If BadVal <> 0 Then Exit Sub
        ' False makes UpdateLoop place the pole and zero itself. The pole/zero button below sets
        ' True and passes the typed values instead.
        SMPS.Vars.LoopUser = False
        UpdateLoop()
    End Sub

    Private Sub CbutUpdatePoleZero_Click() Handles CbutUpdatePoleZero.Click
        If BadVal <> 0 Then Exit Sub
        SMPS.Vars.LoopUser = True
        ' CDbl reads the text in the current culture. checkVal is what keeps these boxes numeric.
        SMPS.Vars.LoopPole = CDbl(tPole.Text)
        SMPS.Vars.LoopZero = CDbl(tZero.Text)
        UpdateLoop()
    End Sub

    Private Sub TrackBar_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll, TrackBar2.Scroll
        ' Both track bars share this handler, and sender tells them apart. Each bar pairs with its
        ' own chart, label and tables.
        If sender Is TrackBar1 Then
            MoveCursor(Chart1, lCursor1, ModHsPower, ArgHsPower, TrackBar1.Value)
        Else
            MoveCursor(Chart2, lCursor2, ModHsRamp, ArgHsRamp, TrackBar2.Value)
        End If
    End Sub

    Private Sub MoveCursor(ByVal userchart As Object, ByVal lCursor As Label, ByVal TabMod() As Object, ByVal TabArg() As Object, ByVal i As Integer)
        ' The X cursor is set in log10 units because the X axis is logarithmic. For example, index
        ' 90 gives 10 Hz and therefore position 1.0.
        userchart.ChartAreas(0).CursorX.Position = Math.Log10(TabFrequency(i))
        ' Chart area 0 holds magnitude and area 1 holds phase, both read at the same index i as
        ' the frequency.
        userchart.ChartAreas(0).CursorY.Position = TabMod(i)
        userchart.ChartAreas(1).CursorY.Position = TabArg(i)
        lCursor.Text = "Frequency: " & Math.Round(TabFrequency(i), 1) & " Hz" & vbCrLf & "Magnitude: " & Math.Round(TabMod(i), 1) & " dB" _
            & vbCrLf & "Phase: " & Math.Round(TabArg(i), 1) & " °"
    End Sub

    ' Typed values are checked as they are entered; a change of the inputs that a button applies
    ' turns that button green-yellow until it is pressed.
    Private Sub Input_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tVbulk.TextChanged, tFsw.TextChanged,
            tVout.TextChanged, tIout.TextChanged, tLp.TextChanged, tNp.TextChanged, tNs.TextChanged, tGfb.TextChanged,
            tRsense.TextChanged, tCout.TextChanged, tResr.TextChanged, tRpullup.TextChanged, tCTR.TextChanged,
            tFopto.TextChanged, tVfopto.TextChanged, tVcesat.TextChanged, tVdd.TextChanged, tIbias.TextChanged,
            tVbulkFP.TextChanged, tIoutFP.TextChanged, tResrFP.TextChanged, tCTRFP.TextChanged
        ' The tests show checkVal dropping characters that cannot form a number. For example,
        ' "19x" becomes "19", and a typed comma becomes the culture's decimal separator. An empty
        ' or non-numeric box turns red and raises BadVal until it is mended. These boxes mark no
        ' button.
        checkVal(sender, 0)
    End Sub

    Private Sub FirstFc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tFcMaxUse.TextChanged
        checkVal(sender, 0)
        BackColGreenYellow(CbutUpdateFirstFc)
    End Sub

    Private Sub Ramp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tRampComp.TextChanged,
            tR1.TextChanged, tC1.TextChanged, tVdrv.TextChanged, tRint.TextChanged
        checkVal(sender, 0)
        BackColGreenYellow(CbutRampCompUpdate)
    End Sub

    Private Sub Loop_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tFc.TextChanged, tPM.TextChanged
        checkVal(sender, 0)
        BackColGreenYellow(CbutUpdateLoop)
    End Sub

    Private Sub PoleZero_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tPole.TextChanged, tZero.TextChanged
        checkVal(sender, 0)
        BackColGreenYellow(CbutUpdatePoleZero)
    End Sub

    Private Sub Input_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tVbulk.Leave, tFsw.Leave, tVout.Leave,
            tIout.Leave, tLp.Leave, tNp.Leave, tNs.Leave, tGfb.Leave, tRsense.Leave, tCout.Leave, tResr.Leave,
            tRpullup.Leave, tCTR.Leave, tFopto.Leave, tVfopto.Leave, tVcesat.Leave, tVdd.Leave, tIbias.Leave,
            tVbulkFP.Leave, tIoutFP.Leave, tResrFP.Leave, tCTRFP.Leave, tFcMaxUse.Leave, tRampComp.Leave,
            tR1.Leave, tC1.Leave, tVdrv.Leave, tRint.Leave, tFc.Leave, tPM.Leave, tPole.Leave, tZero.Leave
        ' In the tests, leaving an empty box shows one message box and does not raise BadVal a
        ' second time.
        checkValVoid(sender, 0)
    End Sub

End Class
