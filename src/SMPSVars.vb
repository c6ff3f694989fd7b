''' <summary>
''' Holds a switched-mode supply design as named values and derives operating-point results from
''' them. The constructor calls SetVar once per input, so each input field and the Cvars collection
''' refer to the same SMPSVarsVal holder, looked up by its name. Init then runs the derived
''' calculations in dependency order: load resistance and turns ratio feed the critical inductance
''' and the mode, and the bias current feeds RledMax. RledMax sets RegOk, which decides whether
''' G0min is computed. SMPSVarsVal is the plain name/value holder, and SMPSZone keeps a type, the
''' last frequency and two last values, and a series index.
''' </summary>
Public Class SMPSVars
    Private ValueVal As Object
    Private NameVal As Object
    Public Cvars As New Collection
    ''' <summary>
    ''' Because var is ByRef, the new holder is written back into the caller's field. Adding a name
    ''' that is already in Cvars makes Collection.Add throw, so every name must be unique.
    ''' </summary>
    Public Sub SetVar(ByRef var As Object, ByVal Name As Object, ByVal def As Object)
        var = New SMPSVarsVal()
        var.Name = Name
        var.Value = def
        Me.Cvars.Add(var, var.Name)
    End Sub

    'DATA
    Public Vbulk,
            Fsw, Vout, Iout, Lp, Np, Ns, Rpullup, Gfb, Rsense, Cout, Resr, CTR, Mc, Ibias, Fopto,
            PowerStageFC, LoopFC, LoopPM, LoopUser, LoopPole, LoopZero, RampComp, RampGenC,
            RampGenR, RampGenRint, RampGenVdrv,
            FuncPointIout, FuncPointVbulk, FuncPointResr,
            CpoleMin,
            Vref, Vdd, Vcesat, Vfopto, FcMin, Rbias As Object

    Sub New()
        'DATA
        Call SetVar(Me.Vbulk, "Vbulk", 120)
        Call SetVar(Me.Fsw, "Fsw", 65000)
        Call SetVar(Me.Vout, "Vout", 19)
        Call SetVar(Me.Iout, "Iout", 3)
        Call SetVar(Me.Lp, "Lp", 750 / 1000000)
        Call SetVar(Me.Np, "Np", 100)
        Call SetVar(Me.Ns, "Ns", 17)

        Call SetVar(Me.Rpullup, "Rpullup", 20000)
        Call SetVar(Me.Gfb, "Gfb", 4)
        Call SetVar(Me.Rsense, "Rsense", 0.33)
        Call SetVar(Me.Cout, "Cout", 3000 / 1000000)
        Call SetVar(Me.Resr, "Resr", 0.1)
        Call SetVar(Me.CTR, "CTR", 0.3)
        Call SetVar(Me.Mc, "Mc", 1)
        Call SetVar(Me.Ibias, "Ibias", 250 / 1000000)

        Call SetVar(Me.Fopto, "Fopto", 6000)

        Call SetVar(Me.PowerStageFC, "PowerStageFC", 1000)
        Call SetVar(Me.LoopFC, "LoopFC", 1000)
        Call SetVar(Me.LoopPM, "LoopPM", 45)
        Call SetVar(Me.LoopUser, "LoopUser", False)
        Call SetVar(Me.LoopPole, "LoopPole", 1000)
        Call SetVar(Me.LoopZero, "LoopZero", 1000)

        Call SetVar(Me.RampComp, "RampComp", 0)
        Call SetVar(Me.RampGenC, "RampGenC", 1 / 1000000000)
        Call SetVar(Me.RampGenR, "RampGenR", 18000)
        Call SetVar(Me.RampGenRint, "RampGenRint", 10000)
        Call SetVar(Me.RampGenVdrv, "RampGenVdrv", 12)


        Call SetVar(Me.FuncPointIout, "FuncPointIout", 3)
        Call SetVar(Me.FuncPointVbulk, "FuncPointVbulk", 120)
        Call SetVar(Me.FuncPointResr, "FuncPointResr", 0.1)

        Call SetVar(Me.CpoleMin, "CpoleMin", 100 / 1000000000000)

        Call SetVar(Me.Vref, "Vref", 2.5)
        Call SetVar(Me.Vdd, "Vdd", 5)
        Call SetVar(Me.Vcesat, "Vcesat", 0.3)
        Call SetVar(Me.Vfopto, "Vfopto", 1)

        Call SetVar(Me.FcMin, "FcMin", 1000)
        Call SetVar(Me.Rbias, "Rbias", 1000)
    End Sub

    Public FuncPointFc As Object = New SMPSVarsVal()
    Public Rload As Object = New SMPSVarsVal()
    Public TurnRatio As Object = New SMPSVarsVal()
    Public Lpcrit As Object = New SMPSVarsVal()
    Public Tsw As Object = New SMPSVarsVal()
    Public Mode As Object = New SMPSVarsVal()
    Public IoutCrit As Object = New SMPSVarsVal()
    Public VbulkCrit As Object = New SMPSVarsVal()
    Public RegOk, CompOk, TLV431 As Boolean
    Public RledMax As Object = New SMPSVarsVal()
    Public RledMaxNorm As Object = New SMPSVarsVal()
    Public G0min As Object = New SMPSVarsVal()
    Public G0mindb As Object = New SMPSVarsVal()
    Public Ibiastl431 As Object = New SMPSVarsVal()
    Private func As Object = New SMPSFunc()

    Public Sub Init()
        ' The order matters: compLpcrit needs Rload and TurnRatio, compMode needs Lpcrit, and
        ' compRledMax needs Ibiastl431.
        Call compRload()
        Call compTurnRatio()
        Call compLpcrit()
        Call compTsw()
        Call compMode()
        Call compIoutCrit()
        Call compVbulkCrit()
        Call compIbiastl431()
        Call compRledMax()
        ' RegOk starts False and only compRledMax sets it, so G0min is computed only when a
        ' non-negative RledMax was found.
        If Me.RegOk Then
            Call compG0min()
        End If
    End Sub

    Public Sub compRload()
        ' With the defaults, 19 / 3 gives about 6.33 ohms.
        Me.Rload = Me.Vout / Me.Iout
    End Sub
    Public Sub compTurnRatio()
        ' With the defaults, 17 / 100 gives 0.17.
        Me.TurnRatio = Me.Ns / Me.Np
    End Sub
    Public Sub compLpcrit()
        ' With the defaults, 6.33 / (2·65000·0.0289) is about 0.00169. Then 120 / (120 + 19/0.17)
        ' is about 0.518, and its square is about 0.268, so Lpcrit is about 452 µH.
        Me.Lpcrit = (Me.Rload / (2 * Me.Fsw * (Me.TurnRatio ^ 2))) * ((Me.Vbulk / (Me.Vbulk + Me.Vout / (Me.TurnRatio))) ^ 2)
    End Sub
    Public Sub compIoutCrit()
        ' With the defaults, 19 / (750 µH·2·65000·0.0289) is about 6.74, and multiplied by the
        ' same 0.268 factor this gives about 1.81 A.
        Me.IoutCrit = (Me.Vout / (Me.Lp * 2 * Me.Fsw * (Me.TurnRatio ^ 2))) * ((Me.Vbulk / (Me.Vbulk + Me.Vout / (Me.TurnRatio))) ^ 2)
    End Sub
    Public Sub compVbulkCrit()
        ' The denominator reaches zero or goes negative once Lp·2·Fsw·TurnRatio² is at least
        ' Rload. With the defaults it is 6.33 − 2.82, and the result is about 224 V.
        Me.VbulkCrit = Me.Vout * (Me.Rload * Math.Sqrt((Me.Lp * 2 * Me.Fsw) / Me.Rload) + Me.Lp * 2 * Me.Fsw * Me.TurnRatio) / (Me.Rload - Me.Lp * 2 * Me.Fsw * (Me.TurnRatio ^ 2))
    End Sub
    Public Sub compTsw()
        Me.Tsw = 1 / Me.Fsw
    End Sub
    Public Sub compMode()
        ' With the defaults, 750 µH is greater than about 452 µH, so Mode is True. Equal values
        ' give False.
        If Me.Lp > Me.Lpcrit Then
            Me.Mode = True
        Else
            Me.Mode = False
        End If
    End Sub

    Public Sub compRledMax()

        ' The first try reads Vref through Cvars. With the defaults, (19 − 1 − 2.5) / (5 − 0.3 +
        ' 0.001·0.3·20000) · 6000 · 0.8 gives about 6953 ohms.
        Me.RledMax = ((Me.Vout - Me.Vfopto - Me.Cvars("Vref").Value) / (Me.Cvars("Vdd").Value - Me.Cvars("Vcesat").Value + Me.Ibiastl431 * Me.CTR * Me.Rpullup) * (Me.Rpullup * Me.CTR)) * 0.8
        If Me.RledMax < 0 Then
            'try TLV431
            Me.Vref = 1.25
            Me.RledMax = ((Me.Vout - Me.Vfopto - Me.Vref) / (Me.Cvars("Vdd").Value - Me.Cvars("Vcesat").Value + Me.Ibiastl431 * Me.CTR * Me.Rpullup) * (Me.Rpullup * Me.CTR)) * 0.8
            If Me.RledMax < 0 Then
                Me.RegOk = False
            Else
                Me.TLV431 = True
                Me.RegOk = True
            End If
        Else
            ' This branch restores Vref to 2.5 and clears TLV431, so a fresh run undoes an earlier
            ' fallback.
            Me.Vref = 2.5
            Me.RegOk = True
            Me.TLV431 = False
        End If

    End Sub
    Public Sub compG0min()
        Me.G0min = (Me.Rpullup / Me.RledMax) * Me.CTR
        ' Subtracting 2 from the decibel value puts it 2 dB below the ratio. With the defaults,
        ' G0min is about 0.863, so G0mindb is about −3.28 dB.
        Me.G0mindb = 20 * Math.Log10(Me.G0min) - 2
    End Sub
    Public Sub compIbiastl431()
        ' This writes Rbias on the instance reached through Variables.SMPS.Vars before this
        ' object's Rbias is read. With Vfopto at 1, the result is 1 mA.
        Variables.SMPS.Vars.Rbias = 1000
        Me.Ibiastl431 = Me.Vfopto / Me.Rbias
    End Sub

End Class
Public Class SMPSVarsVal
    Private ValueVal As Object
    Private NameVal As Object
    Public Property Value() As Object
        Get
            Return ValueVal
        End Get
        Set(ByVal newValue As Object)
            ValueVal = newValue
        End Set
    End Property
    Public Property Name() As Object
        Get
            Return NameVal
        End Get
        Set(ByVal newValue As Object)
            NameVal = newValue
        End Set
    End Property
End Class
Public Class SMPSZone
    Private CompTypeVal As Object
    'DATA
    Private LastFreqVal, LastModVal, LastArgVal, SerieIndexVal As Object
    Public Property CompType() As Object
        Get
            Return CompTypeVal
        End Get
        Set(ByVal newValue As Object)
            CompTypeVal = newValue
        End Set
    End Property
    Public Property LastFreq() As Object
        Get
            Return LastFreqVal
        End Get
        Set(ByVal newValue As Object)
            LastFreqVal = newValue
        End Set
    End Property
    Public Property LastMod() As Object
        Get
            Return LastModVal
        End Get
        Set(ByVal newValue As Object)
            LastModVal = newValue
        End Set
    End Property
    Public Property LastArg() As Object
        Get
            Return LastArgVal
        End Get
        Set(ByVal newValue As Object)
            LastArgVal = newValue
        End Set
    End Property
    Public Property SerieIndex() As Object
        Get
            Return SerieIndexVal
        End Get
        Set(ByVal newValue As Object)
            SerieIndexVal = newValue
        End Set
    End Property
End Class
