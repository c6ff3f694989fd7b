''' <summary>
''' Builds the shared variable, function and helper objects. Init then picks SMPSCCM or SMPSDCM from
''' Vars.Mode once Vars.RegOk holds, hands Vars and func to the mode and helpers, and computes the
''' mode's parameters.
''' </summary>
Public Class SMPSCore
    Public Vars, func, Mode
    Public LoopControl, FinalComp, TL431, RampGen, Opto
    Sub New()
        Vars = New SMPSVars
        func = New SMPSFunc
        LoopControl = New SMPSLoop
        FinalComp = New SMPSFinalComp
        TL431 = New SMPStl431
        RampGen = New SMPSRampGeneration
    End Sub
    Sub Init()
        Vars.Init()
        If Vars.RegOk Then
            If Vars.Mode Then
                Mode = New SMPSCCM
            Else
                Mode = New SMPSDCM
            End If
            Mode.LoadVal(Vars, func)
            LoopControl.LoadVal(Vars, func)
            TL431.LoadVal(Vars, func)
            RampGen.LoadVal(Vars, func)
            Mode.Init()
            ' This must come after Mode.Init, because D is set there.
            RampGen.D = Mode.D
        End If
    End Sub

End Class
