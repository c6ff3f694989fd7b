' Validates numeric text inputs, keeps a shared count of controls flagged invalid, and pulls the
' loop crossover frequency down when the compensator pole gets too close to the optocoupler pole.
' checkVal swaps a trailing decimal mark for the current culture's separator, trims non-numeric
' text, raises values below Min to Min and colours the control. BackColRedt and BackColGreyt share
' the BadVal counter and change it only when the red state actually changes.
Partial Module Functions


    Public Sub checkVal(ByVal val, ByVal Min)
        ' A trailing '.' or ',' becomes this separator so IsNumeric and CDbl parse it under the
        ' current culture, e.g. '1,' becomes '1.' under a period culture.
        Dim strsep As String = System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator
        If Microsoft.VisualBasic.Right(val.text, 1) = "." Or Microsoft.VisualBasic.Right(val.text, 1) = "," Then
            If Microsoft.VisualBasic.Right(val.text, 1) <> strsep Then
                val.text = Microsoft.VisualBasic.Left(val.text, Microsoft.VisualBasic.Len(val.text) - 1) & strsep
            End If

        End If
        If Not val.text = "" Or "0" Then
            If Not IsNumeric(val.text) Then
                ' Removes one trailing character, e.g. '12a' becomes '12'.
                val.text = Microsoft.VisualBasic.Left(val.text, Microsoft.VisualBasic.Len(val.text) - 1)
                BackColRedt(val)
            End If
            If val.text = "" Or "0" Then
                val.text = Min
                BackColRedt(val)
            End If
            If CDbl(val.text) < Min Then
                val.text = Min
                BackColRedt(val)
            End If
            ' A value equal to Min still ends red; only values strictly above Min are restored.
            If CDbl(val.text) > Min Then BackColGreyt(val) Else BackColRedt(val)
        Else
            BackColRedt(val)
        End If
    End Sub
    Public Sub checkValVoid(ByVal val, ByVal Min)
        If val.text = "" Then
            MsgBox("The value cannot be empty!", MsgBoxStyle.Critical)
            BackColRedt(val)
        End If
    End Sub
    Public Sub BackColGreenYellow(ByVal cbut)
        cbut.BackColor = Color.GreenYellow
    End Sub
    Public Sub BackColGrey(ByVal cbut)
        cbut.BackColor = Color.Gainsboro
    End Sub
    Public Sub BackColRedt(ByVal tinput)
        ' The colour test makes repeated calls on an already red control leave BadVal unchanged.
        If CType(tinput.BackColor, Color) <> Color.Red Then
            tinput.BackColor = Color.Red
            BadVal = BadVal + 1
        End If
    End Sub
    Public Sub BackColGreyt(ByVal tinput)
        If CType(tinput.BackColor, Color) = Color.Red Then
            tinput.BackColor = Color.LemonChiffon
            BadVal = BadVal - 1
        End If

    End Sub
    Public Sub CheckFpole()
        ' Gap in Hz that the loop keeps recomputing; it runs while the gap is 100 Hz or less.
        Dim loopfopto = SMPS.LoopControl.Fpk1Max - SMPS.LoopControl.fpk1
        Form1.lLoopFopto.ForeColor = Color.Black
        Form1.lLoopFopto.Text = "Crossover frequency's pole is more than 100 Hz under Optocoupler's pole."
        While (loopfopto <= 100)
            ' A typed pole stays as typed: lowering the crossover would not move it.
            If SMPS.Vars.LoopUser Then
                Form1.lLoopFopto.Text = "The compensator pole is currently beyond the optocoupler pole."
                Form1.lLoopFopto.ForeColor = Color.Red
                Exit While
            End If
            ' Each pass lowers the crossover by 10 Hz and refreshes gain and phase for it before
            ' Init, then measures the gap again.
            SMPS.Vars.LoopFC = SMPS.Vars.LoopFC - 10
            SMPS.LoopControl.NeededGain = -SMPS.Mode.modulek(SMPS.Vars.LoopFC)
            SMPS.LoopControl.FcArg = SMPS.Mode.argument(SMPS.Vars.LoopFC)
            SMPS.LoopControl.Init()
            Form1.lLoopFopto.Text = "The compensator pole is currently beyond the optocoupler pole. The crossover frequency has been reduced to " & SMPS.Vars.LoopFC & " Hz to keep the compensator pole at a 100-Hz distance below the optocoupler pole."
            Form1.lLoopFopto.ForeColor = Color.Red
            loopfopto = SMPS.LoopControl.Fpk1Max - SMPS.LoopControl.fpk1
        End While
    End Sub
End Module
