''' <summary>
''' Works out the compensation pole and zero frequencies for a control loop, then gives the
''' compensator's gain and phase at any frequency. LoadVal must run first to attach the variable
''' holder. FcArg is read before Init, and NeededGain before modulek. Init chains its steps in
''' order: boost from the phase margin, then factor k, then the pole and zero (taken from k or from
''' user values), then fpopto and Fpk1Max. modulek and argument then read fzk1 and fpopto.
''' </summary>
Public Class SMPSLoop

    Public FcArg As Object
    Public UserFreq As New SMPSVarsVal
    Public NeededGain, NeededBoost As Object 'calculated parameters
    Public k, fpk1, fzk1, fpopto As Object
    Public Fpk1Max As Object
    Dim Vars, func As Object

    Public Sub LoadVal(ByRef VarObj As Object, ByRef FuncObj As Object)
        Vars = VarObj
        func = FuncObj
    End Sub

    Public Sub Init()
        compNeededBoost()
        compk()
        If Vars.LoopUser Then 'if user then do not compute zero pole but read from user
            fpk1 = Vars.LoopPole
            fzk1 = Vars.LoopZero
        Else
            compfpk1()
            compfzk1()
        End If
        compfpopto()
        compFpk1Max()
    End Sub
    Private Sub compNeededBoost()
        ' Example: LoopPM 60 and FcArg -60 give a boost of 30.
        NeededBoost = Vars.LoopPM - FcArg - 90
    End Sub
    Private Sub compk()
        ' k is the tangent of half the boost plus 45 degrees, so a boost of 30 gives tan 60° ≈
        ' 1.732.
        Dim ktmp As Object = Math.Tan(((Me.NeededBoost * Math.PI) / 360) + System.Math.PI / 4)
        If ktmp < 1 Then
            ' A negative boost gives k < 1, so it is clamped: the pole and zero then both fall on
            ' LoopFC.
            k = 1 : Me.NeededBoost = 0
        Else
            k = ktmp
        End If
    End Sub
    Private Sub compfpk1()
        ' Pole and zero are spread by k around LoopFC, so their geometric mean is LoopFC (1000 Hz,
        ' k 1.732 gives 1732 and 577).
        fpk1 = k * Vars.LoopFC
    End Sub
    Private Sub compFpk1Max()
        Fpk1Max = (1 / (2 * Math.PI * Vars.Rpullup * (Vars.Cvars("CpoleMin").Value + (1 / (2 * Math.PI * Vars.Fopto * Vars.Rpullup)))))
    End Sub
    Private Sub compfzk1()
        fzk1 = Vars.LoopFC / k
    End Sub

    Private Sub compfpopto()
        fpopto = fpk1
    End Sub
    Private Function ModPart(ByVal f As Object, ByVal Fx As Object) As Object
        Return (Math.Sqrt(1 + (f / Fx) ^ 2)) 'Mag Module Angle Argument  
    End Function
    Public Function modulek(ByVal f As Object) As Object
        Dim Actgain As Object = 10 ^ (NeededGain / 20)
        Dim value As Object = 20 * Math.Log10(Actgain * ((Me.ModPart(f, fzk1) / (ModPart(f, fpopto) * (f / fzk1)))))
        ' Magnitude in dB is capped at 55.
        If value > 55.0 Then Return 55.0 Else Return value
    End Function
    Public Function argument(ByVal f As Object) As Object 'Mag Module Angle Argument   
        ' The -3π/2 term adds a fixed -270 degrees to the phase from the zero and pole.
        Return ((Math.Atan(f / fzk1) - Math.Atan(f / fpopto) - 3 * Math.PI / 2) * (180 / Math.PI))
    End Function
End Class
