''' <summary>
''' Finds the peak voltage, slope and resistor of a ramp. For the named parts it uses fixed values,
''' and for any other part it uses RC drive values. Se must be set before Init, since Rramp reads
''' it. D and RampGenRint are restored on exit, so the fixed values apply only inside the call.
''' </summary>
Public Class SMPSRampGeneration
    Public Vpeak, Sramp, Rramp As Object
    Public D, Se As Object

    Dim Vars, func As Object

    Public Sub LoadVal(ByRef VarObj As Object, ByRef FuncObj As Object)
        Vars = VarObj
        func = FuncObj
    End Sub

    Public Sub Init(ByVal prod As Object)
        Dim olddut As Object = D
        Dim oldRint As Object = Vars.RampGenRint

        Select Case prod
            Case "NCP1216"
                Vpeak = 2.9
                D = 1
                Vars.RampGenRint = 19 * 1000
                compSramp()
                compRramp()
            Case "NCP1230"
                Vpeak = 2.3
                D = 1
                Vars.RampGenRint = 18 * 1000
                compSramp()
                compRramp()
            Case "NCP1271"
                Vpeak = 0.0001
                D = 0.8
                Vars.RampGenRint = 1
                compSramp()
                compRramp()
            Case Else
                compVpeak()
                compSramp()
                compRramp()
        End Select
        D = olddut
        Vars.RampGenRint = oldRint
    End Sub

    Private Sub compVpeak()
        ' Peak is drive current times on-time over the capacitor.
        Vpeak = (Vars.RampGenVdrv / Vars.RampGenR) * (D / (Vars.RampGenC * Vars.Fsw))
    End Sub

    Private Sub compSramp() 'slope
        ' Example: Vpeak 2.9, Fsw 65000 and D 1 give 188500 V/s.
        Sramp = (Vpeak * Vars.Fsw) / D
    End Sub
    Private Sub compRramp()
        ' Scales the internal resistance by the ratio of the wanted slope Se to the natural slope.
        Rramp = (Se / Sramp) * Vars.RampGenRint
    End Sub
End Class
