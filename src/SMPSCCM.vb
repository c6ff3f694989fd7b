''' <summary>
''' Computes a converter's small-signal control-to-output model from the shared Vars object: duty
''' cycle, DC gain, zero, pole and double-pole frequencies. It then evaluates the model's magnitude
''' in dB and its phase in degrees at a frequency f. LoadVal must run before Init, and Init must run
''' before modulek or argument, which read the fields Init fills.
''' </summary>
Public Class SMPSCCM
    Public D As Single, M As Single, tL As Single, Cs As Single, Sn As Single, Go As Single, GoDb As Single, fz1 As Single
    Public fz2 As Single, fz3 As Single, fp1 As Single, Se As Single, Qp As Single, Fn As Single, MaxFc As Single
    Public Vars, func
    Sub LoadVal(ByRef VarObj, ByRef FuncObj)
        Vars = VarObj
        func = FuncObj
    End Sub
    ''' <summary>
    ''' Order matters: D, M and tL feed Go, D also feeds fz2, fz3, fp1 and Qp, Cs feeds fz3, and Go
    ''' feeds GoDb.
    ''' </summary>
    Sub Init()
        compD()
        compM()
        comptL()
        compCs()
        compSn()
        compGo()
        compGoDb()
        compfz1()
        compfz2()
        compfz3()
        compfp1()
        compSe()
        compQp()
        compFn()
    End Sub
    Sub compD()
        ' Example: Vout 12, TurnRatio 0.1 and Vbulk 300 give 12/(12+30) ≈ 0.286.
        D = Vars.Vout / (Vars.Vout + Vars.TurnRatio * Vars.Vbulk)
    End Sub
    Sub compM()
        M = Vars.Vout / (Vars.Vbulk * Vars.TurnRatio)
    End Sub
    Sub comptL()
        tL = (2 * Vars.Lp * Vars.TurnRatio ^ 2) / (Vars.Rload * Vars.Tsw)
    End Sub
    Sub compCs()
        Cs = 1 / ((Math.PI ^ 2 * Vars.Fsw ^ 2) * Vars.Lp)
    End Sub
    Sub compSn()
        Sn = (Vars.Vbulk / Vars.Lp) * Vars.Rsense
    End Sub
    Sub compGo()
        Go = (Vars.Rload) / (Vars.Rsense * Vars.Gfb * Vars.TurnRatio * (((1 - D) ^ 2 / tL) + 1 + 2 * M))
    End Sub
    Sub compGoDb()
        ' A Go of zero gives negative infinity, and a negative Go gives NaN.
        GoDb = 20 * Math.Log10(Go)
    End Sub
    Sub compfz1()
        fz1 = 1 / (2 * Math.PI * Vars.Resr * Vars.Cout)
    End Sub
    Sub compfz2()
        fz2 = ((1 - D) ^ 2 * Vars.Rload) / (2 * Math.PI * Vars.TurnRatio ^ 2 * D * Vars.Lp)
        ' MaxFc is 30 percent of fz2, so an fz2 of 10 kHz gives 3 kHz.
        MaxFc = fz2 * 0.3
    End Sub
    Sub compfz3()
        fz3 = Vars.TurnRatio ^ 2 / (2 * Math.PI * Cs * Vars.Rload * (1 - D))
    End Sub
    Sub compfp1()
        fp1 = (((1 - D) ^ 3 / tL) + 1 + D) / (2 * Math.PI * Vars.Rload * Vars.Cout)
    End Sub
    Sub compSe()
        Se = (Vars.Mc - 1) * Sn
    End Sub
    Sub compQp()
        ' Abs keeps Qp positive when Mc·(1-D) is below 0.5.
        Qp = Math.Abs(1 / (Math.PI * (Vars.Mc * (1 - D) - 0.5)))
    End Sub
    Sub compFn()
        Fn = Vars.Fsw / 2
    End Sub
    Private Function ModPart(ByVal f As Object, ByVal Fx As Object) As Object
        Return Math.Sqrt(1 + (f / Fx) ^ 2)
    End Function
    Function modulek(ByVal f As Object) As Object
        ' Go is scaled by the three zero terms over the fp1 pole term, then by a second-order
        ' response at Fn with quality Qp. At f = Fn that factor equals Qp.
        Return 20 * Math.Log10((Go * ((ModPart(f, fz1) * ModPart(f, fz2) * ModPart(f, fz3)) / (ModPart(f, fp1)))) * (1 / Math.Sqrt((1 - ((f / Fn) ^ 2)) ^ 2 + ((f / (Fn * Qp)) ^ 2))))
    End Function
    Function argument(ByVal f As Object) As Object
        ' fz1 adds phase, while fz2, fz3 and fp1 subtract it. Atan2 lets the double-pole term
        ' reach 90 degrees at Fn and approach 180 above it.
        Return (Math.Atan2(f, fz1) - Math.Atan2(f, fz2) - Math.Atan2(f, fz3) - Math.Atan2(f, fp1) - Math.Atan2(f / (Fn * Qp), 1 - (f / Fn) ^ 2)) * (180 / Math.PI)
    End Function
End Class
