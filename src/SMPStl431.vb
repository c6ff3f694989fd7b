''' <summary>
''' Sizes the divider, LED resistor and capacitors around a shunt regulator and optocoupler. Each
''' value is also passed to func.Normalized. fzk1, fpk1, G and CompType must be set before Init.
''' Init's order matters: Fp0 feeds Ctot, and Ctot and Copto feed Cpole and Czero. If CompType is
''' neither 1 nor 2, Rled, Czero and Cpole keep their earlier values.
''' </summary>
Public Class SMPStl431
    Public fzk1, G, fpk1 As Object

    Public Rlower, Rupper, Rled As Object
    Public RlowerNorm, RupperNorm, RledNorm As New SMPSVarsVal
    Public Czero, Cpole, Copto, Fp0, Ctot As Object
    Public CzeroNorm, CpoleNorm As New SMPSVarsVal
    Public CompType As Object

    Dim Vars, func As Object

    Public Sub LoadVal(ByRef VarObj As Object, ByRef FuncObj As Object)
        Vars = VarObj
        func = FuncObj
    End Sub

    Public Sub Init()
        compRlower()
        compRupper()
        compFp0()
        compCtot()
        compRled()
        compCopto()
        compCpole()
        compCzero()
    End Sub
    Public Sub compRlower()
        ' Example: Vref 2.5 and Ibias 0.00025 give 10000 ohms.
        Rlower = Vars.Vref / Vars.Ibias
        func.Normalized(Rlower, RlowerNorm, "res")
    End Sub
    Public Sub compRupper()
        Rupper = (Vars.Vout - Vars.Vref) / Vars.Ibias
        func.Normalized(Rupper, RupperNorm, "res")
    End Sub
    Public Sub compRled()
        If Me.CompType = 2 Then
            ' Type 2 sets the LED resistor so that the pullup-to-LED ratio times CTR gives the
            ' gain G.
            Rled = (Vars.Rpullup / (10 ^ (G / 20))) * Vars.CTR
        ElseIf Me.CompType = 1 Then
            Rled = Vars.RledMax
        End If
        func.Normalized(Rled, RledNorm, "res")
    End Sub

    Public Sub compCzero()
        If Me.CompType = 2 Then
            Czero = 1 / (2 * Math.PI * Rupper * fzk1)
        ElseIf Me.CompType = 1 Then
            Czero = (Vars.Rpullup / Rupper) * Ctot
        End If
        func.Normalized(Czero, CzeroNorm, "cap")
    End Sub
    Public Sub compCopto()
        Copto = 1 / (2 * Math.PI * Vars.Fopto * Vars.Rpullup)
    End Sub

    Public Sub compCpole()
        If Me.CompType = 2 Then
            ' The optocoupler's own capacitance Copto is taken off the total pole capacitance.
            Cpole = (1 / (2 * Math.PI * Vars.Rpullup * fpk1)) - Copto
        ElseIf Me.CompType = 1 Then
            Cpole = Ctot - Copto
        End If
        func.Normalized(Cpole, CpoleNorm, "cap")

    End Sub

    Public Sub compFp0()
        ' Example: G of 20 dB puts Fp0 at ten times fpk1.
        Fp0 = fpk1 * 10 ^ (G / 20)
    End Sub
    Public Sub compCtot()
        Ctot = (Vars.CTR / (2 * Math.PI * Fp0 * Vars.RledMax))
    End Sub

End Class
