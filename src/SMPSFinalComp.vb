' Returns 360 plus the sum of a phase and a boost, e.g. -200 and 30 give 190.
Option Explicit On

Public Class SMPSFinalComp

    Public Function PhaseMargin(ByVal arg, ByVal boost)
        Return 360 + (arg + boost)
    End Function

End Class
