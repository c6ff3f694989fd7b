Imports System.Windows.Forms.DataVisualization.Charting

Module Chart

    ''' <summary>
    ''' userchart is late-bound. Its Name picks which Form1 chart gets the Elements curve points
    ''' from TabModule, TabArgument and TabFrequency, which must each hold at least that many
    ''' entries. The axis scaling and zone shading below act on userchart itself, even when its name
    ''' matches none of the four charts.
    ''' </summary>
    Public Sub Plot2Chart(ByRef userchart)

        Dim YStep, FcX, FcYMod, FcYArg, k
        Dim i As Integer
        Dim YMin, YMax As Double

        If userchart.name = "Chart1" Then


            'Initialisation du graphique
            Form1.Chart1.Series(5).Points.Clear()

            'Chargement du graph de gain
            For i = 0 To Elements - 1
                Form1.Chart1.Series(5).Points.AddXY(TabFrequency(i), TabModule(i))
            Next

            Form1.Chart1.Series(4).Points.Clear()

            'Chargement du graph de phase
            For i = 0 To Elements - 1
                Form1.Chart1.Series(4).Points.AddXY(TabFrequency(i), TabArgument(i))
            Next

            'REINITIALISATION
            Form1.Chart1.Series(6).Points.Clear()
            Form1.Chart1.Series(7).Points.Clear()

            'REPERAGE DU POINT FC
            FcX = Form1.tFcMaxUse.Text * 1
            ' Multiplying by 1 converts the text to a number under the current culture.
            ' Non-numeric text throws InvalidCastException before the fc markers are added.
            FcYMod = Form1.tMod.Text * 1
            FcYArg = Form1.tArg.Text * 1
            Form1.Chart1.Series(6).Points.AddXY(FcX, FcYMod)
            Form1.Chart1.Series(7).Points.AddXY(FcX, FcYArg)

            'SYNCHRONISATION DES MARQUEURS SUR LE POINT FC (SUR CURSORS)

            For k = 0 To Elements - 1
                ' This is exact Double equality, so the trackbar moves only when fc is exactly a
                ' tabulated frequency; otherwise it keeps its previous position.
                If TabFrequency(k) = FcX Then
                    'AXE 10kHz A 1 MHz
                    Form1.TrackBar1.Value = k
                    Exit For
                End If
            Next k

            ' On the logarithmic X axis cursor positions are in log10 units. An fc of zero or
            ' below gives a non-finite position.
            Form1.Chart1.ChartAreas(0).CursorX.Position = Math.Log10(FcX) 'Log!
            Form1.Chart1.ChartAreas(0).CursorY.Position = FcYMod
            Form1.Chart1.ChartAreas(1).CursorY.Position = FcYArg

            'Display values in labels
        Form1.lCursor1.Text = "Frequency: " & Math.Round(FcX, 1) & " Hz" & vbCrLf & "Magnitude: " & Math.Round(FcYMod, 1) & " dB" _
            & vbCrLf & "Phase: " & Math.Round(FcYArg, 1) & " °"

        Else

            If userchart.name = "Chart2" Then


                'Initialisation du graphique
                Form1.Chart2.Series(5).Points.Clear()

                'Chargement du graph de gain
                For i = 0 To Elements - 1
                    Form1.Chart2.Series(5).Points.AddXY(TabFrequency(i), TabModule(i))
                Next

                Form1.Chart2.Series(4).Points.Clear()

                'Chargement du graph de phase
                For i = 0 To Elements - 1
                    Form1.Chart2.Series(4).Points.AddXY(TabFrequency(i), TabArgument(i))
                Next

                'REINITIALISATION
                Form1.Chart2.Series(6).Points.Clear()
                Form1.Chart2.Series(7).Points.Clear()

                'REPERAGE DU POINT FC
                FcX = Form1.tFcMaxUse.Text * 1
                ' Unlike Chart1, gain and phase at fc come from ModFcPoint and ArgFcPoint, not the
                ' tMod and tArg text boxes.
                FcYMod = ModFcPoint(0)
                FcYArg = ArgFcPoint(0)
                Form1.Chart2.Series(6).Points.AddXY(FcX, FcYMod)
                Form1.Chart2.Series(7).Points.AddXY(FcX, FcYArg)

                'SYNCHRONISATION DES MARQUEURS SUR LE POINT FC (SUR CURSORS)

                For k = 0 To Elements - 1
                    If TabFrequency(k) = FcX Then
                        'AXE 10kHz A 1 MHz
                        Form1.TrackBar2.Value = k
                        Exit For
                    End If
                Next k

                Form1.Chart2.ChartAreas(0).CursorX.Position = Math.Log10(FcX) 'Log!
                Form1.Chart2.ChartAreas(0).CursorY.Position = FcYMod
                Form1.Chart2.ChartAreas(1).CursorY.Position = FcYArg

                'Display values in labels
            Form1.lCursor2.Text = "Frequency: " & Math.Round(FcX, 1) & " Hz" & vbCrLf & "Magnitude: " & Math.Round(FcYMod, 1) & " dB" _
                            & vbCrLf & "Phase: " & Math.Round(FcYArg, 1) & " °"

            Else

                    ' Chart3 and Chart4 put gain on series 1, phase on 0 and the fc markers on 2
                    ' and 3, where Chart1 and Chart2 use 5, 4, 6 and 7. Chart3 moves no cursor and
                    ' writes no label.
                    If userchart.name = "Chart3" Then

                        'Initialisation du graphique
                        Form1.Chart3.Series(1).Points.Clear()

                        'Chargement du graph de gain
                        For i = 0 To Elements - 1
                            Form1.Chart3.Series(1).Points.AddXY(TabFrequency(i), TabModule(i))
                        Next

                        Form1.Chart3.Series(0).Points.Clear()

                        'Chargement du graph de phase
                        For i = 0 To Elements - 1
                            Form1.Chart3.Series(0).Points.AddXY(TabFrequency(i), TabArgument(i))
                        Next

                        'REINITIALISATION
                        Form1.Chart3.Series(2).Points.Clear()
                        Form1.Chart3.Series(3).Points.Clear()

                        'REPERAGE DU POINT FC ISSUE DE LA FREQ MAX UTILISABLE UTILISEE POUR LA SIMULATION SUR PSIM (Rappel: il a été recommandé de se trouver à plus de 20% de fréquence critique sous peine de ne pas pouvoir atteindre une bonne performance dynamique avec la boucle de régulation)
                        Form1.Chart3.Series(2).Points.AddXY(FcPoint(0), ModFcPoint(0))
                        Form1.Chart3.Series(3).Points.AddXY(FcPoint(0), ArgFcPoint(0))
                    Else

                        If userchart.name = "Chart4" Then

                            'Initialisation du graphique
                            Form1.Chart4.Series(1).Points.Clear()

                            'Chargement du graph de gain
                            For i = 0 To Elements - 1
                                Form1.Chart4.Series(1).Points.AddXY(TabFrequency(i), TabModule(i))
                            Next

                            Form1.Chart4.Series(0).Points.Clear()

                            'Chargement du graph de phase
                            For i = 0 To Elements - 1
                                Form1.Chart4.Series(0).Points.AddXY(TabFrequency(i), TabArgument(i))
                            Next

                            'REINITIALISATION
                            Form1.Chart4.Series(2).Points.Clear()
                            Form1.Chart4.Series(3).Points.Clear()

                            'REPERAGE DU POINT FC ANALYTIQUE
                            Form1.Chart4.Series(2).Points.AddXY(FcPoint(0), ModFcPoint(0))
                            Form1.Chart4.Series(3).Points.AddXY(FcPoint(0), ArgFcPoint(0))
                            FcYMod = ModFcPoint(0)
                            FcYArg = ArgFcPoint(0)
                            ' Chart4 sets only the Y cursors. Its X cursor is left as it was, and
                            ' its label shows the crossover FcPoint(0) of the markers.
                            Form1.Chart4.ChartAreas(0).CursorY.Position = FcYMod
                            Form1.Chart4.ChartAreas(1).CursorY.Position = FcYArg

                            'Display values in labels
                        Form1.lCursor3.Text = "Frequency: " & Math.Round(FcPoint(0), 0) & " Hz" & vbCrLf & "Magnitude: " & Math.Round(FcYMod, 1) & " dB" _
                            & vbCrLf & "Phase: " & Math.Round(FcYArg, 1) & " °"

                        End If
                End If
            End If
            End If

            ' Adjust Y & X axis scale
        YMax = CLng(tabMinMax(1) + tabMinMax(1) * 0.1) + 10
        ' Int floors toward minus infinity, so this snaps down to a multiple of 10. Example: a
        ' peak of 37 gives CLng(40.7) = 41, plus 10 is 51, snapped to 50 as the axis maximum.
        YMax = Int(YMax / 10) * 10
        userchart.ChartAreas(0).AxisY.Maximum = Math.Round(YMax, 0)
            ' Example for a lowest value of -62: Abs(-68.2) + 10 = 78.2, snapped to 70, then
            ' negated to give a minimum of -70. With a top of 50 the span is 120, so YStep is 12
            ' and the interval becomes 20.
            YMin = Math.Abs(tabMinMax(0) + tabMinMax(0) * 0.1) + 10
            YMin = Int(YMin / 10) * 10
            If tabMinMax(0) + tabMinMax(0) * 0.1 < 0 Then
            userchart.ChartAreas(0).AxisY.Minimum = -YMin
            YMin = -YMin
            YStep = (YMax - YMin) / 10 'to have 10 intervals
        Else
            YMin = Int((tabMinMax(0) - tabMinMax(0) * 0.1 - 10) / 10) * 10
            userchart.ChartAreas(0).AxisY.Minimum = YMin
            YStep = (YMax - YMin) / 10 'to have 10 intervals
        End If
        If YStep < 10 Then
            userchart.ChartAreas(0).AxisY.Interval = 10
        Else
            userchart.ChartAreas(0).AxisY.Interval = 20
        End If
        userchart.ChartAreas(0).RecalculateAxesScale()

            ' Any other chtPlotZone value draws no zones and leaves earlier ones on the chart.
            If chtPlotZone = "power" Then
                PlotZone(PowerZones, userchart)
            Else
                If chtPlotZone = "ramp" Then
                    PlotZone(RampCompZones, userchart)
                End If
            End If
    End Sub

    Private Sub PlotZone(ByVal curCollec, ByVal userchart)

        ' This function is called by chartplot only to plot gain component zone.

        Dim PointBaseX(2), PointBaseY(2), ZonePointX(), ZonePointY()
        Dim j

        'It is chosen! The array is not of a variable length because it is not adapted to Chart.

        'Definition of the coordinates of the base points
        PointBaseX(0) = 1
        PointBaseX(1) = 100000
        PointBaseY(0) = -45
        PointBaseY(1) = -45

        'Clearing previous component zone
        userchart.Series(3).Points.Clear()

        'Ploting of base points
        userchart.Series(3).Points.DataBindXY({PointBaseX(0), PointBaseX(1)}, {PointBaseY(0), PointBaseY(1)})

        ReDim ZonePointX(4), ZonePointY(4)

        'Clearing previous zones
        userchart.Series(0).Points.Clear()
        userchart.Series(1).Points.Clear()
        userchart.Series(2).Points.Clear()
        userchart.Series(10).Points.Clear()
        userchart.Series(11).Points.Clear()
        userchart.Series(12).Points.Clear()

        'Building of the array of points to plot
        For j = 2 To curCollec.Count
            ' 2 because j = 1 is already calculated by the first iteration of the loop. PointBase is filled for j > 1.

            ZonePointX(0) = curCollec(j - 1).LastFreq
            ZonePointX(1) = curCollec(j - 1).LastFreq
            ZonePointX(2) = curCollec(j).LastFreq
            ZonePointX(3) = curCollec(j).LastFreq

            ZonePointY(0) = -SMPS.Vars.G0mindb
            If curCollec(j - 1).CompType = 2 Then
                ZonePointY(1) = -100
                ZonePointY(2) = -100
            Else
                ZonePointY(1) = 100
                ZonePointY(2) = 100
            End If
            ZonePointY(3) = -SMPS.Vars.G0mindb

            ' Only j from 2 to 7 has a series, so at most six bands are shaded, but later entries
            ' still run the fc test below. ZonePointX(3) holds the same frequency as
            ' ZonePointX(2).
            Select Case j
                Case 2
                    ' Each point carries two Y values, the lower and upper band edges. The band
                    ' runs from -G0mindb up to 100, or down to -100 for type 2.
                    userchart.Series(0).Points.AddXY(ZonePointX(0), ZonePointY(0), ZonePointY(1))
                    userchart.Series(0).Points.AddXY(ZonePointX(2), ZonePointY(0), ZonePointY(1))

                Case 3
                    userchart.Series(1).Points.AddXY(ZonePointX(0), ZonePointY(0), ZonePointY(1))
                    userchart.Series(1).Points.AddXY(ZonePointX(2), ZonePointY(0), ZonePointY(1))

                Case 4
                    userchart.Series(2).Points.AddXY(ZonePointX(0), ZonePointY(0), ZonePointY(1))
                    userchart.Series(2).Points.AddXY(ZonePointX(2), ZonePointY(0), ZonePointY(1))

                Case 5
                    userchart.Series(10).Points.AddXY(ZonePointX(0), ZonePointY(0), ZonePointY(1))
                    userchart.Series(10).Points.AddXY(ZonePointX(3), ZonePointY(0), ZonePointY(1))

                Case 6
                    userchart.Series(11).Points.AddXY(ZonePointX(0), ZonePointY(0), ZonePointY(1))
                    userchart.Series(11).Points.AddXY(ZonePointX(3), ZonePointY(0), ZonePointY(1))

                Case 7
                    userchart.Series(12).Points.AddXY(ZonePointX(0), ZonePointY(0), ZonePointY(1))
                    userchart.Series(12).Points.AddXY(ZonePointX(3), ZonePointY(0), ZonePointY(1))
            End Select

            ' Both bounds are strict. An fc equal to a zone boundary, or outside every zone,
            ' leaves CurCompType and CompOk as they were before this call. The type comes from the
            ' lower boundary entry, j - 1.
            If FcPoint(0) < curCollec(j).LastFreq And FcPoint(0) > curCollec(j - 1).LastFreq Then ' test if component fc is defined within its own checkpoint
                CurCompType = curCollec(j - 1).CompType ' CurCompType is a global var;

                ' Determines the nature of the component
                '       0 for free
                '       1 for already plotted,
                '       2 for DCMode conseq Resistor,
                '       3 for DCMode conseq PC/BC,
                '       4 for DCMode conseq RHP
                '       5 for G1 Derivative,
                '       6 for Pole,
                '       7 for RHP zero,
                '       8 for DCMode Leading

                If CurCompType = 0 Then
                    SMPS.Vars.CompOk = False
                Else
                    SMPS.Vars.CompOk = True
                End If
            End If
        Next

    End Sub


End Module
