' Computes a set of small-signal quantities from numeric members read late-bound from a variables
' object, then evaluates a gain and phase response from them. LoadVal must run first to store that
' object. Init then fills the public result fields. modulek and argument read those results, so
' they give meaningful output only after Init.
Option Explicit On

Public Class SMPSDCM
    'ret values
    Public D As Single
    Public M As Single
    Public tL As Single
    Public Sn As Single
    Public Go As Single
    Public GoDb As Single
    Public fz1 As Single
    Public fz2 As Single
    Public fp1 As Single
    Public fp2 As Single
    Public MaxFc As Single

    Dim Vars As Object
    Dim func As Object

    Public Sub LoadVal(ByRef VarObj As Object, ByRef FuncObj As Object)
        Vars = VarObj
        func = FuncObj
    End Sub

    ''' <summary>
    ''' The order is required: D and M feed fp2, M feeds fz2, Sn and tL feed Go, and Go feeds GoDb.
    ''' </summary>
    Public Sub Init()
        compD()
        compM()
        comptL()
        compSn()
        compGo()
        compGoDb()
        compfz1()
        compfz2()
        compfp1()
        compfp2()
    End Sub

    Private Sub compD()
        D = (Vars.Vout / Vars.Vbulk) * Math.Sqrt((2 * Vars.Lp * Vars.Fsw) / Vars.Rload)
    End Sub

    Private Sub compM()
        M = Vars.Vout / (Vars.Vbulk * Vars.TurnRatio)
    End Sub

    Private Sub comptL()
        tL = (2 * Vars.Lp * Vars.TurnRatio ^ 2) / (Vars.Rload * Vars.Tsw)
    End Sub

    Private Sub compSn()
        Sn = (Vars.Vbulk / Vars.Lp) * Vars.Rsense
    End Sub

    Private Sub compGo()
        Go = (Vars.Vbulk * Vars.TurnRatio) / ((Vars.Gfb * Sn) * Vars.Tsw * Math.Sqrt(tL))
    End Sub

    Private Sub compGoDb()
        GoDb = 20 * Math.Log10(Go)
    End Sub

    Private Sub compfz1()
        fz1 = 1 / ((2 * Math.PI * Vars.Resr) * (Vars.Cout))
    End Sub

    Private Sub compfz2()
        fz2 = Vars.Rload / ((2 * Math.PI * Vars.TurnRatio ^ 2 * M * (1 + M)) * Vars.Lp)
        ' MaxFc is set here as 30% of fz2, so it changes only when compfz2 runs.
        MaxFc = fz2 * 0.3
    End Sub

    Private Sub compfp1()
        fp1 = 1 / (Math.PI * Vars.Rload * Vars.Cout)
    End Sub

    Private Sub compfp2()
        fp2 = (Vars.Fsw / Math.PI) * (1 / D / (1 + (1 / M))) ^ 2
    End Sub

    Private Function ModPart(f, Fx)
        Return Math.Sqrt(1 + (f / Fx) ^ 2)
    End Function

    Public Function modulek(ByVal f As Object) As Object
        ' Gain in dB at f: each term is sqrt(1 + (f/Fx)^2), the zero terms multiply Go and the
        ' pole terms divide it.
        Return 20 * Math.Log10(Go * ((ModPart(f, fz1) * ModPart(f, fz2)) / (ModPart(f, fp1) * ModPart(f, fp2))))
    End Function

    Public Function argument(ByVal f As Object) As Object
        ' Phase in degrees; for a positive corner, Atan2(f, Fx) equals atan(f/Fx), and only the
        ' fz1 term is added while the other three are subtracted.
        Return (Math.Atan2(f, fz1) - Math.Atan2(f, fz2) - Math.Atan2(f, fp1) - Math.Atan2(f, fp2)) * (180 / Math.PI)
    End Function
End Class
