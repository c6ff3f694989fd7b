' Computes tables of gain and phase for SMPS.Mode, for SMPS.LoopControl and for their sum, then
' hands them to Chart.Plot2Chart. LoadAndPlot picks a curve by plot type. It fills the shared
' TabModule and TabArgument arrays through loadTab or loadTabFinal, then keeps them under
' per-curve names such as ModHs, ModGs and ModTsFinal. loadTabFinal reads ModHs and ModGs, so
' those curves must be loaded before the "final" plot. loadTab also records gain zones through
' GetZone and stores the gain and phase at the given crossover frequency.
Partial Module Functions
    Public Sub LoadAndPlot(ByVal crossFreq As Object, ByRef userchart As Object, ByVal plotType As Object)

        'variables are reinitiated
        TabModule = New Object(Elements) {}
        TabArgument = New Object(Elements) {}
        ' Only the "loop" case turns this back off.
        NoAutoScale = True
        chtPlotZone = ""


        Select Case plotType

            Case "loop"
                NoAutoScale = False
                loadTab(crossFreq, SMPS.LoopControl)

                ' loop gain
                ModGs = TabModule
                ArgGs = TabArgument
                chtName = "G(f)"

            Case "final"
                ' Adds the stored ModHs/ModGs tables point by point, so both must already hold
                ' curves from earlier calls; ModTs and ModTsFinal then share one array.
                loadTabFinal(crossFreq, True)
                ModTs = TabModule
                ArgTs = TabArgument
                ModTsFinal = TabModule
                ArgTsFinal = TabArgument
                chtName = "T(f)"


            Case "norm"
                chtPlotZone = "power"
                loadTab(crossFreq, SMPS.Mode)

                ModHs = TabModule
                ArgHs = TabArgument

                ModHsPower = TabModule
                ArgHsPower = TabArgument
                chtName = "H(f)"

            Case "ramp"

                chtPlotZone = "ramp"
                loadTab(crossFreq, SMPS.Mode)

                ModHs = TabModule
                ArgHs = TabArgument

                ModHsRamp = TabModule
                ArgHsRamp = TabArgument
                chtName = "H(f)"

            Case "newFP"

                loadTab(crossFreq, SMPS.Mode)

                ModHs = TabModule
                ArgHs = TabArgument
                ModTsFinal = TabModule
                ArgTsFinal = TabArgument

                ' Fresh arrays keep the following load from overwriting the ModHs and ArgHs arrays
                ' just stored.
                TabModule = New Object(Elements) {}
                TabArgument = New Object(Elements) {}
                'reload Gm
                loadTab(crossFreq, SMPS.LoopControl)

                ' The copy matters because loadTabFinal writes the sums into TabModule; without
                ' Clone, ModGs would end up holding T(f) instead of G(f).
                ModGs = TabModule.Clone()
                ArgGs = TabArgument.Clone()
                ' This replaces the assignment made just after the first load; loadTabFinal fills
                ' this same array in place, so after it runs ModTsFinal holds the summed curve.
                ModTsFinal = TabModule
                ArgTsFinal = TabArgument

                loadTabFinal(crossFreq, False)

                chtName = "T(f)"
        End Select
        ' The range comes from whichever table was filled last; for "newFP" that is the summed
        ' curve.
        tabMinMax(0) = TabModule.Min
        tabMinMax(1) = TabModule.Max

        Chart.Plot2Chart(userchart)

    End Sub

    Public Sub loadTab(ByVal crossFreq As Object, ByRef InUseSMPS As Object)

        If chtPlotZone = "power" Then
            PowerZones = New Collection()
        ElseIf chtPlotZone = "ramp" Then
            RampCompZones = New Collection()
        End If

        Dim DecadeIndex As Integer = 0
        Dim PointIndex As Double = 0
        ' Each TabPoint entry is scaled across five decades, so an entry of 2 gives 0.2, 2, 20,
        ' 200 and 2000. PointIndex keeps counting across decades, so the table holds five times
        ' the TabPoint count.
        For DecadeIndex = -1 To 3
            For Each freq As Object In TabPoint

                TabModule(PointIndex) = InUseSMPS.modulek(freq * 10 ^ DecadeIndex)
                TabArgument(PointIndex) = InUseSMPS.argument(freq * 10 ^ DecadeIndex)

                If chtPlotZone = "power" Then
                    GetZone(TabModule(PointIndex), TabArgument(PointIndex), freq * 10 ^ DecadeIndex, PowerZones)
                ElseIf chtPlotZone = "ramp" Then
                    GetZone(TabModule(PointIndex), TabArgument(PointIndex), freq * 10 ^ DecadeIndex, RampCompZones)
                End If
                PointIndex = PointIndex + 1
            Next
        Next


        ' stores the graph points
        FcPoint(0) = crossFreq
        ' Evaluated directly at crossFreq rather than taken from the table, so it need not match a
        ' tabulated point.
        ModFcPoint(0) = InUseSMPS.modulek(FcPoint(0))
        ArgFcPoint(0) = InUseSMPS.argument(FcPoint(0))


    End Sub


    ''' <summary>
    ''' Called for each tabulated point in rising frequency. A point is of type 2 where its gain is
    ''' under -G0mindb (a TL431 type 2 with Rled under RledMax adds that gain) and of type 1
    ''' elsewhere. An entry is added at the first point, at each change of type and at the last
    ''' point, so PlotZone shades from one entry's LastFreq to the next with the earlier type.
    ''' </summary>
    Public Sub GetZone(ByVal moduleVal As Object, ByVal argument As Object, ByVal freq As Object, ByVal zones As Collection)
        Dim CompType As Integer = 1
        ' A gain exactly equal to -G0mindb still counts as type 1.
        If moduleVal < -SMPS.Vars.G0mindb Then CompType = 2

        If zones.Count = 0 OrElse zones(zones.Count).CompType <> CompType OrElse freq = TabFrequency(Elements - 1) Then
            Dim zone As New SMPSZone
            zone.CompType = CompType
            zone.LastFreq = freq
            zone.LastMod = moduleVal
            zone.LastArg = argument
            ' Collection indexing starts at 1, so this index equals the entry's own position.
            zone.SerieIndex = zones.Count + 1
            zones.Add(zone)
        End If
    End Sub

    Public Sub loadTabFinal(ByVal crossFreq As Object, ByVal boolval As Object)

        Dim inCrossFreq2 As Object
        inCrossFreq2 = False
        Dim PointIndex As Double = 0
        For DecadeIndex = -1 To 3
            For Each freq As Object In TabPoint

                ' Gains and phases are added point by point, which makes the result the cascade of
                ' the two tables; both must use the same point order.
                TabModule(PointIndex) = ModHs(PointIndex) + ModGs(PointIndex)
                TabArgument(PointIndex) = ArgHs(PointIndex) + ArgGs(PointIndex)


                ' Search for the cross over frequency

                If PointIndex > 0 Then
                    ' Only the first falling crossing is kept. If the table never crosses 0 dB,
                    ' FcPoint and its gain and phase keep their previous values.
                    If Not inCrossFreq2 Then
                        If (TabModule(PointIndex - 1) > 0) And
                            (TabModule(PointIndex) < 0) Then

                            ' Takes whichever neighbouring point is closer to 0 dB. For example,
                            ' +2 dB then -0.5 dB gives the second point's frequency, gain and phase.
                            If Math.Abs(TabModule(PointIndex - 1)) > Math.Abs(TabModule(PointIndex)) Then
                                SMPS.Vars.FuncPointFc.Value = TabFrequency(PointIndex)
                                ModFcPoint(0) = TabModule(PointIndex)
                                ArgFcPoint(0) = TabArgument(PointIndex)
                            Else
                                ' A tie also lands here: +1 dB followed by -1 dB keeps the earlier
                                ' point.
                                SMPS.Vars.FuncPointFc.Value = TabFrequency(PointIndex - 1)
                                ModFcPoint(0) = TabModule(PointIndex - 1)
                                ArgFcPoint(0) = TabArgument(PointIndex - 1)
                            End If

                            inCrossFreq2 = True

                            FcPoint(0) = SMPS.Vars.FuncPointFc.Value

                        ElseIf TabModule(PointIndex) = 0 Then
                            ' Reached when the current gain is exactly 0 dB; the previous point
                            ' may have any value.
                            SMPS.Vars.FuncPointFc.Value = TabFrequency(PointIndex)
                            inCrossFreq2 = True
                            FcPoint(0) = SMPS.Vars.FuncPointFc.Value
                            ModFcPoint(0) = TabModule(PointIndex)
                            ArgFcPoint(0) = TabArgument(PointIndex)
                        End If
                    End If
                End If

                PointIndex = PointIndex + 1

            Next
        Next

        inCrossFreq2 = False

    End Sub

    Public Sub ModArgCompute(ByVal freq As String, ByRef textMod As Object, ByRef textArg As Object)

        ' Both values are rounded to one decimal, so a gain of 12.34 becomes 12.3.
        textMod = Math.Round(SMPS.Mode.modulek(freq), 1)

        textArg = Math.Round(SMPS.Mode.argument(freq), 1)


    End Sub


End Module
